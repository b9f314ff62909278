' Declares the fields of a Windows Forms form whose class is split across partial files: controls
' for several tab pages of entry fields, a print document with an on-screen preview, and a few
' form-level values. Each control field is Friend WithEvents, so methods of the class can attach
' handlers with Handles clauses and code in the same assembly can reach the controls. No control
' is created here, and each field stays Nothing until something assigns it. The Imports apply to
' this file only and bring SQL Server and OLE DB data access, Excel interop under the Excel alias,
' path helpers and cryptography into scope.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO.Path
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class regedit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls of TabPage4: two buttons, a group box, a date picker, one combo box, a run of text
    ''' boxes and their labels. Because they are WithEvents, reassigning a field detaches
    ''' Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A DateTimePicker reports its choice through Value as a full DateTime, so it carries a time
    ''' part even when only a date is shown, and reading just the date needs .Date.
    ''' </summary>
    Friend WithEvents txtINSDT As System.Windows.Forms.DateTimePicker
    Friend WithEvents caution As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtREGBY As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtRENO As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' CmbMode is the only combo box in this group. Its SelectedIndex is -1 and SelectedItem is
    ''' Nothing until an item is picked or set in code.
    ''' </summary>
    Friend WithEvents CmbMode As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TextBox.Text is a String. Converting it with CInt or CDec throws InvalidCastException when
    ''' the text is not numeric, so numeric reads of these boxes depend on the input being valid.
    ''' </summary>
    Friend WithEvents txtTYPE As System.Windows.Forms.TextBox
    Friend WithEvents txtTP As System.Windows.Forms.TextBox
    Friend WithEvents txtRD As System.Windows.Forms.TextBox
    Friend WithEvents txtDRAWN As System.Windows.Forms.TextBox
    Friend WithEvents txtINS As System.Windows.Forms.TextBox
    Friend WithEvents txtACN As System.Windows.Forms.TextBox
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtSTR As System.Windows.Forms.TextBox
    Friend WithEvents txtCD As System.Windows.Forms.TextBox
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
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
    ''' A Button does nothing by itself. Clicking save raises Click, and that runs code only through
    ''' a Handles save.Click clause or an AddHandler call.
    ''' </summary>
    Friend WithEvents save As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls of TabPage6: one button, a group box, three combo boxes and three sets of five text
    ''' boxes with prefixes P, L and M, each set followed by six labels.
    ''' </summary>
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The three combo boxes share their prefix letters with the text-box sets below. The
    ''' declarations themselves do not link them, so any pairing comes only from how the form reads
    ''' and fills them.
    ''' </summary>
    Friend WithEvents cmbPstate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLstate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMstate As System.Windows.Forms.ComboBox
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
    Friend WithEvents txtMpin As System.Windows.Forms.TextBox
    Friend WithEvents txtMadd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMcity As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtFname sits in the M set by position but carries an F prefix. It is a different field from
    ''' txtFname1 on TabPage7.
    ''' </summary>
    Friend WithEvents txtFname As System.Windows.Forms.TextBox
    Friend WithEvents txtMadd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls of TabPage7: one button, a group box, nine text boxes and eleven labels.
    ''' </summary>
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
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
    ''' <summary>
    ''' Controls of TabPage8: one button, a group box, two combo boxes, five text boxes and seven
    ''' labels.
    ''' </summary>
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' txtschPh starts with a lowercase s, while its neighbours use txtSch. VB resolves identifiers
    ''' without regard to case, so either spelling reaches the same field, and no two fields here
    ''' differ only by case.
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
    ''' <summary>
    ''' Controls of TabPage9: one button, four group boxes, four check boxes, two radio buttons, two
    ''' combo boxes, three text boxes and their labels.
    ''' </summary>
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each CheckBox toggles Checked on its own, unlike radio buttons, so any number of these can
    ''' be on at once.
    ''' </summary>
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPaper As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    ''' <summary>
    ''' A RadioButton with AutoCheck at its default clears the other radio buttons in the same
    ''' parent container when it is checked. The container each one is added to therefore decides
    ''' which choices exclude each other.
    ''' </summary>
    Friend WithEvents hostel As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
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
    ''' <summary>
    ''' TabPage3 and TabPage5 each hold buttons and a group box.
    ''' </summary>
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A PrintDocument draws nothing itself. Print raises PrintPage once per page, the handler
    ''' draws through e.Graphics, and setting e.HasMorePages to True asks for another page.
    ''' </summary>
    Friend WithEvents PrintHallticket1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' The preview control renders whatever PrintDocument is assigned to its Document property by
    ''' raising that document's print events, so the preview and the printed output come from the
    ''' same drawing code.
    ''' </summary>
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Five more text boxes, txtphysics, txtBiology, txtChemistry, txtPrincipal and txtMaths,
    ''' interleaved with labels 85 to 89. The lowercase start of txtphysics makes no difference to
    ''' name lookup.
    ''' </summary>
    Friend WithEvents txtphysics As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents txtBiology As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtChemistry As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents txtPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtMaths As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    ''' <summary>
    ''' percent12 down to percent5 are eight text boxes and board12 down to board5 are eight combo
    ''' boxes, and their number suffixes match one to one. Declaring them in descending order has no
    ''' run-time effect.
    ''' </summary>
    Friend WithEvents percent12 As System.Windows.Forms.TextBox
    Friend WithEvents percent11 As System.Windows.Forms.TextBox
    Friend WithEvents percent10 As System.Windows.Forms.TextBox
    Friend WithEvents percent9 As System.Windows.Forms.TextBox
    Friend WithEvents percent8 As System.Windows.Forms.TextBox
    Friend WithEvents percent7 As System.Windows.Forms.TextBox
    Friend WithEvents percent6 As System.Windows.Forms.TextBox
    Friend WithEvents percent5 As System.Windows.Forms.TextBox
    Friend WithEvents board12 As System.Windows.Forms.ComboBox
    Friend WithEvents board11 As System.Windows.Forms.ComboBox
    Friend WithEvents board10 As System.Windows.Forms.ComboBox
    Friend WithEvents board9 As System.Windows.Forms.ComboBox
    Friend WithEvents board8 As System.Windows.Forms.ComboBox
    Friend WithEvents board7 As System.Windows.Forms.ComboBox
    Friend WithEvents board6 As System.Windows.Forms.ComboBox
    Friend WithEvents board5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Eighteen labels, numbered 90 to 107.
    ''' </summary>
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label108 As System.Windows.Forms.Label
    ''' <summary>
    ''' Panels 3 to 14 are declared in swapped pairs. Field order does not affect drawing, because
    ''' z-order and Dock layout follow the order in which controls are added to a parent's Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Dim at class level declares Private fields, and the single As Object applies to all three
    ''' names. Member access on them is late-bound and resolved only at run time.
    ''' </summary>
    Dim regno1, type1, wc1 As Object
    ''' <summary>
    ''' All five are Public Strings that start as Nothing. VB's = operator treats Nothing and a
    ''' zero-length String as equal, but calling a method on one of them while it is Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Public pc, rc, cc, tc, tcc As String
    ''' <summary>
    ''' Public flag that starts False until code sets it.
    ''' </summary>
    Public editrec As Boolean
    ''' <summary>
    ''' Decimal keeps base-10 digits exactly, so a value such as 0.1 added ten times gives exactly
    ''' 1. It starts at 0.
    ''' </summary>
    Public bno As Decimal
    ''' <summary>
    ''' DateTime is a value type, so dob9 is never Nothing. It starts at DateTime.MinValue, and in
    ''' VB the comparison dob9 = Nothing tests against that same value.
    ''' </summary>
    Public dob9 As DateTime
    ''' <summary>
    ''' One As Boolean clause covers both names, so both are Public Booleans that start False.
    ''' </summary>
    Public errors, eappssaved As Boolean
    ''' <summary>
    ''' Each name takes its own As clause, making adr a Private Boolean and editb a late-bound
    ''' Private Object.
    ''' </summary>
    Private adr As Boolean, editb As Object

End Class
