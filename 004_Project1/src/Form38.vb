' A marks-entry form for one question paper and batch: Command4 loads the batch's students into
' rsiba and offers the paper's scheduled subjects in subjs, and Command1 then binds an editable
' grid of marks. When Form1.BD is set, Command1 works on SubMarkQ, creating one row per rsiba
' student if none exist yet; otherwise it opens the marks table by the first six characters of the
' paper code. In every path the first four grid columns are locked and only the question columns
' covered by the Markingscheme rows for the chosen subject are shown. Command4 must run before
' Command1 whenever SubMarkQ has no rows for the batch.
Option Strict Off
Option Explicit On
Friend Class Form38
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Seven slots, indices 0 to 6, filled by Command4 with the distinct subjects it finds; the six
    ''' schedule fields it reads never reach the last slot.
    ''' </summary>
    Dim subs(6)   'assigned dimension to the variable
    ''' <summary>
    ''' Opened by Command4 and read to its end by Command1 when it creates SubMarkQ rows, so
    ''' Command4 has to be clicked again before another batch can be created.
    ''' </summary>
    Dim rsiba As ADOR.Recordset   'defined new recordset variable

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim rsmark As New ADOR.Recordset
        Dim rsrresin As New ADOR.Recordset
        Dim minsq As Object
        Dim maxsq As Object
        Dim roe As Object
        rsmark.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rsrresin.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        'if it is coming from sorting then autoupdate
        If Form1.BD = True Then
            'if this whole code block works, then set bd=true to autogenerate all the records of this qpcode(provided that qno and grp is pre-defined)
            rsmark.Open("Select * from Markingscheme where qpcode like  '" & Replace(UCase(Trim(Text4.Text)), "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            ' The LIKE with a trailing % matches any scheme whose qpcode starts with the typed
            ' text; doubling single quotes keeps a quote in the input from ending the SQL string.
            If rsmark.EOF = True Then
                MsgBox("No Marking Scheme details available for the given QpCode.")
                rsmark.Close()
                Exit Sub
            Else
                'used to get questionnumber from maxscheme
                If rsmark.State = 1 Then rsmark.Close()
                rsmark.Open("Select min(fromQn), max(toQn) from Markingscheme where qpcode like   '" & Replace(UCase(Trim(Text4.Text)), "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                'if its coming from sorting then autoupdate
                rsrresin.Open("Select * from SubMarkQ where qpcode =  '" & Replace(UCase(Trim(Text4.Text)), "'", "''") & "' and batchcode= '" & Replace(Combo1.Text, "'", "''") & "' order by studentid", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                ' Rows already in SubMarkQ for this paper and batch are shown for editing;
                ' otherwise they are first created from the students in rsiba.
                If rsrresin.EOF = False Then
                    'for getting qn range to write in columndisplay
                    If rsmark.State = 1 Then rsmark.Close()
                    ' Ordering by fromQn puts the lowest starting question first and the last
                    ' range at the end, which the min and max reads below rely on.
                    rsmark.Open("Select * from Markingscheme where qpcode like   '" & Replace(UCase(Trim(Text4.Text)), "'", "''") & "%' and group1 like '" & Replace(subjs.Text, "'", "''") & "%' and correctmarks<>'0' order by fromQn", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    If rsmark.EOF = False Then
                        DataGrid1.DataSource() = rsrresin
                        DataGrid1.AllowAddNew = True : DataGrid1.AllowArrows = True : DataGrid1.AllowDelete = True : DataGrid1.AllowUpdate = True
                        'locks the first 4 columns
                        DataGrid1.Columns.Item(0).Locked = True : DataGrid1.Columns.Item(1).Locked = True : DataGrid1.Columns.Item(2).Locked = True : DataGrid1.Columns.Item(3).Locked = True
                        'initially all question columns 4 to 228 are hidden
                        For roe = 4 To 228
                            DataGrid1.Columns.Item(roe).Visible = False
                        Next
                        'getting the range of qno
                        If rsmark.BOF = False Then rsmark.MoveFirst()
                        ' The range comes from field 1 of the first row and field 2 of the last
                        ' row, e.g. schemes 1–20 and 21–40 give minsq 1 and maxsq 40.
                        minsq = rsmark.Fields.Item(1).Value
                        If rsmark.EOF = False Then rsmark.MoveLast()
                        maxsq = rsmark.Fields.Item(2).Value
                        'and only those columns are shown where there are qstns
                        For roe = minsq To maxsq
                            ' Question n sits in grid column n + 3, so questions 1 to 40 show
                            ' columns 4 to 43.
                            DataGrid1.Columns.Item(roe + 3).Visible = True
                        Next
                        Label2.Text = " TOTAL NUMBER OF RECORDS FOUND " & (rsrresin.RecordCount)
                    Else
                        MsgBox("Error in processing Marking Scheme.")
                        rsmark.Close()
                        Exit Sub
                    End If
                Else
                    'same as above for level 3..just updating the values of the given qpcode for all the students
                    Do While rsiba.EOF = False
                        rsrresin.AddNew()
                        rsrresin.Fields.Item(0).Value = rsiba.Fields.Item(0).Value
                        rsrresin.Fields.Item(1).Value = rsiba.Fields.Item(1).Value
                        rsrresin.Fields.Item(3).Value = UCase(Trim(Text4.Text))
                        rsrresin.Update()
                        rsiba.MoveNext()
                    Loop
                    'LEVEL 3
                    If rsmark.State = 1 Then rsmark.Close()
                    ' Unlike the earlier lookups this one matches qpcode exactly and keeps only
                    ' schemes with correctmarks above zero.
                    rsmark.Open("Select * from Markingscheme where qpcode =  '" & Replace(UCase(Trim(Text4.Text)), "'", "''") & "' and group1 like '" & Replace(subjs.Text, "'", "''") & "%' and correctmarks>0 order by fromQn", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    If rsmark.EOF = False Then
                        DataGrid1.DataSource() = rsrresin
                        DataGrid1.AllowAddNew = True : DataGrid1.AllowArrows = True : DataGrid1.AllowDelete = True : DataGrid1.AllowUpdate = True
                        For roe = 0 To 3
                            DataGrid1.Columns.Item(roe).Locked = True
                        Next
                        For roe = 4 To 228
                            DataGrid1.Columns.Item(roe).Visible = False
                        Next
                        If rsmark.BOF = False Then rsmark.MoveFirst()
                        minsq = rsmark.Fields.Item(1).Value
                        If rsmark.EOF = False Then rsmark.MoveLast()
                        maxsq = rsmark.Fields.Item(2).Value
                        For roe = minsq To maxsq
                            DataGrid1.Columns.Item(roe + 3).Visible = True
                        Next
                        Label2.Text = " TOTAL NUMBER OF RECORDS FOUND " & (rsrresin.RecordCount)
                    Else
                        MsgBox("Error in processing Marking Scheme.")
                        rsmark.Close()
                        Exit Sub
                    End If
                End If
            End If
            rsmark.Close()
            ' Cleared only after the auto-update path finishes, so the next click takes the manual
            ' path; the early exits above leave BD set.
            Form1.BD = False
        Else
            ' With an empty paper code rsrresin stays closed, and the State check below sends the
            ' user to the not-found message.
            If Trim(Text4.Text) <> "" Then
                ' Only the first six characters of the typed code are matched, so every variant of
                ' that paper's code is listed.
                rsrresin.Open("Select * from marks where qpcode like '" & Replace(Microsoft.VisualBasic.Left(UCase(Trim(Text4.Text)), 6), "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            End If
            Dim qp6digit As Object
            If rsrresin.State = 1 AndAlso rsrresin.EOF = False Then
                ' The first marks row's field 3 supplies the exact qpcode used to look up the
                ' scheme, so the visible columns follow that row's paper.
                qp6digit = rsrresin.Fields.Item(3).Value
                DataGrid1.DataSource() = rsrresin
                DataGrid1.AllowAddNew = True : DataGrid1.AllowArrows = True : DataGrid1.AllowDelete = True : DataGrid1.AllowUpdate = True
                For roe = 0 To 3
                    DataGrid1.Columns.Item(roe).Locked = True
                Next
                rsmark.Open("Select * from Markingscheme where qpcode =  '" & Replace(qp6digit & "", "'", "''") & "' and group1 like '" & Replace(subjs.Text, "'", "''") & "%' and correctmarks>0 order by fromQn", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                If rsmark.EOF = True Then
                    MsgBox("No Marking Scheme details available for the given QpCode.")
                    rsmark.Close()
                    Exit Sub
                End If
                If rsmark.BOF = False Then rsmark.MoveFirst()
                minsq = rsmark.Fields.Item(1).Value
                If rsmark.EOF = False Then rsmark.MoveLast()
                maxsq = rsmark.Fields.Item(2).Value
                rsmark.Close()
                For roe = 4 To 228
                    DataGrid1.Columns.Item(roe).Visible = False
                Next
                For roe = minsq To maxsq
                    DataGrid1.Columns.Item(roe + 3).Visible = True
                Next
                Label2.Text = " TOTAL NUMBER OF RECORDS FOUND " & (rsrresin.RecordCount)
            Else
                MsgBox("Sorry No Details found ")
            End If
        End If
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Me.Close()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        ' State 1 means open; closing before the new instance is made keeps repeated clicks from
        ' leaving the previous batch's recordset open.
        If Not rsiba Is Nothing AndAlso rsiba.State = 1 Then rsiba.Close()
        rsiba = New ADOR.Recordset
        Dim rsues As New ADOR.Recordset
        rsiba.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rsues.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        Dim j As Object
        Dim roe As Object
        Dim i As Object
        Dim k As Object
        'to make all locations empty
        If Trim(Text4.Text) <> "" And Combo1.Text <> "" Then
            rsiba.Open("Select * from ibaQ where batchcode = '" & Replace(Combo1.Text, "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rsiba.EOF = True Then
                MsgBox("No details available for the given batchcode.")
                Exit Sub
            Else
                ' Val turns the first six characters into a number for the comparison, so a code
                ' that does not start with digits compares as 0.
                rsues.Open("Select * from testschedulesv where qpcode = " & Val(Microsoft.VisualBasic.Left(UCase(Trim(Text4.Text)), 6)), con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                If rsues.EOF = True Then
                    MsgBox("No Schedule details available for the given QpCode. First Schedule and then try.")
                    rsues.Close()
                    Exit Sub
                Else
                    ' Clears the subjects of any earlier click so stale entries cannot reach the
                    ' list.
                    For roe = 0 To 6
                        subs(roe) = ""
                    Next
                    'loop to get all the subjs available in the given qpcode in testschedulesv tble
                    k = 0
                    ' Fields 11 to 16 of the schedule row are scanned, and each non-empty trimmed
                    ' value not already in subs is appended at index k. For example, MATH, PHY,
                    ' MATH, empty, CHEM, null gives subs MATH, PHY, CHEM and k = 3.
                    For roe = 11 To 16
                        If k > 0 Then
                            For j = 0 To k - 1
                                If IsDBNull(rsues.Fields.Item(roe).Value) = False Then
                                    If Trim(rsues.Fields.Item(roe).Value) = Trim(subs(j)) Then
                                        ' Jumps to the label just before Next, skipping the append
                                        ' so a repeated subject is stored once.
                                        GoTo 1991  'next iteration, push this paper to next loop and see if it is repeated.
                                    End If
                                End If
                            Next
                            If IsDBNull(rsues.Fields.Item(roe).Value) = False AndAlso Len(Trim(rsues.Fields.Item(roe).Value)) > 0 Then
                                subs(k) = Trim(rsues.Fields.Item(roe).Value)
                                k = k + 1
                            End If
                        Else
                            If IsDBNull(rsues.Fields.Item(roe).Value) = False AndAlso Len(Trim(rsues.Fields.Item(roe).Value)) > 0 Then
                                subs(k) = Trim(rsues.Fields.Item(roe).Value)
                                k = k + 1
                            End If
                        End If
1991:
                    Next
                    rsues.Close()
                    'for filling the subjects into subjs
                    i = k - 1
                    If i >= 0 Then
                        Frame1.Visible = True
                        subjs.Items.Clear()
                        Do While i >= 0
                            subjs.Items.Add(subs(i))
                            i = i - 1
                        Loop
                    End If
                End If
            End If
        Else
            MsgBox("Please enter both the details.")
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Form38_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.Change_Resolution(Me, True)
    End Sub

    Private Sub Form38_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Runs on every repaint, so Form1.formback is called each time the form is redrawn, not
        ' once at load.
        Form1.formback(Me, e)
    End Sub

    Private Sub DataGrid1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter

    End Sub
End Class
