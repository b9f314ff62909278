' Menu handlers for the main form that open report and graph forms, set their prompts and which
' buttons show, and run two data jobs. Some handlers set the shared flags BD or hrbmenu before
' showing a form. Others fill the form's list with distinct batch codes read from batchassociation
' over pmodule.con4. gf_Click copies webtest and webconcept2 rows from pmodule.con4 to the same
' tables on the My.Settings.WebTimetable connection, updating matching rows or adding new ones and
' counting failed writes. iat_Click walks valid batches, queries testresults on a linked server
' for each, and calls results() for non-empty sets, using the shared recordsets rsper, rsresult
' and rsbatch.
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub fr_Click()
        ' Sets BD before Form36 opens, while fs_Click opens the same form without touching BD, so
        ' there BD keeps whatever value it last had.
        BD = True
        Form36.Show()
    End Sub

    Private Sub fs_Click()
        Form36.Show()
    End Sub

    Public Sub fsb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fsb.Click
        BD = True
        Form37.Label3.Text = "Select Batch ID"
        Dim rs As New ADOR.Recordset
        rs.Open("Select distinct batchcode from batchassociation", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        ' The message only warns: the loop below finds nothing, the list is left empty, and Form37
        ' still opens.
        If rs.EOF = True Then MsgBox("Batch Association Table is Empty.")
        Form37.id.Items.Clear()
        Do While rs.EOF = False
            ' Null batch codes are skipped so the list holds only real values.
            If IsDBNull(rs.Fields(0).Value) = False Then
                Form37.id.Items.Add((rs.Fields(0).Value))
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        Form37.Show()


    End Sub

    Public Sub fss_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fss.Click
        Form27.Show()
        Form27.Command3.Visible = True
        Form27.Command2.Visible = False
        Form27.Label1.Text = "Enter StudentID"
    End Sub

    Public Sub fss1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fss1.Click
        ' Unlike fsb_Click, BD is not set and Form37's list is not cleared or refilled here.
        Form37.Label3.Text = "Enter Student ID"
        Form37.Show()
    End Sub

    Public Sub ft_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ft.Click
        Form8.Show()
    End Sub

    Private Sub gph_Click()
        Form41.Show()
    End Sub

    Public Sub gbc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gbc.Click
        Form55.Show()
    End Sub

    Private Function SqlQuote(ByVal value As Object) As String
        ' Doubles each single quote so the value can sit inside a '...' SQL literal, for example
        ' O'Neil becomes O''Neil. Concatenating with "" turns Nothing into an empty string.
        Return Replace(value & "", "'", "''")
    End Function

    Public Sub gf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gf.Click
        Dim rs3 As ADOR.Recordset
        ' Runs before any copying, so it happens even when the copy below stops early for lack of
        ' rows.
        Form26.fillgraphall()
        Dim rs2, rs As ADOR.Recordset
        Dim k As Object
        k = 0
        Dim i As Object
        rs = New ADOR.Recordset
        rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rs.Open("Select distinct eno,batchcode,qpcode from webtest", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        ' With no webtest rows the whole handler exits, so the webconcept2 pass below is skipped
        ' too.
        If rs.EOF = True Then MsgBox("No data available to copy.") : rs.Close() : Exit Sub
        'here adlcient or adserver for cursorlocation is not imp bcoz of no join is involved in select statement.
        'else it may be used.
        rs2 = New ADOR.Recordset
        rs2.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rs3 = New ADOR.Recordset
        rs3.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rs3.Open("Select * from webtest where eno='" & SqlQuote(rs.Fields(0).Value) & "' and batchcode='" & SqlQuote(rs.Fields(1).Value) & "' and qpcode='" & SqlQuote(rs.Fields(2).Value) & "'", My.Settings.WebTimetable, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
        Do While rs.EOF = False
            If rs3.State = 1 Then rs3.Close()
            ' For each key, rs3 holds the destination rows on the WebTimetable connection and rs2
            ' (next open) holds the source rows from con4.
            rs3.Open("Select * from webtest where eno='" & SqlQuote(rs.Fields(0).Value) & "' and batchcode='" & SqlQuote(rs.Fields(1).Value) & "' and qpcode='" & SqlQuote(rs.Fields(2).Value) & "'", My.Settings.WebTimetable, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
            If rs2.State = 1 Then rs2.Close()
            rs2.Open("Select * from webtest where eno='" & SqlQuote(rs.Fields(0).Value) & "' and batchcode='" & SqlQuote(rs.Fields(1).Value) & "' and qpcode='" & SqlQuote(rs.Fields(2).Value) & "'", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            ' Only the first row of each recordset is used. An existing destination row is
            ' overwritten, and if there is none a new row is added.
            If rs3.EOF <> True Then
                ' Fields are copied by position, so both tables must list their first eight
                ' columns in the same order.
                For i = 0 To 7
                    rs3.Fields(i).Value = rs2.Fields(i).Value
                Next
                ' Resume Next covers only this update and is turned off again right after it.
                On Error Resume Next
                rs3.Update()
                If Err.Number <> 0 Then
                    Err.Clear()
                    ' CancelUpdate drops the pending values so rs3 is not left mid-edit when it is
                    ' closed on the next pass. Each failed row adds one to k.
                    rs3.CancelUpdate()
                    k = k + 1
                End If
                On Error GoTo 0
            Else
                rs3.AddNew()
                For i = 0 To 7
                    rs3.Fields(i).Value = rs2.Fields(i).Value
                Next
                On Error Resume Next
                rs3.Update()
                If Err.Number <> 0 Then
                    Err.Clear()
                    rs3.CancelUpdate()
                    k = k + 1
                End If
                On Error GoTo 0
            End If
            rs.MoveNext()
        Loop
        If rs.State = 1 Then rs.Close()
        ' Second pass, keyed by four columns. qno is placed in the SQL unquoted, as a number.
        rs.Open("Select distinct enrollmentno,qpcode2,subject,qno from webconcept2", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        Do While rs.EOF = False
            If rs3.State = 1 Then rs3.Close()
            rs3.Open("Select * from webconcept2 where enrollmentno='" & SqlQuote(rs.Fields(0).Value) & "' and qpcode2='" & SqlQuote(rs.Fields(1).Value) & "' and subject='" & SqlQuote(rs.Fields(2).Value) & "' and qno=" & rs.Fields(3).Value, My.Settings.WebTimetable, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
            If rs2.State = 1 Then rs2.Close()
            rs2.Open("Select * from webconcept2 where enrollmentno='" & SqlQuote(rs.Fields(0).Value) & "' and qpcode2='" & SqlQuote(rs.Fields(1).Value) & "' and subject='" & SqlQuote(rs.Fields(2).Value) & "' and qno=" & rs.Fields(3).Value, pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rs3.EOF <> True Then
                ' Seven fields (0 to 6) are copied for webconcept2, against eight for webtest.
                For i = 0 To 6
                    rs3.Fields(i).Value = rs2.Fields(i).Value
                Next
                On Error Resume Next
                rs3.Update()
                If Err.Number <> 0 Then
                    Err.Clear()
                    rs3.CancelUpdate()
                    k = k + 1
                End If
                On Error GoTo 0
            Else
                rs3.AddNew()
                For i = 0 To 6
                    rs3.Fields(i).Value = rs2.Fields(i).Value
                Next
                On Error Resume Next
                rs3.Update()
                If Err.Number <> 0 Then
                    Err.Clear()
                    rs3.CancelUpdate()
                    k = k + 1
                End If
                On Error GoTo 0
            End If
            rs.MoveNext()
        Loop
        If rs.State = 1 Then rs.Close()
        If rs2.State = 1 Then rs2.Close()
        If rs3.State = 1 Then rs3.Close()
        ' For example, three failed writes across both passes give "Completed. 3 row(s) could not
        ' be copied."
        If k > 0 Then
            MsgBox("Completed. " & k & " row(s) could not be copied.")
        Else
            MsgBox("Completed.")
        End If
    End Sub

    Public Sub gphb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gphb.Click
        Dim rs As ADOR.Recordset

        With Form41
            .Label1.Text = "Enter Batchcode"
            .Command3.Visible = False
            .Command2.Visible = True

            rs = New ADOR.Recordset
            rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient
            ' Unlike fsb_Click, null batch codes are not filtered here, and an empty table gives
            ' an empty list with no message.
            rs.Open("Select distinct batchcode from batchassociation", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            .Text1.Items.Clear()
            Do While rs.EOF = False
                .Text1.Items.Add(rs.Fields(0).Value)
                rs.MoveNext()
            Loop
            rs = Nothing

            ' Replaces the label text set above. Because the form is shown only after this line,
            ' this is the text the user sees.
            .Label1.Text = "Select batchcode from the list"
            .Show()
        End With
    End Sub

    Public Sub gphs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gphs.Click
        With Form41
            .Label1.Text = "Enter Student ID"
            .Command3.Visible = True
            .Command2.Visible = False
            .Show()
        End With
    End Sub

    Public Sub hrbeno_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hrbeno.Click
        ' hrbmenu records which item opened Form52: 1 here and 2 for hrbmark. hrms_Click leaves it
        ' unchanged.
        hrbmenu = 1
        Form52.cmbbc.Visible = True
        Form52.Text1.Visible = False
        Form52.Show()
    End Sub

    Public Sub hrbmark_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hrbmark.Click
        hrbmenu = 2
        Form52.cmbbc.Visible = True
        Form52.Text1.Visible = False
        Form52.Show()
    End Sub

    Public Sub hrms_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hrms.Click
        Form52.Label1.Text = "Please Enter the Student ID"
        ' Student-ID mode hides the batch combo and shows the free-text box instead.
        Form52.cmbbc.Visible = False
        Form52.Text1.Visible = True
        Form52.Show()
    End Sub

    Public Sub iat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles iat.Click
        rsper = New ADOR.Recordset
        rsper.CursorLocation = ADOR.CursorLocationEnum.adUseServer

        ' rsper is opened once with a server-side dynamic cursor and is not closed in this
        ' handler.
        rsper.Open("Select * from performance where studentid='9999999999'", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        rsresult = New ADOR.Recordset
        rsresult.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rsbatch = New ADOR.Recordset
        rsbatch.CursorLocation = ADOR.CursorLocationEnum.adUseClient

        ' Only batches with valid = 1 are processed. The client-side cursor gives a true
        ' RecordCount for the progress bar, so 12 valid batches mean Maximum 12 and one step per
        ' batch.
        rsbatch.Open("Select * from batchassociation where valid = 1", pmodule.con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        ProgressBar1.Visible = True
        Dim i As Object
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = rsbatch.RecordCount
        Do While rsbatch.EOF = False
            If rsresult.State = 1 Then rsresult.Close()
            ' The batch row's second field must equal joined, and studycentres must contain
            ' defaultsccode anywhere in it, through LIKE '%...%'. The previous rsresult is closed
            ' first so it can be reopened for each batch.
            rsresult.Open("Select * from [" & My.Settings.AdmissionTestServer & "].[sovereign].[dbo].[testresults] where joined='" & SqlQuote(rsbatch.Fields(1).Value) & "' and studycentres like '%" & SqlQuote(pmodule.defaultsccode) & "%'", pmodule.con4, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
            If rsresult.EOF = False Then
                results()
            End If
            ' Empty loop that only spins 400,001 times per batch before the bar advances.
            For i = 0 To 400000

            Next
            ' The check keeps Value from going past Maximum, which the ProgressBar would reject
            ' with an exception.
            If ProgressBar1.Value <> ProgressBar1.Maximum Then ProgressBar1.Value = ProgressBar1.Value + 1
            rsbatch.MoveNext()
        Loop
        ProgressBar1.Visible = False
        MsgBox("Completed.")
    End Sub


End Class
