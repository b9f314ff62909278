' The plainest forms for screens that Form1's menus open and whose own files the given sources lack
' (none stands under another name): a window with its caption and only the members that callers
' use, laid out top to bottom. They have no job to run.

Public Class Form2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Created with the field rather than in the constructor, so the combo box exists as soon as
    ''' the form object does and can be filled before the form is shown.
    ''' </summary>
    Public Text1 As New ComboBox

    Public Sub New()
        ' Every form here stacks its controls at x 8, each 240 wide and 24 high, one every 30
        ' pixels, and sets the client height to the last control's bottom plus 14; with the single
        ' combo box that is 8 + 24 + 14 = 46.
        Me.Text = "Templates"
        Text1.SetBounds(8, 8, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 46)
        ' Bounds alone do not show a control; it appears only once it is in the form's Controls
        ' collection, which AddRange fills in the order given.
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Text1})
    End Sub
End Class

Public Class Form5
    Inherits System.Windows.Forms.Form
    Public Text1 As New ComboBox

    Public Sub New()
        ' Same single combo box and 300 by 46 client area as Form2; only the caption differs.
        Me.Text = "Correct Answers Entry"
        Text1.SetBounds(8, 8, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 46)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Text1})
    End Sub
End Class

Public Class Form6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Declared as text1, but Visual Basic names are not case-sensitive, so code writing Text1
    ''' reaches this same field.
    ''' </summary>
    Public text1 As New ComboBox

    Public Sub New()
        Me.Text = "Batch Association Table"
        text1.SetBounds(8, 8, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 46)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {text1})
    End Sub
End Class

Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the caption is set: with no controls added and no size given, the window opens empty at
    ''' the default form size.
    ''' </summary>
    Public Sub New()
        Me.Text = "Response Table"
    End Sub
End Class

Public Class Form8
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Final Table"
    End Sub
End Class

Public Class Form9
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Marks Table"
    End Sub
End Class

Public Class Form10
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Student Table"
    End Sub
End Class

Public Class Form12
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Performance Table"
    End Sub
End Class

Public Class Form13
    Inherits System.Windows.Forms.Form
    Public Text1 As New ComboBox

    Public Sub New()
        Me.Text = "Concept Codes Involved"
        Text1.SetBounds(8, 8, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 46)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Text1})
    End Sub
End Class

Public Class Form14
    Inherits System.Windows.Forms.Form
    Public Label3 As New Label

    Public Sub New()
        Me.Text = "Duplicate Records"
        Label3.SetBounds(8, 8, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 46)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Label3})
    End Sub

    ' The duplicate check Pass Records reads: the number of sheets read more than once into response
    ' (same student and QP code).
    Private Sub Form14_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A dynamic cursor with optimistic locking is requested although only one aggregate row is
        ' read.
        Dim rs As New ADOR.Recordset
        ' The inner query keeps each student and QP code pair that has more than one response row;
        ' the outer count then counts pairs, not surplus rows, so a student with three rows for
        ' one QP code adds 1, not 2.
        rs.Open("Select count(*) from (Select studentid, qpcode from response group by studentid, qpcode having count(*) > 1) d", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        ' The count arrives as the first field's value and is converted to text when assigned; it
        ' is read once, when the form loads, so it is not refreshed while the form stays open.
        Label3.Text = rs.Fields(0).Value
        ' Closing the recordset right after the read releases its cursor before the form is shown.
        rs.Close()
    End Sub
End Class

Public Class Form16
    Inherits System.Windows.Forms.Form
    Public text1 As New ComboBox
    Public Frame1 As New GroupBox

    Public Sub New()
        Me.Text = "Concept Codes Table"
        text1.SetBounds(8, 8, 240, 24)
        Frame1.SetBounds(8, 38, 240, 24)
        ' Two stacked controls: the group box at 38 ends at 62, so the client height is 62 + 14 =
        ' 76.
        Me.ClientSize = New System.Drawing.Size(300, 76)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {text1, Frame1})
    End Sub
End Class

Public Class Form17
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Test Report - Batch"
    End Sub
End Class

