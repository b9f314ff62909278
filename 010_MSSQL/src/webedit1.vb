' Declares the designer-side half of the webedit1 Windows Form: the controls it holds, its
' disposal and its constructor, plus a few untyped working fields. The constructor calls
' InitializeComponent before anything else. Dispose releases the components container and then the
' base form. Most edit boxes come in pairs: a box with an nt prefix and a box with a t prefix
' share the same suffix, such as ntfph and tfph or ntclass and tclass. Two boxes have no partner:
' tsex and ntsear.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class webedit1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The check skips the container when it is Nothing, for example when no component needed
        ' one. When disposing is False the call comes from finalization, and managed objects such
        ' as this container must not be touched then.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths, so the base form still frees its window handle and child
        ' controls whatever the disposing flag is.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls. Assigning a new
    ''' control to a field moves those handlers to it. Friend makes the controls reachable from
    ''' other code in the same assembly.
    ''' </summary>
    Friend WithEvents tsex As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ntfph As System.Windows.Forms.TextBox
    Friend WithEvents ntfoph As System.Windows.Forms.TextBox
    Friend WithEvents ntfoad2 As System.Windows.Forms.TextBox
    Friend WithEvents ntfoad1 As System.Windows.Forms.TextBox
    Friend WithEvents ntfor As System.Windows.Forms.TextBox
    Friend WithEvents ntfoc As System.Windows.Forms.TextBox
    Friend WithEvents ntfq As System.Windows.Forms.TextBox
    Friend WithEvents tfph As System.Windows.Forms.TextBox
    Friend WithEvents tfoph As System.Windows.Forms.TextBox
    Friend WithEvents tfoad2 As System.Windows.Forms.TextBox
    Friend WithEvents tfoad1 As System.Windows.Forms.TextBox
    Friend WithEvents tfor As System.Windows.Forms.TextBox
    Friend WithEvents tfoc As System.Windows.Forms.TextBox
    Friend WithEvents tfq As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ntclass As System.Windows.Forms.TextBox
    Friend WithEvents tclass As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lsuggest As System.Windows.Forms.Label
    Friend WithEvents ltot As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lsid As System.Windows.Forms.Label
    Friend WithEvents lrec As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ntmph As System.Windows.Forms.TextBox
    Friend WithEvents ntmoph As System.Windows.Forms.TextBox
    Friend WithEvents ntmoad2 As System.Windows.Forms.TextBox
    Friend WithEvents ntmoad1 As System.Windows.Forms.TextBox
    Friend WithEvents ntmor As System.Windows.Forms.TextBox
    Friend WithEvents ntmoc As System.Windows.Forms.TextBox
    Friend WithEvents ntmq As System.Windows.Forms.TextBox
    Friend WithEvents tmph As System.Windows.Forms.TextBox
    Friend WithEvents tmoph As System.Windows.Forms.TextBox
    Friend WithEvents tmoad2 As System.Windows.Forms.TextBox
    Friend WithEvents tmoad1 As System.Windows.Forms.TextBox
    Friend WithEvents tmor As System.Windows.Forms.TextBox
    Friend WithEvents tmoc As System.Windows.Forms.TextBox
    Friend WithEvents tmq As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents ntpr As System.Windows.Forms.TextBox
    Friend WithEvents ntbt As System.Windows.Forms.TextBox
    Friend WithEvents ntmt As System.Windows.Forms.TextBox
    Friend WithEvents ntct As System.Windows.Forms.TextBox
    Friend WithEvents ntpt As System.Windows.Forms.TextBox
    Friend WithEvents tpr As System.Windows.Forms.TextBox
    Friend WithEvents tbt As System.Windows.Forms.TextBox
    Friend WithEvents tmt As System.Windows.Forms.TextBox
    Friend WithEvents tct As System.Windows.Forms.TextBox
    Friend WithEvents tpt As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ntprog As System.Windows.Forms.TextBox
    Friend WithEvents ntstudy As System.Windows.Forms.TextBox
    Friend WithEvents ntbcode As System.Windows.Forms.TextBox
    Friend WithEvents tprog As System.Windows.Forms.TextBox
    Friend WithEvents tstudy As System.Windows.Forms.TextBox
    Friend WithEvents tbcode As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents ntsear As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These Object fields start as Nothing and take whatever type is assigned to them. The
    ''' compiler checks nothing about their contents.
    ''' </summary>
    Dim slno, lt, rnum1, i, rights As Object
    ''' <summary>
    ''' The colon puts two declarations on one line. Unlike the fields above, x and xx start as a
    ''' boxed Integer 0, not Nothing.
    ''' </summary>
    Dim x As Object = 0 : Dim xx As Object = 0

    ''' <summary>
    ''' Date is a value type, so ndob holds Date.MinValue until assigned, never Nothing.
    ''' </summary>
    Dim ndob As Date

    ''' <summary>
    ''' cntlcentre is Nothing until assigned. Code reading its length or members before then would
    ''' throw.
    ''' </summary>
    Dim cntlcentre As String

    ''' <summary>
    ''' InitializeComponent must run first, because until it assigns them the control fields above
    ''' are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
