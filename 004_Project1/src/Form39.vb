' Lets the user choose a question-paper code and a batch, list the distinct subjects scheduled for
' that code, and then load or create per-student records for one subject. Command4 must run first:
' it creates the recordsets and fills the subject list. Command1 then opens SubTotQ for the code,
' subject and batch. If nothing is there, it adds one row per student of the batch, reopens the
' query, and binds the result to the grid.
Option Strict Off
Option Explicit On
Friend Class Form39
	Inherits System.Windows.Forms.Form
	Dim rsiba As ADOR.Recordset
    Dim rss As ADOR.Recordset
    ''' <summary>
    ''' Holds the distinct subject names found in schedule fields 11 to 16, so at most six slots are
    ''' ever filled.
    ''' </summary>
    Dim subs(7) As String
    Dim rsms As ADOR.Recordset
	''' <summary>
	''' Number of entries of subs filled so far; it is also the next free index.
	''' </summary>
	Dim sk As Short

	''' <summary>
	''' Doubles each single quote so typed text can be placed inside a quoted SQL literal.
	''' </summary>
	Private Function SqlText(ByVal value As String) As String
		Return Replace(value, "'", "''")
	End Function
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' Relies on rsms having been created by Command4.
		If rsms.State = 1 Then rsms.Close()
		rsms.Open("Select * from SubTotQ where qpcode = '" & SqlText(UCase(Trim(Text4.Text))) & "' and subject = '" & SqlText(subjs.Text) & "' and batchcode = '" & SqlText(Combo1.Text) & "' order by studentid", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
		' Existing rows for this code, subject and batch are shown as they are, and no rows are
		' added.
		If Not rsms.EOF Then
			MsgBox("Performance details available for the given QpCode.")
		Else
			If rsiba.State = 1 Then rsiba.Close()
			' Only students of the exact chosen batch are matched.
			rsiba.Open("Select * from ibaQ where batchcode = '" & SqlText(Combo1.Text) & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			Do While Not rsiba.EOF
				' Fields are written by position: code, student id from the first ibaQ column,
				' then subject.
				rsms.AddNew()
				rsms.Fields(0).Value = UCase(Trim(Text4.Text))
				rsms.Fields(1).Value = rsiba.Fields(0).Value
				rsms.Fields(2).Value = subjs.Text
				rsms.Update()
				rsiba.MoveNext()
			Loop 
			If rsms.State = 1 Then rsms.Close()
			' Reopened so the grid shows the newly added rows in student-id order.
			rsms.Open("Select * from SubTotQ where qpcode = '" & SqlText(UCase(Trim(Text4.Text))) & "' and subject = '" & SqlText(subjs.Text) & "'  and batchcode = '" & SqlText(Combo1.Text) & "' order by studentid", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
		End If
		DataGrid1.DataSource = rsms
        ' rsms uses a client-side cursor, so RecordCount gives the actual row count.
        Label2.Text = " TOTAL NUMBER OF RECORDS FOUND " & rsms.RecordCount
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Me.Close()
	End Sub
	
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		Dim i As Object
		Dim j As Object
		Dim k As Object
		If Not rsiba Is Nothing AndAlso rsiba.State = 1 Then rsiba.Close()
		If Not rss Is Nothing AndAlso rss.State = 1 Then rss.Close()
		rsiba = New ADOR.Recordset
		rsiba.CursorLocation = ADOR.CursorLocationEnum.adUseClient
		rss = New ADOR.Recordset
		rss.CursorLocation = ADOR.CursorLocationEnum.adUseClient
		' rsms may be the grid's source: it is made once, and Command1 closes and reopens it.
		If rsms Is Nothing Then
			rsms = New ADOR.Recordset
			rsms.CursorLocation = ADOR.CursorLocationEnum.adUseClient
		End If
		' Both the code and the batch are required.
		If (Trim(Text4.Text) <> "") And (Combo1.Text <> "") Then
			rsiba.Open("Select * from ibaQ where batchcode like '" & SqlText(Combo1.Text) & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
			If rsiba.EOF Then
				MsgBox("No details available for the given batchcode.")
			Else
				' Only the first six characters of the code are used, turned into a number and
				' compared unquoted; for example, "123456X" gives qpcode = 123456.
				rss.Open("Select * from testschedulesv where qpcode = " & Val(Strings.Left(UCase(Trim(Text4.Text)), 6)), con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
				If rss.EOF Then
					MsgBox("No Schedule details available for the given QpCode. First Schedule and then try.")
				Else
                    For i = 0 To 6
                        subs(i) = ""
                    Next i
                    sk = 0
                    ' Keeps the first occurrence of each non-empty subject in columns 11 to 16;
                    ' for example, MATHS, PHY, MATHS, Null, "", CHEM gives subs = MATHS, PHY, CHEM
                    ' and sk = 3.
                    For i = 11 To 16
                        If sk > 0 Then
                            For j = 0 To sk - 1
                                If Not IsDBNull(rss.Fields(i).Value) Then
                                    ' A repeated subject jumps past the add step to the next
                                    ' column.
                                    If Trim(rss.Fields(i).Value) = Trim(subs(j)) Then GoTo nexti
                                End If
                            Next j
                            If Not IsDBNull(rss.Fields(i).Value) Then
                                If Len(Trim(rss.Fields(i).Value)) > 0 And Not IsDBNull(rss.Fields(i).Value) Then
                                    subs(sk) = Trim(rss.Fields(i).Value)
                                    sk = sk + 1
                                End If
                            End If
                        Else
                            If Not IsDBNull(rss.Fields(i).Value) Then
                                If Len(Trim(rss.Fields(i).Value)) > 0 And Not IsDBNull(rss.Fields(i).Value) Then
                                    subs(sk) = Trim(rss.Fields(i).Value)
                                    sk = sk + 1
                                End If
                            End If
                        End If
nexti:              Next i

                    k = sk - 1
                    If k >= 0 Then
                        Frame1.Visible = True
                        subjs.Items.Clear()
                        ' Adds the subjects in reverse order, so the example above lists CHEM,
                        ' PHY, MATHS.
                        Do While k >= 0
                            subjs.Items.Add(subs(k))
                            k = k - 1
                        Loop
                    End If
				End If
			End If
		Else
			MsgBox("Please Enter both data.")
		End If
	End Sub
	
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Me.Close()
	End Sub
	
    Private Sub Form39_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the program's shared screen-resolution scaling to this form.
        Form1.Change_Resolution(Me, True)
    End Sub

    Private Sub Form39_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Form1.formback(Me, e)
    End Sub
End Class
