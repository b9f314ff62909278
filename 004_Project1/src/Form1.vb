' Declares the designer-maintained half of the application's main form: a constructor that builds
' the controls through InitializeComponent, a Dispose override that tears down the component
' container, and fields for the menu items, labels, link labels, group boxes, panel, picture box,
' progress bar and combo box. The ADOR import supplies the Recordset type used by the private data
' fields at the end. Most controls are declared WithEvents so any part of this partial class can
' attach handlers to them with Handles clauses. The fields after the region hold state that
' persists for the form's lifetime.
Imports ADOR

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor; base construction runs
    ''' first, then the controls are created, so custom setup must follow the InitializeComponent
    ''' call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        ' The Form base must be constructed before any child control is created or added to it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, so managed components are released
        ' only then and never from the finalizer path.
        If Disposing Then
            ' The Nothing check covers a form whose component container was never assigned;
            ' calling Dispose on Nothing would throw.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs whether or not Disposing is True, so the base form always releases its own
        ' window resources.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ToolTip1 is not WithEvents, so no Handles clause can refer to it; any of its events would
    ''' need AddHandler.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents fields rebind their Handles-clause handlers whenever the field is reassigned, and
    ''' setting one to Nothing detaches them.
    ''' </summary>
    Public WithEvents tm As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents bat As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ctb As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditStudent As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cct As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents at As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sda As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents bda As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pna As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents showtab As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents st As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mst As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents caa As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ca As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsn As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents rt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ft As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pr As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pcr As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FE As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents feq As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents fsb As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents fss1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents re As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents fel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pa As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mema As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents meme As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents qw As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents te As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cam As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents rpip As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents rpiq As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents rpi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents iat As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents fp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TRSSS As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents trpp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents srpp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TRSB As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents nsr As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents br As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hrbeno As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hrbmark As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hrmb As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hrms As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hrm As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents trst As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents qpr As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents crp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents fss As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents fb As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cpr As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents gphs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents gphb As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents gphm As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents rp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tss As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tbl As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tqc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ttd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tau As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ml As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents scd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tmpl As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents imp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pda As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mdt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents uqp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents uf As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents PPD As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents gbc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents gf As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents gdd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tw As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ed As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A plain Short field rather than a control. It starts at 0 and holds values from -32768 to
    ''' 32767.
    ''' </summary>
    Public hrbmenu As Short
    ''' <summary>
    ''' This label and the controls below are also WithEvents, so their Click and similar events can
    ''' be wired by Handles clauses.
    ''' </summary>
    Public WithEvents registrationcentre As System.Windows.Forms.Label
    Public WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Public WithEvents LoginTestPerformanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SynchroniseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Combo box inside GroupBox-level layout; its selection is available to handlers through the
    ''' public field.
    ''' </summary>
    Public WithEvents Ccentre As System.Windows.Forms.ComboBox
    Public WithEvents LocalToCentralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Public WithEvents FullToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SpecifiedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FullToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SpecifiedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ConvertOldDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CorrectAnswersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MarkingSchemeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FinalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TestSchedulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents PapercodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExamPapersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents PerformanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents PhotoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
    ''' <summary>
    ''' Dim at class level makes these fields Private to Form1, whereas the Public fields below can
    ''' be read and written by other code in the assembly, since the class itself is Friend.
    ''' </summary>
    Dim strCn As String
    Dim ResSql1 As String
    ''' <summary>
    ''' Booleans start False and Shorts start 0, so code reading BD or CCIND before any handler
    ''' assigns them sees those defaults.
    ''' </summary>
    Public BD As Boolean
    Public CCIND As Short
    ''' <summary>
    ''' In VB.NET a shared As clause applies to every name in the list, so both sk and CE are Object
    ''' here and start as Nothing.
    ''' </summary>
    Dim sk, CE As Object
    Dim Report1 As correct
	''' <summary>
	''' Object-typed and Public, so any assignment is late-bound and other code in the assembly may
	''' overwrite it.
	''' </summary>
	Public sid As Object
    ''' <summary>
    ''' These ADOR Recordset fields all start as Nothing. The Dispose override above releases only
    ''' the components container and the base form, so any code that opens one of these recordsets
    ''' is responsible for closing it.
    ''' </summary>
    Dim rscon As Recordset
    Dim rsts As Recordset
    ''' <summary>
    ''' An Integer counter that is public and starts at 0 until code assigns it.
    ''' </summary>
    Public before_final_cnt As Integer
    Dim rsresult As Recordset
    Dim rsper As Recordset
    Dim rsbatch As Recordset
    Dim rstemp As Recordset
    ''' <summary>
    ''' The hexadecimal literal &amp;H200 is 512 in decimal. A Const member is implicitly Shared and
    ''' fixed at compile time, so every instance sees the same value and it cannot be assigned.
    ''' </summary>
    Public Const CS_NOCLOSE As Integer = &H200
End Class