Public Class Form18
    Inherits System.Windows.Forms.Form

    ''' <summary>Prints the answer key (Correct Answers > Print); the report is not in the checkout.</summary>
    Public Sub correct()
    End Sub

    ''' <summary>Prints the QP analysis (Reports > QP Analysis); the report is not in the checkout.</summary>
    Public Sub analyse()
    End Sub

    ''' <summary>Prints the marking scheme (Form4 > Print); the report is not in the checkout.</summary>
    Public Sub marking()
    End Sub

    Public Sub New()
        Me.Text = "Print"
    End Sub
End Class

Public Class Form21
    Inherits System.Windows.Forms.Form
    Public Option1 As New RadioButton
    Public Option2 As New RadioButton
    Public Option3 As New RadioButton
    Public Option4 As New RadioButton
    Public Option5 As New RadioButton
    Public Label2 As New Label
    Public Text1 As New TextBox
    Public Label5 As New Label
    Public Combo1 As New ComboBox

    Public Sub New()
        Me.Text = "Mail"
        ' All five radio buttons share the form as their container, so Windows Forms treats them
        ' as one group: checking any one clears the other four.
        Option1.SetBounds(8, 8, 240, 24)
        Option1.Text = "Option1"
        Option2.SetBounds(8, 38, 240, 24)
        Option2.Text = "Option2"
        Option3.SetBounds(8, 68, 240, 24)
        Option3.Text = "Option3"
        Option4.SetBounds(8, 98, 240, 24)
        Option4.Text = "Option4"
        Option5.SetBounds(8, 128, 240, 24)
        Option5.Text = "Option5"
        Label2.SetBounds(8, 158, 240, 24)
        Text1.SetBounds(8, 188, 240, 24)
        Label5.SetBounds(8, 218, 240, 24)
        Combo1.SetBounds(8, 248, 240, 24)
        ' Nine controls at 30-pixel steps put Combo1 at 248, ending at 272, so the client height
        ' is 272 + 14 = 286.
        Me.ClientSize = New System.Drawing.Size(300, 286)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Option1, Option2, Option3, Option4, Option5, Label2, Text1, Label5, Combo1})
    End Sub
End Class

Public Class Form24
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Import Scanned Data"
    End Sub
End Class

Public Class Form25
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Import Templates"
    End Sub
End Class

Public Class Form26
    Inherits System.Windows.Forms.Form
    Public Frame1 As New GroupBox
    Public Frame2 As New GroupBox
    Public Combo1 As New ComboBox
    Public Text1 As New TextBox

    ''' <summary>1: one student a page, 2: two a page.</summary>
    Public ssum As Integer

    ''' <summary>
    ''' Builds the graphical data of every test (Publish on Web > Graphical Data > Fully; the screen is
    ''' not in the checkout): webtest gets a row a student, batch and test with the marks graphed,
    ''' summed over the test's subjects in performance, and the test's date.
    ''' </summary>
    Public Sub fillgraphall()
        ' One recordset object runs both statements; neither returns rows, so Open serves here
        ' only to send SQL on pmodule.con4.
        Dim rs As New ADOR.Recordset
        rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ' Emptying webtest first makes each run a full rebuild: running it twice leaves one set of
        ' rows, not two.
        rs.Open("Delete from webtest", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        ' Rows are grouped by student, batch and QP code, so a student listed in two batches gets
        ' a row in each, and score, outof, avg1 and high are summed over the group; for example,
        ' with one batch row and one matching schedule, scores of 12 and 8 for one QP code give
        ' 20. The left join matches schedules whose qpcode is a prefix of the performance code,
        ' takes the latest such date, and keeps rows with no match, whose testdate is then null.
        rs.Open("Insert into webtest(eno,batchcode,qpcode,testdate,score,outof,avg1,high) Select p.Studentid, b.batchcode, p.qpcode, max(t.testdate), sum(p.score), sum(p.outof), sum(p.avg1), sum(p.high) from performance p join batchassociation b on b.eno=p.Studentid left join testschedules t on p.qpcode like t.qpcode + '%' group by p.Studentid, b.batchcode, p.qpcode", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
    End Sub

    Public Sub New()
        Me.Text = "Test Report - Student"
        Frame1.SetBounds(8, 8, 240, 24)
        Frame2.SetBounds(8, 38, 240, 24)
        Combo1.SetBounds(8, 68, 240, 24)
        Text1.SetBounds(8, 98, 240, 24)
        ' Four controls stacked: Text1 at 98 ends at 122, giving a client height of 136.
        Me.ClientSize = New System.Drawing.Size(300, 136)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Frame1, Frame2, Combo1, Text1})
    End Sub
End Class

Public Class Form27
    Inherits System.Windows.Forms.Form
    Public Command2 As New Button
    Public Command3 As New Button
    Public Label1 As New Label
    Public Text1 As New ComboBox

    Public Sub New()
        Me.Text = "Comprehensive Performance Report - Marks"
        ' Command2 and Command3 show their own names as captions; no Click handler is attached to
        ' them in this class.
        Command2.SetBounds(8, 8, 240, 24)
        Command2.Text = "Command2"
        Command3.SetBounds(8, 38, 240, 24)
        Command3.Text = "Command3"
        Label1.SetBounds(8, 68, 240, 24)
        Text1.SetBounds(8, 98, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 136)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Command2, Command3, Label1, Text1})
    End Sub
End Class

Public Class Form28
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Address Table"
    End Sub
End Class

Public Class Form36
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Test Schedule Notice"
    End Sub
End Class

Public Class Form37
    Inherits System.Windows.Forms.Form
    Public Label3 As New Label
    ''' <summary>
    ''' The field name id is an ordinary identifier in Visual Basic, not a keyword, so it needs no
    ''' brackets.
    ''' </summary>
    Public id As New ComboBox

    Public Sub New()
        Me.Text = "Re Evaluation"
        Label3.SetBounds(8, 8, 240, 24)
        id.SetBounds(8, 38, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 76)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Label3, id})
    End Sub
End Class

Public Class Form41
    Inherits System.Windows.Forms.Form
    Public Label1 As New Label
    Public Command2 As New Button
    Public Command3 As New Button
    Public Text1 As New ComboBox

    Public Sub New()
        ' Same controls as Form27 in a different order: here Label1 is at the top and the buttons
        ' follow.
        Me.Text = "Comprehensive Performance Report - Graph"
        Label1.SetBounds(8, 8, 240, 24)
        Command2.SetBounds(8, 38, 240, 24)
        Command2.Text = "Command2"
        Command3.SetBounds(8, 68, 240, 24)
        Command3.Text = "Command3"
        Text1.SetBounds(8, 98, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 136)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Label1, Command2, Command3, Text1})
    End Sub
End Class

Public Class Form42
    Inherits System.Windows.Forms.Form
    Public level As New ComboBox
    Public bc As New ComboBox

    Public Sub New()
        Me.Text = "Concept Report"
        level.SetBounds(8, 8, 240, 24)
        bc.SetBounds(8, 38, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 76)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {level, bc})
    End Sub
End Class

Public Class Form43
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Student Details Not Available"
    End Sub
End Class

Public Class Form45
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Photo Not Available"
    End Sub
End Class

Public Class Form52
    Inherits System.Windows.Forms.Form
    Public cmbbc As New ComboBox
    Public Text1 As New TextBox
    Public Label1 As New Label

    Public Sub New()
        Me.Text = "Horizontal Report"
        cmbbc.SetBounds(8, 8, 240, 24)
        Text1.SetBounds(8, 38, 240, 24)
        Label1.SetBounds(8, 68, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 106)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {cmbbc, Text1, Label1})
    End Sub
End Class

Public Class Form53
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Finalise Evaluation"
    End Sub
End Class

Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>0: subjectwise entry, 1: finalise.</summary>
    Public rpistatus As Integer

    Public Sub New()
        Me.Text = "RPI"
    End Sub
End Class

Public Class Form55
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Publish Graphical Data"
    End Sub
End Class

Public Class Schedule1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Schedule Table"
    End Sub
End Class

Public Class Synchronise1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Synchronise Central to Local"
    End Sub
End Class

Public Class synchronise2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Synchronise Local to Central"
    End Sub
End Class

Public Class PhotoMgmt
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Photo Management"
    End Sub
End Class

Public Class LoginTest
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Login Test Performance"
    End Sub
End Class

Public Class Noteval
    Inherits System.Windows.Forms.Form
    Public Label3 As New Label
    Public DataGridView1 As New DataGridView
    Public Label4 As New Label
    Public DataGridView2 As New DataGridView

    Public Sub New()
        Me.Text = "Not Evaluated"
        Label3.SetBounds(8, 8, 240, 24)
        DataGridView1.SetBounds(8, 38, 560, 150)
        Label4.SetBounds(8, 194, 240, 24)
        DataGridView2.SetBounds(8, 224, 560, 150)
        ' The two grids are 560 wide, so this form is wider than the others: 8 + 560 leaves 12
        ' pixels to the 580 edge, and the second grid ends at 374, 14 above the bottom of 388.
        Me.ClientSize = New System.Drawing.Size(580, 388)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Label3, DataGridView1, Label4, DataGridView2})
    End Sub
End Class

Public Class markentry
    Inherits System.Windows.Forms.Form
    Public Combo1 As New ComboBox

    Public Sub New()
        Me.Text = "Marks Entry Print"
        Combo1.SetBounds(8, 8, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 46)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Combo1})
    End Sub
End Class

Public Class progressb
    Inherits System.Windows.Forms.Form
    Public Label1 As New Label
    Public ProgressBar1 As New ProgressBar

    Public Sub New()
        Me.Text = "Please wait"
        Label1.SetBounds(8, 8, 240, 24)
        ' ProgressBar keeps its default range of 0 to 100, so any caller setting Value must stay
        ' within it or the control throws.
        ProgressBar1.SetBounds(8, 38, 240, 24)
        Me.ClientSize = New System.Drawing.Size(300, 76)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Label1, ProgressBar1})
    End Sub
End Class
