' Rebuilds monthly mark totals per concept for the question paper codes typed in Text1, and shows
' Crystal Reports results for a student or batch. Command1 takes a comma-separated list of code
' prefixes. It replaces the unprocessed maxmarks rows for those prefixes with rows built from
' markingscheme. It then walks the rows of views a, b and c and adds each mark into a column pair
' of the student's matching conceptdata row, chosen from the test date. Command5 fills the shadow
' table from shadowQ1 to shadowQ3 for the date in Text3 and opens a report filtered on the ID
' prefix in Text2. All database work goes through the shared connection pmodule.con1.
Option Strict Off
Option Explicit On
Imports ADOR
Imports Microsoft.VisualBasic.Compatibility
Friend Class Form19
	Inherits System.Windows.Forms.Form
	Private WithEvents crReportHeaderSection As CRAXDRT.Section
	''' <summary>
	''' Late-bound Crystal runtime application object; Command5_Click creates a new one each time it
	''' opens a report.
	''' </summary>
	Private crystal As Object
    ''' <summary>
    ''' Report shown in CRViewer91. Each OpenReport call in Command5_Click replaces it with the
    ''' report that call returns.
    ''' </summary>
    Private Report As New CRAXDRT.Report
	
	
    ''' <summary>
    ''' Loads mark data for the codes in Text1 in four stages: rebuild maxmarks rows, then fold
    ''' marks from views a, b and c into conceptdata. Each stage runs only if the one before found
    ''' data. A stage that finds no rows sets field 226 of the current maxmarks row to False and
    ''' ends the chain.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		' These locals are Object, so with Option Strict Off they are late-bound and take whatever
		' the recordsets or string functions return.
		Dim sql As Object
		Dim m As Object
		Dim temp As Object
		Dim r2 As ADOR.Recordset
		Dim r1 As ADOR.Recordset
		Dim r4 As ADOR.Recordset
		Dim r3 As ADOR.Recordset
		Dim j As Object
		Dim x As Object
		Dim t As Object
		Dim cm As Object
		Dim conceptcode As Object
		
		'------------------------checking for input---------------------------
		If Trim(Text1.Text) = "" Then
		Else
			' Builds an OR of LIKE prefix tests, one for each comma-separated code. For Text1 =
			' "AB1,CD2" the loop produces ( Qpcode like 'AB1%' OR Qpcode like 'CD2%' ) and
			' processed=false. Single quotes are doubled so a code containing one stays inside its
			' literal.
			sql = "Select * from maxmarks where ( Qpcode like '"
			If InStr(1, Trim(Text1.Text), ",") > 0 Then
				temp = Replace(Trim(Text1.Text), "'", "''")
				Do While InStr(1, temp, ",") > 0
					sql = sql & Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",") - 1) & _
						"%' OR Qpcode like '"
					' Strips the leading code and its comma. Replace with count -1 removes every
					' occurrence of that chunk in the string, not only the first, so a code
					' repeated later in the list drops out as well.
					temp = Replace(temp, Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",")), "", 1, -1)
				Loop 
				sql = sql & temp & "%'"
			Else
				sql = sql & Replace(Trim(Text1.Text), "'", "''") & "%'"
			End If
			' Only rows not yet processed are selected, so only those are deleted and rebuilt
			' below.
			sql = sql & " ) and processed=false"
			r4 = New ADOR.Recordset
			r4.CursorLocation = CursorLocationEnum.adUseClient
			r4.Open(sql, pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
			' When no unprocessed rows match, nothing is rebuilt, the form switches back to Frame1
			' and the rest of the load is skipped.
			If r4.EOF Then
				MsgBox("Qpcode(s) are already Processed or the Table is empty.")
				Frame1.Visible = 1
				Frame2.Visible = 0
			Else
				' Deletes every matching unprocessed maxmarks row so the rows added next replace
				' them instead of sitting beside them.
				Do While Not r4.EOF
					r4.Delete(AffectEnum.adAffectCurrent)
					r4.MoveNext()
				Loop 
				r3 = New ADOR.Recordset
				' Uses the same prefix list, this time against markingscheme. There is no
				' DISTINCT, so a Qpcode comes back once for each of its markingscheme rows and can
				' drive several AddNew attempts.
				sql = "Select Qpcode from markingscheme where "
				If InStr(1, Trim(Text1.Text), ",") > 0 Then
					temp = Replace(Trim(Text1.Text), "'", "''")
					Do While InStr(1, temp, ",") > 0
						sql = sql & " Qpcode like '" & Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",") - 1) & _
							"%' OR "
						temp = Replace(temp, Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",")), "", 1, -1)
					Loop 
					sql = sql & " Qpcode like '" & temp & "%'"
				Else
					sql = sql & " Qpcode like '" & Replace(Trim(Text1.Text), "'", "''") & "%'"
				End If
				r1 = New ADOR.Recordset
				r1.Open(sql, pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
				Do While Not r1.EOF
					' New maxmarks row: field 0 takes the Qpcode and field 226 is set to True
					' before the scheme ranges are copied in.
					r4.AddNew()
					r4.Fields(0).Value = r1.Fields(0).Value
					r4.Fields(226).Value = True
					If r3.State = 1 Then r3.Close()
					' r3 is closed first because an ADO recordset that is already open cannot be
					' opened again. It is then reopened on the exact code, not on a prefix.
					r3.Open("Select * from markingscheme where qpcode='" & r4.Fields(0).Value & "'", pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
					Do While Not r3.EOF
						' Each markingscheme row gives a range of maxmarks columns in fields 1 and
						' 2 and a value in field 3, and every column in that range gets the value.
						' A row holding 5, 9, 10 sets columns 5 to 9 to 10. A later row overwrites
						' any columns it shares with an earlier one.
						For j = r3.Fields(1).Value To r3.Fields(2).Value
							r4.Fields(j).Value = r3.Fields(3).Value
						Next 
						r3.MoveNext()
					Loop 
					' On Error Resume Next stays active until this procedure ends, so every later
					' failing statement is passed over without a message. Here a failed Update
					' cancels the pending row and clears the error, so that attempt adds no row
					' and the loop moves on.
					On Error Resume Next
					r4.Update()
					If Err.Number <> 0 Then
						r4.CancelUpdate()
						Err.Clear()
                    End If

                    r1.MoveNext()
				Loop 
				
				' res holds one student's conceptdata rows and is reopened for every column
				' processed below.
				Dim res As New ADOR.Recordset
                Dim conceptdata As New ADOR.Recordset
                Dim r8 As New ADOR.Recordset
                Dim r9 As New ADOR.Recordset
				
				' A client-side cursor gives an accurate RecordCount for the message shown before
				' processing.
				r9.CursorLocation = CursorLocationEnum.adUseClient
				' Stage two reads view a and matches the prefixes against marks1Q.Qpcode. Stages
				' three and four build the same clause on marks2Q and marks3Q.
				sql = "Select * from a where "
				If InStr(1, Trim(Text1.Text), ",") > 0 Then
					temp = Replace(Trim(Text1.Text), "'", "''")
					Do While InStr(1, temp, ",") > 0
						sql = sql & " marks1Q.Qpcode like '" & Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",") - 1) & _
							"%' OR "
						temp = Replace(temp, Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",")), "", 1, -1)
					Loop 
					sql = sql & " marks1Q.Qpcode like '" & temp & "%'"
				Else
					sql = sql & " marks1Q.Qpcode like '" & Replace(Trim(Text1.Text), "'", "''") & "%'"
				End If
				If r9.State = 1 Then r9.Close()
				r9.Open(sql, pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
				
				' When view a has no rows, field 226 of the current maxmarks row is set to False
				' and saved, and views b and c are not read.
				If r9.EOF Then
                    MsgBox(" No Data available for " & Text1.Text & " in the Database")
                    r4.Fields(226).Value = False
                    r4.Update()
                Else
                    ' The figure shown is the number of view rows multiplied by 1000, not a count
                    ' of individual marks.
                    MsgBox("Going to Process " & (r9.RecordCount * 1000) & " Data.")
                    Do While Not r9.EOF
                        For cm = 2 To 74 '1000 - 2000 marks from 2-74
                            If res.State = 1 Then res.Close()
                            ' Fetches every conceptdata row of the student whose ID is in field
                            ' 149 of the view row. It is reopened for each of the 73 columns (2 to
                            ' 74), so totals saved for earlier columns are read back before more
                            ' is added.
                            res.Open("Select * from conceptdata where studentid='" & r9.Fields(149).Value & "'", pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                            If res.EOF = False Then
                                ' Year gap: the last two digits of the test year in field 0, minus
                                ' the number in characters 7 and 8 of the student's first
                                ' conceptdata field. Gaps of 0, 1 and 2 become 0, 12 and 24
                                ' months; any other gap stays as the raw number.
                                temp = Val(Microsoft.VisualBasic.Right(Year(CDate(VB6.Format(r9.Fields(0).Value, "Medium Date"))), 2)) - Val(Mid(res.Fields(0).Value, 7, 2))
                                Select Case Val(Trim(temp))
                                    Case 0
                                        temp = 0
                                    Case 1
                                        temp = 12
                                    Case 2
                                        temp = 24
                                End Select
                                ' Month slot m: both branches work out to month + temp - 4. A
                                ' February test with a gap of 1 gives 2 + 12 - 12 + 8 = 10, so
                                ' fields 22 and 23 take the additions. A May test with a gap of 0
                                ' gives 1, so fields 4 and 5.
                                m = Month(CDate(VB6.Format(r9.Fields(0).Value, "Medium Date")))
                                Select Case Val(Trim(m))
                                    Case 1 To 3
                                        m = Val(Trim(m)) + Val(Trim(temp)) - 12 + 8
                                    Case 4 To 12
                                        m = Val(Trim(m)) + Val(Trim(temp)) - 4
                                End Select
                                ' Column cm holds either one concept code or a comma-separated
                                ' list. Each code is found with Filter on the student's rows. The
                                ' value in column 74 + cm is added to field m*2+2 and the value in
                                ' 151 + cm to field m*2+3; for cm = 10 these are columns 84 and
                                ' 161. A code with no matching row is skipped.
                                If InStr(1, r9.Fields(cm).Value, ",") > 0 Then
                                    conceptcode = r9.Fields(cm).Value
                                    Do While InStr(1, conceptcode, ",") > 0
                                        res.Filter = "conceptcode= '" & Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",") - 1) & "'"
                                        If Not res.EOF Then
                                            res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(74 + cm).Value)
                                            res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(151 + cm).Value)
                                            On Error Resume Next
                                            res.Update()
                                            conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                        Else
                                            conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                        End If
                                        ' Clearing the filter brings back all of the student's
                                        ' rows before the next code is filtered.
                                        res.Filter = ""
                                    Loop
                                    ' The last code in a list has no trailing comma, so it is
                                    ' handled here, after the loop.
                                    res.Filter = "conceptcode= '" & conceptcode & "'"
                                    If Not res.EOF Then
                                        res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(74 + cm).Value)
                                        res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(151 + cm).Value)
                                        On Error Resume Next
                                        res.Update()
                                    Else
                                        conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                    End If
                                    res.Filter = ""
                                Else
                                    ' Single code: the filter uses the column's whole value.
                                    res.Filter = "conceptcode= '" & r9.Fields(cm).Value & "'"
                                    If Not res.EOF Then
                                        res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(74 + cm).Value)
                                        res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(151 + cm).Value)
                                        On Error Resume Next
                                        res.Update()
                                    End If
                                    res.Filter = ""
                                End If
                            End If
                        Next
                        r9.MoveNext()
                    Loop

                    ' Stage three repeats stage two on view b with the same offsets: student ID in
                    ' field 149, marks at 74 + x and 151 + x.
                    sql = "Select * from b where "
                    If InStr(1, Trim(Text1.Text), ",") > 0 Then
                        temp = Replace(Trim(Text1.Text), "'", "''")
                        Do While InStr(1, temp, ",") > 0
                            sql = sql & " marks2Q.Qpcode like '" & Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",") - 1) & _
                                "%' OR "
                            temp = Replace(temp, Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",")), "", 1, -1)
                        Loop
                        sql = sql & " marks2Q.Qpcode like '" & temp & "%'"
                    Else
                        sql = sql & " marks2Q.Qpcode like '" & Replace(Trim(Text1.Text), "'", "''") & "%'"
                    End If
                    If r9.State = 1 Then r9.Close()
                    r9.Open(sql, pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    ' As in stage two, no rows sets field 226 to False on the current maxmarks row
                    ' and stops before view c.
                    If r9.EOF Then
                        MsgBox(" No Data available for " & Text1.Text & " in the Database")
                        r4.Fields(226).Value = False
                        r4.Update()
                    Else
                        MsgBox("Going to Process " & (r9.RecordCount * 1000) & " Data.")
                        Do While Not r9.EOF
                            For x = 2 To 74 '1000 - 2000 marks from 2-74
                                If res.State = 1 Then res.Close()
                                res.Open("Select * from conceptdata where studentid='" & r9.Fields(149).Value & "'", pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                If res.EOF = False Then
                                    temp = Val(Microsoft.VisualBasic.Right(Year(CDate(VB6.Format(r9.Fields(0).Value, "Medium Date"))), 2)) - Val(Mid(res.Fields(0).Value, 7, 2))
                                    Select Case Val(Trim(temp))
                                        Case 0
                                            temp = 0
                                        Case 1
                                            temp = 12
                                        Case 2
                                            temp = 24
                                    End Select
                                    m = Month(CDate(VB6.Format(r9.Fields(0).Value, "Medium Date")))
                                    Select Case Val(Trim(m))
                                        Case 1 To 3
                                            m = Val(Trim(m)) + Val(Trim(temp)) - 12 + 8
                                        Case 4 To 12
                                            m = Val(Trim(m)) + Val(Trim(temp)) - 4
                                    End Select
                                    If InStr(1, r9.Fields(x).Value, ",") > 0 Then
                                        conceptcode = r9.Fields(x).Value
                                        Do While InStr(1, conceptcode, ",") > 0
                                            res.Filter = "conceptcode= '" & Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",") - 1) & "'"
                                            If Not res.EOF Then
                                                res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(74 + x).Value)
                                                res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(151 + x).Value)
                                                On Error Resume Next
                                                res.Update()
                                                conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                            Else
                                                conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                            End If
                                            res.Filter = ""
                                        Loop
                                        MsgBox(conceptcode)
                                        res.Filter = "conceptcode= '" & conceptcode & "'"
                                        If Not res.EOF Then
                                            res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(74 + x).Value)
                                            res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(151 + x).Value)
                                            On Error Resume Next
                                            res.Update()
                                        Else
                                            conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                        End If
                                        res.Filter = ""
                                    Else
                                        res.Filter = "conceptcode= '" & r9.Fields(x).Value & "'"
                                        If Not res.EOF Then
                                            res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(74 + x).Value)
                                            res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(151 + x).Value)
                                            On Error Resume Next
                                            res.Update()
                                        End If
                                        res.Filter = ""
                                    End If
                                End If
                            Next
                            r9.MoveNext()
                        Loop

                        ' Stage four reads view c, whose layout differs. The student ID is in
                        ' field 161 and the marks are at 80 + t and 163 + t, so for t = 10 columns
                        ' 90 and 173 are added.
                        sql = "Select * from c where "
                        If InStr(1, Trim(Text1.Text), ",") > 0 Then
                            temp = Replace(Trim(Text1.Text), "'", "''")
                            Do While InStr(1, temp, ",") > 0
                                sql = sql & " marks3Q.Qpcode like '" & Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",") - 1) & _
                                    "%' OR "
                                temp = Replace(temp, Microsoft.VisualBasic.Left(temp, InStr(1, temp, ",")), "", 1, -1)
                            Loop
                            sql = sql & " marks3Q.Qpcode like '" & temp & "%'"
                        Else
                            sql = sql & " marks3Q.Qpcode like '" & Replace(Trim(Text1.Text), "'", "''") & "%'"
                        End If
                        If r9.State = 1 Then r9.Close()
                        r9.Open(sql, pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        If r9.EOF Then
                            MsgBox(" No Data available for " & Text1.Text & " in the Database")
                            r4.Fields(226).Value = False
                            r4.Update()
                        Else
                            MsgBox("Going to Process " & (r9.RecordCount * 1000) & " Data.")
                            Do While Not r9.EOF
                                For t = 2 To 74 '1000 - 2000 marks from 2-74
                                    If res.State = 1 Then res.Close()
                                    ' The student ID comes from field 161 here instead of 149,
                                    ' following view c's layout.
                                    res.Open("Select * from conceptdata where studentid='" & r9.Fields(161).Value & "'", pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                    If res.EOF = False Then
                                        temp = Val(Microsoft.VisualBasic.Right(Year(CDate(VB6.Format(r9.Fields(0).Value, "Medium Date"))), 2)) - Val(Mid(res.Fields(0).Value, 7, 2))
                                        Select Case Val(Trim(temp))
                                            Case 0
                                                temp = 0
                                            Case 1
                                                temp = 12
                                            Case 2
                                                temp = 24
                                        End Select
                                        m = Month(CDate(VB6.Format(r9.Fields(0).Value, "Medium Date")))
                                        Select Case Val(Trim(m))
                                            Case 1 To 3
                                                m = Val(Trim(m)) + Val(Trim(temp)) - 12 + 8
                                            Case 4 To 12
                                                m = Val(Trim(m)) + Val(Trim(temp)) - 4
                                        End Select
                                        If InStr(1, r9.Fields(t).Value, ",") > 0 Then
                                            conceptcode = r9.Fields(t).Value
                                            Do While InStr(1, conceptcode, ",") > 0
                                                res.Filter = "conceptcode= '" & Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",") - 1) & "'"
                                                If Not res.EOF Then
                                                    res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(80 + t).Value)
                                                    res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(163 + t).Value)
                                                    On Error Resume Next
                                                    res.Update()
                                                    conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                                Else
                                                    conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                                End If
                                                res.Filter = ""
                                            Loop
                                            res.Filter = "conceptcode= '" & conceptcode & "'"
                                            If Not res.EOF Then
                                                res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(80 + t).Value)
                                                res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(163 + t).Value)
                                                On Error Resume Next
                                                res.Update()
                                            Else
                                                conceptcode = Replace(conceptcode, Microsoft.VisualBasic.Left(conceptcode, InStr(1, conceptcode, ",")), "", 1, -1)
                                            End If
                                            res.Filter = ""
                                        Else
                                            res.Filter = "conceptcode= '" & r9.Fields(t).Value & "'"
                                            If Not res.EOF Then
                                                res.Fields(m * 2 + 2).Value = Val(res.Fields(m * 2 + 2).Value) + Val(r9.Fields(80 + t).Value)
                                                res.Fields(m * 2 + 3).Value = Val(res.Fields(m * 2 + 3).Value) + Val(r9.Fields(163 + t).Value)
                                                On Error Resume Next
                                                res.Update()
                                            End If
                                            res.Filter = ""
                                        End If
                                    End If
                                Next
                                r9.MoveNext()
                            Loop
                            ' This prompt appears and Frame1 comes back only when all three views
                            ' had data.
                            MsgBox("Completed Loading Question Paper Code Data Table. Please Enter the Student ID or Batch ID for the Report")
                            Frame1.Visible = 1
                            Frame2.Visible = 0
                        End If
                    End If
                End If
            End If
        End If
		
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Me.Close()
	End Sub
	
    Private Sub Command3_Click()

    End Sub
	
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Close()
    End Sub
	
    ''' <summary>
    ''' Shows a report for the student or batch prefix in Text2. Text3 holds a test date and decides
    ''' which report is built.
    ''' </summary>
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        
		Dim r2 As Recordset
		Dim r3 As Recordset
		Dim j As Object
		Dim i As Object
		Dim r1 As Object
		
		' Without an ID prefix there is nothing to filter the report on, so the click stops here.
		If Trim(Text2.Text) = "" Then
			MsgBox("Please Enter Student ID or Batch code for Processing.")
			Exit Sub
		End If
		' A blank date box is filled with today's date before it is used.
		If Trim(Text3.Text) = "" Then
			Text3.Text = Today
		End If
		If Trim(Text3.Text) = "" Then
			' Report15 branch: opens the report file next to the executable, points its first data
			' connection at eval.mdb in the same folder and drops any data saved in the file. It
			' then selects records whose student ID or batch code starts with Text2.
			crystal = CreateObject("CrystalRuntime.Application.9")
            Report = crystal.OpenReport(My.Application.Info.DirectoryPath & "\Report15.rpt")
            CObj(Report).DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\eval.mdb", "", "YOUR_DB_PASSWORD")
			Report.DiscardSavedData()
			Report.PrinterSetup(0)
            ' Single quotes in Text2 are doubled so the input stays inside the formula's quoted
            ' string.
            Report.RecordSelectionFormula = "{conceptdataQ.studentid} startswith '" & Replace(Trim(Text2.Text), "'", "''") & "' or {conceptdataQ.batchcode} startswith '" & Replace(Trim(Text2.Text), "'", "''") & "'"
            CRViewer91.ReportSource = Report
            CRViewer91.Show()
        Else

            r2 = New Recordset
            r2.CursorLocation = CursorLocationEnum.adUseClient
            r3 = New Recordset
            r3.CursorLocation = CursorLocationEnum.adUseClient
            ' Empties shadow so that rows from earlier runs do not mix with the rows copied now,
            ' then opens it for adding.
            r3.Open("delete * from shadow", pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            r3.Open("Select * from shadow", pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' Reads shadowQ1, shadowQ2 and shadowQ3 in turn, each filtered to the test date.
            For i = 1 To 3

                ' Text3 is reformatted as a medium date and any # is removed, so the value sits
                ' inside a single #...# date literal.
                r1 = "Select * from  shadowQ" & Trim(Str(i)) & " where testdate=#" & Replace(VB6.Format(Trim(Text3.Text), "Medium Date"), "#", "") & "#"
                r2.Open(r1, pmodule.con1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                Do While Not r2.EOF
                    ' Columns 2 to 220 hold triples. j takes 2, 5, ... 218, giving 73 triples, the
                    ' last one in columns 218 to 220. Each triple whose first column is not Null
                    ' or blank becomes one shadow row: fields 0 and 1 are copied, the triple goes
                    ' to 2 to 4, field 228 to 5 and field 223 to 6.
                    For j = 2 To 220 Step 3
                        If Not (IsDBNull(r2.Fields(j).Value) OrElse (Trim(r2.Fields(j).Value) = "")) Then
                            r3.AddNew()
                            r3.Fields(0).Value = r2.Fields(0).Value
                            r3.Fields(1).Value = r2.Fields(1).Value
                            r3.Fields(2).Value = r2.Fields(j).Value
                            r3.Fields(3).Value = r2.Fields(j + 1).Value
                            r3.Fields(4).Value = r2.Fields(j + 2).Value
                            r3.Fields(6).Value = r2.Fields(223).Value
                            r3.Fields(5).Value = r2.Fields(228).Value
                            r3.Update()
                        End If
                    Next
                    r2.MoveNext()
                Loop
                ' Closed so r2 can be opened again for the next query.
                r2.Close()
            Next

            ' Report16 is set up the same way as Report15, but its student test names
            ' conceptdataQ.conceptdata.studentid.
            crystal = CreateObject("CrystalRuntime.Application.9")
            Report = crystal.OpenReport(My.Application.Info.DirectoryPath & "\Report16.rpt")
            CObj(Report).DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\eval.mdb", "", "YOUR_DB_PASSWORD")
            Report.DiscardSavedData()
            Report.PrinterSetup(0)
            Report.RecordSelectionFormula = "{conceptdataQ.conceptdata.studentid} startswith '" & Replace(Trim(Text2.Text), "'", "''") & "' or {conceptdataQ.batchcode} startswith '" & Replace(Trim(Text2.Text), "'", "''") & "'"
            CRViewer91.ReportSource = Report
            CRViewer91.Show()
        End If
    End Sub
	
    Private Sub Option1_Click()

    End Sub
	
	
    ''' <summary>
    ''' Rewrites whatever is typed in Text3 in medium date format when focus leaves the box, so the
    ''' date query and the blank check see that form.
    ''' </summary>
    Private Sub Text3_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave 'datecheck
        Text3.Text = VB6.Format(Text3.Text, "Medium Date")
	End Sub

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Layout scaling on load is handed to Form1.Change_Resolution.
    ''' </summary>
    Private Sub Form19_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form1.Change_Resolution(Me, True)
    End Sub

    ''' <summary>
    ''' Background painting is handed to Form1.formback with this paint event's arguments.
    ''' </summary>
    Private Sub Form19_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Form1.formback(Me, e)
    End Sub
End Class
