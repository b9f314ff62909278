' Declares the designer-managed half of a Windows Forms window: a long set of WithEvents control
' fields, a few plain per-instance state fields, the constructor and the disposal override. The
' control fields are reference types that stay Nothing until they are assigned, so the constructor
' runs InitializeComponent before anything else can use them. Teardown goes through Dispose, which
' frees the component container and then always hands control to the base Form. The Imports bring
' the MySQL client, image and mail namespaces into scope for this class, so their types can be
' named without qualification.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Image
Imports System.Net.Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Reg15
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any handler written with a Handles clause on one of
    ''' these fields is attached when the field is assigned and detached when it is reassigned.
    ''' Renaming or removing a field breaks every Handles clause that names it. Friend access lets
    ''' other code in the same assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents fname3 As System.Windows.Forms.TextBox
    Friend WithEvents fname2 As System.Windows.Forms.TextBox
    Friend WithEvents fname1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lmark As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbfemale As System.Windows.Forms.RadioButton
    Friend WithEvents rbmale As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents sname3 As System.Windows.Forms.TextBox
    Friend WithEvents sname2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents sname1 As System.Windows.Forms.TextBox
    Friend WithEvents tnation As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents stestdate As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents stestcentre As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents sstudycentre As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents sprogram As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents sregcentre As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents sclass As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pacity As System.Windows.Forms.TextBox
    Friend WithEvents pa2 As System.Windows.Forms.TextBox
    Friend WithEvents pa1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents capin As System.Windows.Forms.TextBox
    Friend WithEvents cacity As System.Windows.Forms.TextBox
    Friend WithEvents ca2 As System.Windows.Forms.TextBox
    Friend WithEvents ca1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbpmail3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmail2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmail1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mmail As System.Windows.Forms.TextBox
    Friend WithEvents fmail As System.Windows.Forms.TextBox
    Friend WithEvents cmail As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbpmob4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmob3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmob2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmob1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents rbcash As System.Windows.Forms.RadioButton
    Friend WithEvents testfee As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents tregby As System.Windows.Forms.Label
    Friend WithEvents tbill As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents tregno As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents tform As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents tdob As System.Windows.Forms.TextBox
    Friend WithEvents papin As System.Windows.Forms.TextBox
    Friend WithEvents cphone As System.Windows.Forms.TextBox
    Friend WithEvents mmobile As System.Windows.Forms.TextBox
    Friend WithEvents fmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents sboard As System.Windows.Forms.ComboBox
    Friend WithEvents spin As System.Windows.Forms.TextBox
    Friend WithEvents ts2class As System.Windows.Forms.TextBox
    Friend WithEvents ts1class As System.Windows.Forms.TextBox
    Friend WithEvents insdated As System.Windows.Forms.TextBox
    Friend WithEvents szonecode As System.Windows.Forms.TextBox
    Friend WithEvents FTSch As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents szonename As System.Windows.Forms.TextBox
    Friend WithEvents schid As System.Windows.Forms.TextBox
    Friend WithEvents tsid As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cbank As System.Windows.Forms.ComboBox
    Friend WithEvents wac As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label

    ''' <summary>
    ''' These class-level Dim fields are Private and belong to one form instance, so two open copies
    ''' of the window never share them. Until code assigns them, the Integer fields hold 0 and the
    ''' String fields hold Nothing rather than text. Code that concatenates or compares them must
    ''' allow for that starting state.
    ''' </summary>
    Dim scheduleid As Integer
    Dim stregno As String
    Dim fy As String
    Dim ay As String
    Dim testfeeo As Integer
    Dim remaks As String
    Dim fname As String
    Dim pmobile As String
    Dim pmobileof As String
    Dim pmail As String
    Dim pmailof As String

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default.
    ''' InitializeComponent has to run first, because before it runs every control field above is
    ''' Nothing and any access to a member of one of them would throw a NullReferenceException.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures that MyBase.Dispose still runs when components.Dispose throws.
        ' Without it, a failure while freeing the container would skip the base cleanup, and the
        ' window handle and child controls would not be released.
        Try
            ' disposing is True when the call comes from an explicit Dispose or Close, and False
            ' when it comes from the finalizer. Managed objects are touched only in the True case.
            ' The Nothing check covers a form whose components field was never given a container,
            ' where calling Dispose on it would throw.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on both the True and the False path. It lets the base Form release its
            ' window handle and, when disposing is True, dispose the controls in its Controls
            ' collection.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
