' Declares the controls and a few state fields of a Windows Forms edit form whose inputs are
' spread over several tab pages, as one declaration of a partial class. Every control is a Friend
' WithEvents field, so methods of the class can attach to its events through Handles clauses, and
' other code in the same assembly can read or set the controls directly. The public Date and
' Boolean fields and the private Object fields keep state between event handlers, and each starts
' at its type default until code assigns it.
Imports System.Data.SqlClient
Imports data
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports PRINTDOC


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class editregnew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These text boxes, down to txtFee, hold free text only, because a TextBox does not check its
    ''' content; any number or date kept in one must be parsed by the code that reads Text, and that
    ''' parse can fail on empty or malformed input.
    ''' </summary>
    Friend WithEvents txtDRAWN As System.Windows.Forms.TextBox
    Friend WithEvents txtINS As System.Windows.Forms.TextBox
    Friend WithEvents txtACN As System.Windows.Forms.TextBox
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtSTR As System.Windows.Forms.TextBox
    Friend WithEvents txtCD As System.Windows.Forms.TextBox
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Labels are kept as fields so code can change their Text at run time; WithEvents has no
    ''' effect on them unless a handler names them.
    ''' </summary>
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Handles clause that refers to this button names the field, so renaming the field means
    ''' updating that clause or compilation fails.
    ''' </summary>
    Friend WithEvents save As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Until a choice is made, SelectedIndex is -1 and SelectedItem is Nothing, so code that reads
    ''' these three state combos has to handle the unselected case.
    ''' </summary>
    Friend WithEvents cmbPstate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLstate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMstate As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The P, L and M prefixes mark three parallel address sets, each with a name box, two address
    ''' lines, city, pin and a state combo; keeping them in step needs the same edit in all three.
    ''' </summary>
    Friend WithEvents txtPpin As System.Windows.Forms.TextBox
    Friend WithEvents txtPadd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPcity As System.Windows.Forms.TextBox
    Friend WithEvents txtPname As System.Windows.Forms.TextBox
    Friend WithEvents txtPadd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtLpin As System.Windows.Forms.TextBox
    Friend WithEvents txtLadd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLcity As System.Windows.Forms.TextBox
    Friend WithEvents txtLname As System.Windows.Forms.TextBox
    Friend WithEvents txtLadd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' In the M set the name box is txtFname, not txtMname; txtMname belongs to the occupation
    ''' block further down.
    ''' </summary>
    Friend WithEvents txtMpin As System.Windows.Forms.TextBox
    Friend WithEvents txtMadd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMcity As System.Windows.Forms.TextBox
    Friend WithEvents txtFname As System.Windows.Forms.TextBox
    Friend WithEvents txtMadd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' cmbMoccu and cmbFoccu open two parallel M and F blocks, each with off1, org, desig, acca,
    ''' office phone, extension, mobile, mail and name boxes; the F name box is txtFname1 because
    ''' txtFname is already used by the M address set.
    ''' </summary>
    Friend WithEvents cmbMoccu As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFoccu As System.Windows.Forms.ComboBox
    Friend WithEvents txtMoff1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMorg As System.Windows.Forms.TextBox
    Friend WithEvents txtMdesig As System.Windows.Forms.TextBox
    Friend WithEvents txtMacca As System.Windows.Forms.TextBox
    Friend WithEvents txtMoffphext As System.Windows.Forms.TextBox
    Friend WithEvents txtMoffph As System.Windows.Forms.TextBox
    Friend WithEvents txtMmobile As System.Windows.Forms.TextBox
    Friend WithEvents txtMmail As System.Windows.Forms.TextBox
    Friend WithEvents txtMname As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtFoff1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtForg As System.Windows.Forms.TextBox
    Friend WithEvents txtFdesig As System.Windows.Forms.TextBox
    Friend WithEvents txtFacca As System.Windows.Forms.TextBox
    Friend WithEvents txtFoffphext As System.Windows.Forms.TextBox
    Friend WithEvents txtFoffph As System.Windows.Forms.TextBox
    Friend WithEvents txtFmobile As System.Windows.Forms.TextBox
    Friend WithEvents txtFmail As System.Windows.Forms.TextBox
    Friend WithEvents txtFname1 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The school group pairs cmbSchool with separate id, address, city, pin, phone and state
    ''' inputs; nothing in these declarations links the combo's selection to the other boxes.
    ''' </summary>
    Friend WithEvents txtschPh As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents cmbSchstate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSchool As System.Windows.Forms.ComboBox
    Friend WithEvents txtSchcity As System.Windows.Forms.TextBox
    Friend WithEvents txtSchid As System.Windows.Forms.TextBox
    Friend WithEvents txtSchpin As System.Windows.Forms.TextBox
    Friend WithEvents txtSchadd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each CheckBox has its own Checked value, unlike a RadioButton, so any combination of
    ''' CheckBox1 to CheckBox4 can be ticked at once.
    ''' </summary>
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPaper As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons exclude each other only when they share a parent container, so whether choosing
    ''' hostel, RadioButton1 or RadioButton3 clears the others depends on which GroupBox or Panel
    ''' holds each one.
    ''' </summary>
    Friend WithEvents hostel As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' txtPenos and txtPregnos are plain text boxes placed next to RadioButton3 and RadioButton1,
    ''' and enabling one together with its radio button is left to handler code.
    ''' </summary>
    Friend WithEvents txtPenos As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPregnos As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Calling Print, or previewing through PrintPreviewControl1, raises PrintPage once per page;
    ''' the handler must set HasMorePages to True to get another page, or output stops after the
    ''' first.
    ''' </summary>
    Friend WithEvents PrintHallticket1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' The preview draws whatever PrintDocument is set in its Document property by running that
    ''' document's print events, so preview and printout come from the same PrintPage code.
    ''' </summary>
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    ''' <summary>
    ''' Unlike the text boxes, txtINSDT always holds a valid Date in Value, so no parsing is needed,
    ''' though it cannot stand for "no date".
    ''' </summary>
    Friend WithEvents txtINSDT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Panels only group and position other controls; their contents depend on where controls are
    ''' added, not on the order of these declarations.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These subject boxes hold plain text, so any sum or comparison of their values needs a
    ''' numeric conversion, which throws on empty or non-numeric text.
    ''' </summary>
    Friend WithEvents txtPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents txtphysics As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtMaths As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtChemistry As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents txtBiology As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Date fields start as Date.MinValue and Boolean fields start as False, so code that tests
    ''' errors or eappssaved, or reads dob9, etd or mydate, before any assignment sees those
    ''' defaults.
    ''' </summary>
    Public dob9 As Date
    Public errors As Boolean
    Public eappssaved As Boolean
    Public etd As Date
    Public mydate As Date
    ''' <summary>
    ''' At class level Dim makes these fields private to the form; each is typed Object, starts as
    ''' Nothing and accepts any value, so member calls on them bind late and fail only at run time.
    ''' </summary>
    Dim type1, regno1, wc1, ebutton, regnoc As Object
End Class
