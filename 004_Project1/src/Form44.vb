' Shows the rows of the BDetNoQ table in a grid. On load it resizes the form through Form1, reads
' the table over the shared connection con4 and binds the result to DataGrid1. Painting hands the
' background over to Form1, and Command3 closes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Friend Class Form44
	Inherits System.Windows.Forms.Form
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Me.Close()
	End Sub
	
	Private Sub Form44_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'
		'   Change the screen resolution
		'
		Form1.Change_Resolution(Me, True)
		'
		'   ADO variables
		'
		Dim S As String
		Dim myRst1 As ADOR.Recordset
		
		'
		'   Create SQL string
		'
		S = "SELECT * from BDetNoQ"
		
		'
		'   Create the recordset
		'
		myRst1 = New ADOR.Recordset
		With myRst1
			' The client-side cursor makes RecordCount report the real number of rows shown in
			' Label2, where a server-side cursor can report -1.
			.CursorLocation = ADOR.CursorLocationEnum.adUseClient
			.Open(S, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
		End With
		
		' On an empty table the recordset is closed before binding, so the grid stays unbound and
		' Label2 keeps its design-time text.
		If myRst1.EOF Then
			MsgBox("This Table is Empty.")
			myRst1.Close()
			Exit Sub
		End If
		
		'
		'   Fill the datagrid with data
		'
		DataGrid1.DataSource = myRst1
		DataGrid1.Columns.Item(0).Width = VB6.TwipsToPixelsX(2000)
		DataGrid1.Columns.Item(1).Width = VB6.TwipsToPixelsX(8000)
		
		Label2.Text = " Total Number of Records found is " & myRst1.RecordCount
		
	End Sub
	
	Private Sub Form44_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		'
		'   Place picture at the backgound of the form
		'   using Form1:formback function
		'
		Form1.formback(Me, e)
	End Sub
End Class
