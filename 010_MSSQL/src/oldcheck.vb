' Declares a Windows Forms window: its labels, buttons, text boxes, panels, group box and progress
' bar, plus a set of OleDb data-access objects and four loosely typed working fields. The
' constructor calls InitializeComponent before anything else, and only after that can the control
' fields be used. The DataSet, connection, adapter, command builder and command are each created
' once per form instance, and nothing here connects them to each other or to a database. Dispose
' releases the designer's component container first and then lets the base Form free its handle
' and child controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class oldcheck
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that event handlers in the class can attach through
    ''' Handles clauses. That binding follows the field, so assigning a new control to a field moves
    ''' the handlers with it.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ntph As System.Windows.Forms.TextBox
    Friend WithEvents tph As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ntdob As System.Windows.Forms.TextBox
    Friend WithEvents tdob As System.Windows.Forms.TextBox
    Friend WithEvents ntps As System.Windows.Forms.TextBox
    Friend WithEvents ntpp As System.Windows.Forms.TextBox
    Friend WithEvents ntpac As System.Windows.Forms.TextBox
    Friend WithEvents ntpa2 As System.Windows.Forms.TextBox
    Friend WithEvents ntpa1 As System.Windows.Forms.TextBox
    Friend WithEvents ntms As System.Windows.Forms.TextBox
    Friend WithEvents ntmp As System.Windows.Forms.TextBox
    Friend WithEvents ntmc As System.Windows.Forms.TextBox
    Friend WithEvents ntma2 As System.Windows.Forms.TextBox
    Friend WithEvents ntma1 As System.Windows.Forms.TextBox
    Friend WithEvents tps As System.Windows.Forms.TextBox
    Friend WithEvents tms As System.Windows.Forms.TextBox
    Friend WithEvents tpp As System.Windows.Forms.TextBox
    Friend WithEvents tpc As System.Windows.Forms.TextBox
    Friend WithEvents tpa2 As System.Windows.Forms.TextBox
    Friend WithEvents tpa1 As System.Windows.Forms.TextBox
    Friend WithEvents tmp As System.Windows.Forms.TextBox
    Friend WithEvents tmc As System.Windows.Forms.TextBox
    Friend WithEvents tma2 As System.Windows.Forms.TextBox
    Friend WithEvents tma1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ntmma As System.Windows.Forms.TextBox
    Friend WithEvents ntfma As System.Windows.Forms.TextBox
    Friend WithEvents ntsma As System.Windows.Forms.TextBox
    Friend WithEvents ntmmo As System.Windows.Forms.TextBox
    Friend WithEvents ntfmo As System.Windows.Forms.TextBox
    Friend WithEvents ntsmo As System.Windows.Forms.TextBox
    Friend WithEvents ntmname As System.Windows.Forms.TextBox
    Friend WithEvents ntfname As System.Windows.Forms.TextBox
    Friend WithEvents ntsname As System.Windows.Forms.TextBox
    Friend WithEvents tmma As System.Windows.Forms.TextBox
    Friend WithEvents tfma As System.Windows.Forms.TextBox
    Friend WithEvents tsma As System.Windows.Forms.TextBox
    Friend WithEvents tmmo As System.Windows.Forms.TextBox
    Friend WithEvents tfmo As System.Windows.Forms.TextBox
    Friend WithEvents tsmo As System.Windows.Forms.TextBox
    Friend WithEvents tmname As System.Windows.Forms.TextBox
    Friend WithEvents tfname As System.Windows.Forms.TextBox
    Friend WithEvents tsname As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel

    ''' <summary>
    ''' These objects are built when the form is constructed, and each form instance gets its own
    ''' set. The connection has no connection string at this point, so opening it requires one to be
    ''' set first.
    ''' </summary>
    Dim dsClient1 As New DataSet
    Dim conClient1 As New OleDb.OleDbConnection
    Dim daClient1 As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' A command builder produces insert, update and delete commands only after its DataAdapter
    ''' property is assigned. This one starts with no adapter, so it generates nothing until it is
    ''' linked to one.
    ''' </summary>
    Dim cmdBuilderClient1 As New OleDb.OleDbCommandBuilder
    Dim sqlClient1 As New OleDb.OleDbCommand

    ''' <summary>
    ''' No type is given, so these four fields are Object and start as Nothing. Any arithmetic or
    ''' comparison on them relies on late binding at run time.
    ''' </summary>
    Dim i, many, regeno, kk

    ''' <summary>
    ''' InitializeComponent must run before any other code touches the control fields, because they
    ''' are Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only when Dispose is called explicitly, so the managed
        ' components are released only on that path and never during finalization. The null check
        ' covers a form that never created a component container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own window handle and controls are
        ' released even when there is no container.
        MyBase.Dispose(disposing)
    End Sub
End Class
