' Declares the controls and per-instance state of a Windows Forms dialog. The dialog is built from
' text boxes, labels, check boxes, combo boxes and radio buttons, arranged in panels, split
' containers and group boxes. The constructor runs InitializeComponent so every control field is
' set before any other member uses it. Dispose releases the designer's component container and
' then hands off to the base form. Because the control fields are declared WithEvents, handlers in
' other parts of the partial class can bind to them with Handles clauses, and the private fields
' at the end hold working values shared across the form's methods for one instance.
Imports MSSQL.NAVCTR
Imports MSSQL.std
Imports MSSQL.ACNUMBER

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class reg16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to be the first call, because until it runs every WithEvents control
    ''' field below is Nothing, and touching a control earlier would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' components is Nothing when no designer component needed a container, hence the
            ' check; the container is only released on an explicit Dispose, not during
            ' finalization, when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal tears down the window handle and the child controls, so it runs last,
            ' after the container-owned components are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets code in the same assembly reach each control and lets a Handles
    ''' clause attach to it; assigning a new instance to the field detaches those handlers from the
    ''' old control and attaches them to the new one automatically.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents sname3 As System.Windows.Forms.TextBox
    Friend WithEvents sname2 As System.Windows.Forms.TextBox
    Friend WithEvents sname1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tdob As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons placed in the same parent container are kept mutually exclusive by Windows
    ''' Forms, so checking one unchecks its siblings without any code here.
    ''' </summary>
    Friend WithEvents rbfemale As System.Windows.Forms.RadioButton
    Friend WithEvents rbmale As System.Windows.Forms.RadioButton
    Friend WithEvents lmark As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents tothers As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents sclass As System.Windows.Forms.TextBox
    Friend WithEvents stestdate As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents stestcentre As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents sprogram As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents sstudycentre As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents sregcentre As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents gpdd As System.Windows.Forms.GroupBox
    Friend WithEvents cbank As System.Windows.Forms.ComboBox
    Friend WithEvents insdated As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents insno As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbdd As System.Windows.Forms.RadioButton
    Friend WithEvents rbcash As System.Windows.Forms.RadioButton
    Friend WithEvents testfee As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents mmobile As System.Windows.Forms.TextBox
    Friend WithEvents fmobile As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The same automatic exclusivity applies to rbpmob1 to rbpmob3 and to rbpmail1 to rbpmail3
    ''' when each set shares a container, so reading which one is checked yields at most one choice
    ''' per set.
    ''' </summary>
    Friend WithEvents rbpmob3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmob2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmob1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents rbpmail3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmail2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbpmail1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mmail As System.Windows.Forms.TextBox
    Friend WithEvents fmail As System.Windows.Forms.TextBox
    Friend WithEvents cmail As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents capin As System.Windows.Forms.TextBox
    Friend WithEvents cacity As System.Windows.Forms.TextBox
    Friend WithEvents ca2 As System.Windows.Forms.TextBox
    Friend WithEvents ca1 As System.Windows.Forms.TextBox
    Friend WithEvents fname3 As System.Windows.Forms.TextBox
    Friend WithEvents fname2 As System.Windows.Forms.TextBox
    Friend WithEvents fname1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' wac, tsid, tregby, tbill and tregno are Labels rather than text boxes, so the user cannot
    ''' edit the values they show, and those values can only be set from code through their Text
    ''' property.
    ''' </summary>
    Friend WithEvents wac As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents tsid As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tregby As System.Windows.Forms.Label
    Friend WithEvents tbill As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents tregno As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents tform As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents sboard As System.Windows.Forms.ComboBox
    Friend WithEvents schid As System.Windows.Forms.TextBox
    Friend WithEvents FTSch As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents spin As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents ts2class As System.Windows.Forms.TextBox
    Friend WithEvents ts1class As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents tsib2 As System.Windows.Forms.TextBox
    Friend WithEvents tsib1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FTSchN As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Class-level Dim fields are Private to reg16; scheduleid and testfeeo start at 0 until
    ''' assigned.
    ''' </summary>
    Dim scheduleid As Integer
    ''' <summary>
    ''' These strings start as Nothing; VB's = operator treats Nothing and an empty string as equal,
    ''' but calling an instance method such as Trim on an unset one throws.
    ''' </summary>
    Dim stregno, fy, ay As String
    Dim testfeeo As Integer
    Dim remaks As String
    Dim fname, pmobile, pmobileof, pmail, pmailof As String
    ''' <summary>
    ''' namelst and MySource1 are created with New once per form instance, so they start empty
    ''' rather than Nothing and can be added to without a null check.
    ''' </summary>
    Dim namelst As New List(Of String)
    ''' <summary>
    ''' Being an AutoCompleteStringCollection, MySource1 can be assigned as a text box's
    ''' AutoCompleteCustomSource, and entries added to it later show up in that box's suggestions.
    ''' </summary>
    Dim MySource1 As New AutoCompleteStringCollection()
    ''' <summary>
    ''' swidth starts at 0 and zoominobject at Nothing; neither holds a meaningful value until
    ''' assigned, so any code reading them must handle those defaults.
    ''' </summary>
    Dim swidth As Integer
    Dim zoominobject As GroupBox

End Class
