' Manages marking-scheme rows in the markingscheme table for a question paper code: it looks them
' up, enters them range by range, copies them to a new code and searches them. Command1 starts a
' session. It either shows the existing rows in the grid, or checks testschedulesv and an optional
' template and then opens the entry frame. Command3 then appends one question range per click to
' rsca, using counters that persist between clicks, so Command1 must run first. Command5 copies
' every row of the current code to a new code, Command6 filters by code or group text, and grid
' header buttons toggle the sort.
Option Strict Off
Option Explicit On
Imports msdatasrc
Friend Class Form4
	Inherits System.Windows.Forms.Form
	Dim rsca As ADOR.Recordset
	Dim rstmpl As ADOR.Recordset
	''' <summary>
	''' cnt is the total questions entered in this session, capped at 225. secmax sums range size
	''' times correct marks. sec1 is the next rst column to read a section name from.
	''' </summary>
	Dim templcode, secmax, cnt, sec1, secnt As Object
	Dim i, prt As Object
	Dim t(3) As Object
	Dim rsms As ADOR.Recordset
	''' <summary>
	''' qnof and qnot hold the first and last question numbers of the range most recently saved by
	''' Command3.
	''' </summary>
	Dim fto, qnof, qnot As Object
	Dim rst As ADOR.Recordset
	Dim rsmax As ADOR.Recordset
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		' An empty box returns silently; the trimmed check below also catches whitespace-only
		' input with a message.
		If Text1.Text = "" Then Return
		
		' Resetting these counters starts a fresh entry session, so stored question numbers begin
		' again at 1.
		qnof = 0
		qnot = 0
		
        cnt = 0
        secmax = 0
		secnt = 1
        If Trim(Text1.Text) = "" Then
            MsgBox("Question Paper Code can not be empty.")
            Exit Sub

        End If
        rsca = New ADOR.Recordset
        rsca.CursorLocation = ADOR.CursorLocationEnum.adUseClient
		' The trailing % matches every code that begins with the typed text, so "123456" also
		' returns rows for "123456.1". Single quotes are doubled so they stay inside the SQL
		' literal.
		rsca.Open("Select qpcode,fromqn,toqn,correctmarks,wrongmarks,group1 from markingscheme where qpcode like '" & Replace(UCase(Trim(Text1.Text)), "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic) ', adCmdTable
		
		If rsca.EOF Then
			rst = New ADOR.Recordset
			' Val of the first six characters turns "123456.2" into 123456 for the numeric qpcode
			' lookup.
			rst.Open("Select * from testschedulesv where qpcode=" & Val(Strings.Left(Trim(Text1.Text), 6)), con3, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic) ', adCmdTable
			
			If rst.EOF Then
				MsgBox("Question Paper code does not exists in the Test Schedules table. First Schedule the Test.")
				rst.Close()
				Exit Sub
			Else
				
				templcode = ""
				rstmpl = Nothing
				' Column 10 of the schedule row holds the template code; when it is null,
				' templcode stays empty and manual entry is used.
				If Not IsDbNull(rst.Fields(10).Value) Then
					templcode = rst.Fields(10).Value
				End If
				
				Dim msgboxresultll As MsgBoxResult = MsgBox("Marking Scheme for the Question Paper does not exists.Do you want to Input Marking Scheme now?", MsgBoxStyle.YesNo)
				
				If msgboxresultll = MsgBoxResult.Yes Then
					If templcode <> "" Then
                        rstmpl = New ADOR.Recordset
                        rstmpl.CursorLocation = ADOR.CursorLocationEnum.adUseClient
						' Ordering by position lets Command3 step through the template row by row.
						' Fields 5, 6 and 7 give the part type and the from and to numbers, field
						' 3 is appended to the section name, and field 2 groups rows into
						' sections.
						rstmpl.Open("Select * from template where templatecode ='" & Replace(UCase(Trim(templcode)), "'", "''") & "' order by position", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic) ', adCmdTable
						
						If Not rstmpl.EOF Then
							Frame1.Visible = True
							DataGrid1.Visible = False
							' Section names are read from rst starting at column 11; sec1 is left
							' pointing at the next unread column.
							sec1 = 11
							Frame1.Text = rst.Fields(sec1).Value & "-" & rstmpl.Fields(3).Value
							sec1 = sec1 + 1
							typepart.Text = rstmpl.Fields(5).Value
							from.Text = rstmpl.Fields(6).Value
							too.Text = rstmpl.Fields(7).Value
							
						Else
							MsgBox("Template code does not exists in the Template table.")
						End If
					Else
						' Without a template, entry always starts at question 1 and the from box
						' is locked; later ranges continue from the previous too value plus 1.
						Frame1.Visible = True
						from.Text = 1
						from.Enabled = False
					End If
				Else
					Exit Sub
				End If
				
			End If
		Else
			' Each column gets a header button so DataGrid1_ButtonClick can sort by that column.
			DataGrid1.Visible = True
			Frame1.Visible = False
			DataGrid1.DataSource = rsca
			For i = 0 To rsca.Fields.Count - 1
				
				DataGrid1.Columns(i).Button = True
			Next 
			Label24.Text = " Total Number of Records found " & rsca.RecordCount
			Frame4.Visible = True
			DataGrid1.AllowAddNew = True
		End If
	End Sub
	Private Sub Command1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Enter
		' Accepts codes of 6 to 8 characters, as in "999999.9"; shorter or longer input returns
		' focus to the code box.
		If Len(Trim(Text1.Text)) < 6 Or Len(Trim(Text1.Text)) > 8 Then
			MsgBox("Please Enter the Question Paper Code in 999999.9 format")
			Text1.Focus()
		Else
			Text1.Text = UCase(Trim(Text1.Text))
		End If
	End Sub
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		If Trim(from.Text) = "" Or Trim(too.Text) = "" Or Trim(correct.Text) = "" Or Trim(wrong.Text) = "" Or Trim(group.Text) = "" Then
			MsgBox("All data is necessary to continue. Please fill all the details.")
		Else
			
			' A range adds too - from + 1 to cnt, so 1 to 30 adds 30. If the total would pass 225,
			' the addition is undone and nothing is saved.
			cnt = cnt + (Val(too.Text) - Val(from.Text)) + 1
			If cnt > 225 Then
				cnt = cnt - ((Val(too.Text) - Val(from.Text)) + 1)
				MsgBox("You are Exceeding the Total.")
			Else
				
				' This relies on rsca having been opened by Command1 with the same column list, so
				' new rows land in markingscheme.
				rsca.AddNew()
				rsca.Fields(0).Value = Trim(Text1.Text)
				' The stored numbers follow the running count, not the typed from value. After 1
				' to 30, a range typed as 31 to 50 gives qnof = 31 and qnot = 30 + 20 = 50, so
				' saved ranges are always contiguous.
				qnof = qnot + 1
				qnot = qnot + (Val(Trim(too.Text)) - Val(Trim(from.Text))) + 1
				' For example, 20 questions at 4 marks add 80. Val reads only the leading number,
				' so a matrix entry like "6,1,1,1,1" counts as 6.
				secmax = secmax + ((Val(Trim(too.Text)) - Val(Trim(from.Text)) + 1) * Val(Trim(correct.Text)))
				rsca.Fields(1).Value = qnof
				rsca.Fields(2).Value = qnot
				rsca.Fields(3).Value = correct.Text
				rsca.Fields(4).Value = wrong.Text
				' group1 takes the frame caption (section name and template label); wrong_Leave
				' also copies that caption into the group box.
				rsca.Fields(5).Value = Frame1.Text
				
				rsca.Update()
				
				Dim msgboxresultl As MsgBoxResult = MsgBox("Do you want to continue the process?", MsgBoxStyle.YesNo)
				
				If msgboxresultl = MsgBoxResult.Yes Then
					' When too reaches the end of the current template row, entry advances to the
					' next row. A matching field 2 keeps the same section name at column sec1 - 1,
					' while a new id reads the next name column and increments sec1. When the rows
					' run out, entry finishes.
					If rstmpl IsNot Nothing AndAlso Val(Trim(too.Text)) = rstmpl.Fields(7).Value Then
						Dim tid As Object
						tid = rstmpl.Fields(2).Value
						If Not rstmpl.EOF Then rstmpl.MoveNext()
						If Not rstmpl.EOF Then
							If tid = rstmpl.Fields(2).Value Then
								Frame1.Text = rst.Fields(sec1 - 1).Value & "-" & rstmpl.Fields(3).Value
								typepart.Text = rstmpl.Fields(5).Value
								from.Text = Val(Trim(rstmpl.Fields(6).Value))
								too.Text = Val(Trim(rstmpl.Fields(7).Value))
								correct.Text = ""
								wrong.Text = ""
								group.Text = ""
							Else
								
								Frame1.Text = rst.Fields(sec1).Value & "-" & rstmpl.Fields(3).Value
								sec1 = sec1 + 1
								typepart.Text = rstmpl.Fields(5).Value
								from.Text = Val(Trim(rstmpl.Fields(6).Value))
								too.Text = Val(Trim(rstmpl.Fields(7).Value))
								correct.Text = ""
								wrong.Text = ""
								group.Text = ""
							
							End If
						Else
							MsgBox("Finished.")
							too.Text = ""
							correct.Text = ""
							wrong.Text = ""
							group.Text = ""
							Command3.Enabled = False
						End If
					Else
						' With Option Strict Off, the text is converted to a number, so "30"
						' becomes 31 and the next range continues right after the last one.
						from.Text = too.Text + 1
						
						too.Text = ""
						correct.Text = ""
						wrong.Text = ""
						group.Text = ""
						
					End If
				Else
					MsgBox("Finished.")
					too.Text = ""
					correct.Text = ""
					wrong.Text = ""
					group.Text = ""
					Command3.Enabled = False
				End If
				
				' Focus goes to too because from is usually prefilled, either by the template or
				' by the line above.
				too.Focus()
				
            End If
		End If
	End Sub
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		Form18.Show()
		Form18.marking()
	End Sub
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		
		If Text1.Text = "" Then
			MsgBox("Please Enter the Old QP Code First.")
			Exit Sub
		End If
		
		Dim rsdummy As New ADOR.Recordset
        ' Cancel or an empty answer returns "", which ends the copy.
        Dim QPCODE As Object = InputBox("Please Enter the New Question Paper Code", "Copy Marking Scheme")
        If QPCODE = "" Then
            Exit Sub
        End If
		
		If rsdummy.State = 1 Then rsdummy.Close()
		
        rsdummy.CursorLocation = ADOR.CursorLocationEnum.adUseClient
		' The copy is refused if any row already starts with the new code.
		rsdummy.Open("Select qpcode,fromqn,toqn,correctmarks,wrongmarks,group1 from markingscheme where qpcode like '" & Replace(Trim(QPCODE), "'", "''") & "%' order by sno", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic) ', adCmdTable
		
		If Not rsdummy.EOF Then
			MsgBox("Marking Scheme Already Exists")
			Exit Sub
		End If
		
		' rsms was first opened in Form4_Load, so State can be checked here. It is reopened on
		' con4 with the old code's rows in sno order.
		If rsms.State = 1 Then rsms.Close()
        rsms.Open("Select qpcode,fromqn,toqn,correctmarks,wrongmarks,group1 from markingscheme where qpcode like '" & Replace(Text1.Text, "'", "''") & "%' order by sno  ", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic) ', adCmdTable
		
		' Fields 1 to 5 are copied from each source row and qpcode is replaced with the new code.
		' ADO saves a pending new row when AddNew is called again, and the Update after the loop
		' saves the last one.
		While Not rsms.EOF
			rsdummy.AddNew()
			rsdummy.Fields(0).Value = Trim(QPCODE)
			For i = 1 To 5
				rsdummy.Fields(i).Value = rsms.Fields(i).Value
			Next 
            rsms.MoveNext()
		End While
		
		rsdummy.Update()
        ' The code box switches to the new code so further searches and edits apply to the copy.
        Text1.Text = Trim(QPCODE)
        MsgBox("Successfully Copied.")
        DataGrid1.Visible = True
        DataGrid1.DataSource = rsdummy
		DataGrid1.AllowAddNew = True
	End Sub
	Private Sub Command5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Enter
		If Len(Trim(Text1.Text)) < 6 Or Len(Trim(Text1.Text)) > 8 Then
			MsgBox("Please Enter the Question Paper Code in 999999.9 format")
			Text1.Focus()
		Else
			Text1.Text = UCase(Trim(Text1.Text))
		End If
	End Sub
	Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
		Dim tot As Object
		Dim sql As String
		' When checked, the Text4 text may appear anywhere in qpcode or in group1. When unchecked,
		' both Text1 and Text4 are needed, and both must match.
		If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
			If Text4.Text = "" Then Exit Sub
			If rsca Is Nothing Then
				rsca = New ADOR.Recordset
				rsca.CursorLocation = ADOR.CursorLocationEnum.adUseClient
			End If
			If rsca.State = 1 Then rsca.Close()
			sql = "Select qpcode,fromqn,toqn,correctmarks,wrongmarks,group1 from markingscheme where ucase(trim(qpcode)) like '%" & Replace(UCase(Trim(Text4.Text)), "'", "''") & "%' or ucase(trim(group1)) like '%" & Replace(UCase(Trim(Text4.Text)), "'", "''") & "%'"
			rsca.Open(sql, con1, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic) ', adCmdTable
			DataGrid1.DataSource = rsca
			tot = rsca.Fields.Count
			For i = 0 To tot - 1
				DataGrid1.Columns(i).Button = True
			Next 
			Label24.Text = " Total Number of Records found " & rsca.RecordCount
		Else
			If Text4.Text <> "" And Text1.Text <> "" Then
				If rsca Is Nothing Then
					rsca = New ADOR.Recordset
					rsca.CursorLocation = ADOR.CursorLocationEnum.adUseClient
				End If
				If rsca.State = 1 Then rsca.Close()
				sql = "Select qpcode,fromqn,toqn,correctmarks,wrongmarks,group1 from markingscheme where ucase(trim(qpcode)) like '%" & Replace(UCase(Trim(Text1.Text)), "'", "''") & "%' and ucase(trim(group1)) like '%" & Replace(UCase(Trim(Text4.Text)), "'", "''") & "%'"
				rsca.Open(sql, con1, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic) ', adCmdTable
				DataGrid1.DataSource = rsca
				tot = rsca.Fields.Count
				For i = 0 To tot - 1
					DataGrid1.Columns(i).Button = True
				Next 
				Label24.Text = " Total Number of Records found " & rsca.RecordCount
			End If
		End If
	End Sub
	Dim switch As Boolean
	Private Sub DataGrid1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSDataGridLib.DDataGridEvents_ButtonClickEvent) Handles DataGrid1.ButtonClick
		
		' switch flips on every click, so repeated clicks alternate ascending and descending. The
		' flag is shared by all columns, so moving to another column continues the alternation.
		If switch = False Then
			switch = True
		Else
			switch = False
		End If
		
		Dim sql As Object
		Dim z As Object
		If switch Then
			
			rsca.Sort = DataGrid1.Columns(eventArgs.colIndex).Caption
		Else
			
			rsca.Sort = DataGrid1.Columns(eventArgs.colIndex).Caption & " desc"
		End If
		
		' Rebinding the grid rebuilds its columns, so the header buttons must be set again.
		DataGrid1.DataSource = rsca
		
		z = rsca.Fields.Count
		For i = 0 To z - 1
			DataGrid1.Columns(i).Button = True
		Next 
	End Sub
	
	Private Sub Form4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Form1.Change_Resolution(Me, True)
		
		' This opens rsms once so the State check in Command5 has an open recordset to close.
		rsms = New ADOR.Recordset
		rsms.Open("Select top 10 * from markingscheme", con3, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic) ', adCmdTable
		Label7.Text = "Please Note: "
		' The marks boxes accept comma lists for matrix-match questions; these notes are shown to
		' the user.
		Label7.Text = Label7.Text & Chr(13) & Chr(10) & "1. The Matrix match type marking scheme CORRECT MARKS should be enterd as 6,1,1,1,1 for awarding 6 marks for all correct and 1 mark for individual correct answers."
		Label7.Text = Label7.Text & Chr(13) & Chr(10) & "2. The Matrix match type marking scheme WRONG MARKS should be enterd as -4,-1,-1,-1,-1 for awarding -4 marks for all incorrect and -1 mark for individual wrong answers."
		Label7.Text = Label7.Text & Chr(13) & Chr(10) & "3. The Question Numbers will come continuously, if you want to leave them blank then enter the correct answer mark as 0 and wrong answer mark as 0."
	End Sub
	
	Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
		
		
	End Sub
	
	
	Private Sub too_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles too.Leave
		' With a template row active, too may not pass that row's end question. For example, a 1
		' to 20 row rejects 25, clears the box and refocuses it.
		If rstmpl IsNot Nothing AndAlso Not rstmpl.EOF Then
			If Val(Trim(too.Text)) > rstmpl.Fields(7).Value Then
				MsgBox("You are Exceeding the limit of the section.")
				too.Text = ""
				too.Focus()
			End If
		End If
	End Sub
	
	Private Sub wrong_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles wrong.Leave
		' Leaving the wrong-marks box fills group with the section caption, so the group box is
		' already filled when Command3 checks that all fields are present.
		group.Text = Frame1.Text
		
	End Sub
	
	Private Sub Form4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		Form1.formback(Me, e)
	End Sub
	
	Private Sub too_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles too.TextChanged
		
	End Sub
	
	Private Sub wrong_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wrong.TextChanged
		
	End Sub
	
	Private Sub Text1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.SelectedIndexChanged
		
	End Sub
End Class
