<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StaffDetailsEdit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Personal As System.Windows.Forms.TabPage
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDept As System.Windows.Forms.Label
    Friend WithEvents lblCat As System.Windows.Forms.Label
    Friend WithEvents txtActCon As System.Windows.Forms.TextBox
    Friend WithEvents txtDept As System.Windows.Forms.TextBox
    Friend WithEvents txtActProb As System.Windows.Forms.TextBox
    Friend WithEvents cmbCat As System.Windows.Forms.ComboBox
    Friend WithEvents txtDueCon As System.Windows.Forms.TextBox
    Friend WithEvents lblCCentre As System.Windows.Forms.Label
    Friend WithEvents txtDueProb As System.Windows.Forms.TextBox
    Friend WithEvents txtCCentre As System.Windows.Forms.TextBox
    Friend WithEvents txtLTO As System.Windows.Forms.TextBox
    Friend WithEvents lblCDesign As System.Windows.Forms.Label
    Friend WithEvents txtDoJF As System.Windows.Forms.TextBox
    Friend WithEvents txtCDesign As System.Windows.Forms.TextBox
    Friend WithEvents txtDoJC As System.Windows.Forms.TextBox
    Friend WithEvents lblDoJC As System.Windows.Forms.Label
    Friend WithEvents ActCon As System.Windows.Forms.DateTimePicker
    Friend WithEvents DoJC As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblActCon As System.Windows.Forms.Label
    Friend WithEvents lblDoJF As System.Windows.Forms.Label
    Friend WithEvents DueCon As System.Windows.Forms.DateTimePicker
    Friend WithEvents DoJF As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDueCon As System.Windows.Forms.Label
    Friend WithEvents lblWO As System.Windows.Forms.Label
    Friend WithEvents ActProb As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbWO As System.Windows.Forms.ComboBox
    Friend WithEvents lblActProb As System.Windows.Forms.Label
    Friend WithEvents lblSSA As System.Windows.Forms.Label
    Friend WithEvents DueProb As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSSA As System.Windows.Forms.TextBox
    Friend WithEvents lblDueProb As System.Windows.Forms.Label
    Friend WithEvents optY As System.Windows.Forms.RadioButton
    Friend WithEvents LTO As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCont As System.Windows.Forms.Label
    Friend WithEvents lblLTO As System.Windows.Forms.Label
    Friend WithEvents optN As System.Windows.Forms.RadioButton
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDobA As System.Windows.Forms.TextBox
    Friend WithEvents DobA As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEC As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEID As System.Windows.Forms.TextBox
    Friend WithEvents lblEC As System.Windows.Forms.Label
    Friend WithEvents optF As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDobP As System.Windows.Forms.TextBox
    Friend WithEvents txtEN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtShN As System.Windows.Forms.TextBox
    Friend WithEvents optM As System.Windows.Forms.RadioButton
    Friend WithEvents lblGen As System.Windows.Forms.Label
    Friend WithEvents lblDobA As System.Windows.Forms.Label
    Friend WithEvents DobP As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDobP As System.Windows.Forms.Label
    Friend WithEvents txtEM As System.Windows.Forms.TextBox
    Friend WithEvents lblEM As System.Windows.Forms.Label
    Friend WithEvents Communication As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPM As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPPh As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPP As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPS As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPC As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPA As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCM As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCPh As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCP As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCS As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCA As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblMM As System.Windows.Forms.Label
    Friend WithEvents txtMM As System.Windows.Forms.TextBox
    Friend WithEvents lblMPh As System.Windows.Forms.Label
    Friend WithEvents txtMPh As System.Windows.Forms.TextBox
    Friend WithEvents lblMP As System.Windows.Forms.Label
    Friend WithEvents txtMP As System.Windows.Forms.TextBox
    Friend WithEvents lblMS As System.Windows.Forms.Label
    Friend WithEvents txtMS As System.Windows.Forms.TextBox
    Friend WithEvents lblMC As System.Windows.Forms.Label
    Friend WithEvents txtMC As System.Windows.Forms.TextBox
    Friend WithEvents lblMA As System.Windows.Forms.Label
    Friend WithEvents txtMA As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Family As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCh4LL2 As System.Windows.Forms.Label
    Friend WithEvents txtCh4LL2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCh4LL1 As System.Windows.Forms.Label
    Friend WithEvents txtCh4LL1 As System.Windows.Forms.TextBox
    Friend WithEvents lblChN4 As System.Windows.Forms.Label
    Friend WithEvents txtChN4 As System.Windows.Forms.TextBox
    Friend WithEvents lblCh3LL2 As System.Windows.Forms.Label
    Friend WithEvents txtCh3LL2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCh3LL1 As System.Windows.Forms.Label
    Friend WithEvents txtCh3LL1 As System.Windows.Forms.TextBox
    Friend WithEvents lblChN3 As System.Windows.Forms.Label
    Friend WithEvents txtChN3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCh2LL2 As System.Windows.Forms.Label
    Friend WithEvents txtCh2LL2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCh2LL1 As System.Windows.Forms.Label
    Friend WithEvents txtCh2LL1 As System.Windows.Forms.TextBox
    Friend WithEvents lblChN2 As System.Windows.Forms.Label
    Friend WithEvents txtChN2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCh1LL2 As System.Windows.Forms.Label
    Friend WithEvents txtCh1LL2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCh1LL1 As System.Windows.Forms.Label
    Friend WithEvents txtCh1LL1 As System.Windows.Forms.TextBox
    Friend WithEvents lblChN1 As System.Windows.Forms.Label
    Friend WithEvents txtChN1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSLL2 As System.Windows.Forms.Label
    Friend WithEvents txtSLL2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSLL1 As System.Windows.Forms.Label
    Friend WithEvents txtSLL1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSE2 As System.Windows.Forms.Label
    Friend WithEvents txtSE2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSE1 As System.Windows.Forms.Label
    Friend WithEvents txtSE1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSM2 As System.Windows.Forms.Label
    Friend WithEvents txtSM2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSM1 As System.Windows.Forms.Label
    Friend WithEvents txtSM1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents txtSN As System.Windows.Forms.TextBox
    Friend WithEvents optUn As System.Windows.Forms.RadioButton
    Friend WithEvents OptMa As System.Windows.Forms.RadioButton
    Friend WithEvents lblMary As System.Windows.Forms.Label
    Friend WithEvents lblMLL2 As System.Windows.Forms.Label
    Friend WithEvents txtMLL2 As System.Windows.Forms.TextBox
    Friend WithEvents lblMLL1 As System.Windows.Forms.Label
    Friend WithEvents txtMLL1 As System.Windows.Forms.TextBox
    Friend WithEvents lblME2 As System.Windows.Forms.Label
    Friend WithEvents txtME2 As System.Windows.Forms.TextBox
    Friend WithEvents lblME1 As System.Windows.Forms.Label
    Friend WithEvents txtME1 As System.Windows.Forms.TextBox
    Friend WithEvents lblMMo2 As System.Windows.Forms.Label
    Friend WithEvents txtMMo2 As System.Windows.Forms.TextBox
    Friend WithEvents lblMMo1 As System.Windows.Forms.Label
    Friend WithEvents txtMMo1 As System.Windows.Forms.TextBox
    Friend WithEvents lblMN As System.Windows.Forms.Label
    Friend WithEvents txtMN As System.Windows.Forms.TextBox
    Friend WithEvents lblFLL2 As System.Windows.Forms.Label
    Friend WithEvents txtFLL2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFLL1 As System.Windows.Forms.Label
    Friend WithEvents txtFLL1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFE2 As System.Windows.Forms.Label
    Friend WithEvents txtFE2 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtFE1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFM As System.Windows.Forms.Label
    Friend WithEvents txtFM2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFM1 As System.Windows.Forms.Label
    Friend WithEvents txtFM1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFN As System.Windows.Forms.Label
    Friend WithEvents txtFN As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblMove As System.Windows.Forms.Label
    Friend WithEvents lblNavi As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents cmdView As System.Windows.Forms.Button
    Friend WithEvents lblCnt As System.Windows.Forms.Label
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Private s As String
    Private s1 As String
    Private s2 As String
    Private s3 As String
    Private d1 As String
    Private d2 As String
    Private d3 As String
    Private d4 As String
    Private d5 As String
    Private d6 As String
    Private d7 As String
    Private d8 As String
    Private d9 As String
    Private eid As String
    Private ec As String
    Private en As String
    Private esn As String
    Private cat As String
    Private em As String
    Private gen As String
    Private Dept As String
    Private cen As String
    Private desig As String
    Private wo As String
    Private ssa As String
    Private cont As String
    Private ma As String
    Private mc As String
    Private MS As String
    Private mp As String
    Private mph As String
    Private mm As String
    Private pa As String
    Private pc As String
    Private ps As String
    Private pp As String
    Private pph As String
    Private pm As String
    Private ca As String
    Private cc As String
    Private cs As String
    Private cp As String
    Private cph As String
    Private cm As String
    Private fn As String
    Private fm1 As String
    Private fm2 As String
    Private fe1 As String
    Private fe2 As String
    Private fll1 As String
    Private fll2 As String
    Private mn As String
    Private mmo1 As String
    Private mmo2 As String
    Private ME1 As String
    Private me2 As String
    Private mll1 As String
    Private mll2 As String
    Private mary As String
    Private sn As String
    Private sm1 As String
    Private sm2 As String
    Private se1 As String
    Private se2 As String
    Private sll1 As String
    Private sll2 As String
    Private cn1 As String
    Private c1ll1 As String
    Private c1ll2 As String
    Private cn2 As String
    Private c2ll1 As String
    Private c2ll2 As String
    Private cn3 As String
    Private c3ll1 As String
    Private c3ll2 As String
    Private cn4 As String
    Private c4ll1 As String
    Private c4ll2 As String
    Private inc As Integer
    Private MoveCnt As Integer
    Private dt1 As Date
    Private dt2 As Date
    Private dt3 As Date
    Private dt4 As Date
    Private dt5 As Date
    Private dt6 As Date
    Private dt7 As Date
    Private dt8 As Date
    Private dt9 As Date
End Class
