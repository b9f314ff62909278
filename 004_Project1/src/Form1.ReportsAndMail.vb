' Menu handlers on the main form that open report and maintenance forms, often first filling a
' combo box on the target form with distinct batch codes read from batchassociation through the
' shared connection con4. A few handlers do the work themselves: exporting pq1 rows for a QP code
' prefix to an Excel workbook and opening it, rebuilding the photo table, pruning the response
' table in eval1.mdb, and copying each student's WEBPQ rows into performancetab61 over a second
' connection. Several handlers differ only in the flag or option button they set on the target
' form (ssum, rpistatus, Option1 to Option5), and that value selects the report the form produces.
' Option Strict Off is what lets the late-bound Excel objects and Object-typed variables below
' compile.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop

Partial Friend Class Form1
#Region "Windows Code"
    Inherits System.Windows.Forms.Form

#End Region
    ''' <summary>
    ''' Form14 is shown and hidden at once so that it is loaded before Label3 is read. Val turns
    ''' non-numeric text into 0, so only a positive count sends the user back to Form14; otherwise
    ''' Form15 opens.
    ''' </summary>
    Public Sub pcr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pcr.Click
        Form14.Show()
        Form14.Hide()
        If Val(Form14.Label3.Text) > 0 Then
            MsgBox("There are some Duplicate Records, Please Check. ")
            Form14.Show()
        Else
            Form15.Show()
        End If
    End Sub

    Public Sub pda_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pda.Click
        Dim col
        ' InputBox returns an empty string when the user cancels, so the next line exits on both
        ' cancel and blank input.
        Dim qpcode As Object = InputBox("Enter the QP Code", "Exam Details")
        If IsDBNull(qpcode) Or qpcode = "" Then Exit Sub
        qpcode = UCase(Trim(qpcode))
        Dim rsv As New ADOR.Recordset

        On Error GoTo err
        ' The code is used as a prefix, so "AB" also matches "AB12" and "ABX". Single quotes are
        ' doubled so that a code containing one stays inside the SQL string literal. An error here
        ' goes to the err handler below.
        rsv.Open("Select * from pq1 where Qpcode like '" & Replace(UCase(Trim(qpcode)), "'", "''") & "%' order by Qpcode", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rsv.EOF Then
            MsgBox("No data available to copy.")
            Exit Sub
        End If

        Dim ResultSetFieldCount, xlapp, xlworkbook, xlsheet
        ' Excel is late-bound through CreateObject. The calls on xlapp, xlworkbook and xlsheet
        ' resolve at run time.
        xlapp = CreateObject("Excel.Application")
        xlworkbook = xlapp.Workbooks.Add

        xlsheet = xlworkbook.Worksheets(1)
        ResultSetFieldCount = rsv.Fields.Count

        ' Row 1 receives the field names: with three fields, A1 to C1 hold the names of fields 0
        ' to 2. Excel cells are 1-based and ADO fields are 0-based, hence col - 1.
        For col = 1 To ResultSetFieldCount
            xlsheet.Cells(1, col).Value = rsv.Fields(col - 1).Name
        Next col
        ' CopyFromRecordset writes every remaining row starting at A2, directly under the header
        ' row.
        xlsheet.Range("A2").CopyFromRecordset(rsv)

        ' The leading backslash is part of the name, so the full path becomes the application
        ' folder, then \download\performance.xls.
        Dim fileName$ = "\performance.xls"
        ' Save errors are held back so that Quit still runs. If the save failed, the error is
        ' shown after Quit and the old file is not opened.
        On Error Resume Next
        xlworkbook.SaveAs(My.Application.Info.DirectoryPath & "\download" & fileName$)
        Dim saveErr As String = ""
        If Err.Number Then saveErr = Err.Source & Err.Description
        ' Quit runs before the three references are released, and the sheet is released before the
        ' workbook and the workbook before the application. This lets the hidden Excel instance
        ' close.
        xlapp.Quit()
        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlsheet)
        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlworkbook)
        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlapp)
        If saveErr <> "" Then
            MsgBox("Error in saving " & saveErr)
            Exit Sub
        End If

        ' A second Excel instance, this time typed through the interop assembly, opens the file
        ' just written and is left visible for the user.
        Dim oExcel As Excel.Application
        oExcel = New Excel.ApplicationClass

        With oExcel
            ' Error trapping is switched back from Resume Next to the handler, so a failure
            ' opening the file is reported.
            On Error GoTo err

            .Workbooks.Open(My.Application.Info.DirectoryPath & "\download" & fileName$) ' open the existing or newly created file.
            .Visible = True
        End With
        Exit Sub

' This handler is reached from the query in the first part and from the final Open. An error
' raised during the save is handled above instead.
err:
        If Err.Number Then
            MsgBox("Error in opening " & Err.Source & Err.Description)
        End If
    End Sub

    ''' <summary>
    ''' This handler opens Form18 without calling analyse, unlike qpr_Click.
    ''' </summary>
    Private Sub pfm_Click()
        Form18.Show()
    End Sub

    Public Sub pna_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pna.Click
        Dim rs1 As New ADOR.Recordset
        rs1.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ' A DELETE returns no rows, so rs1 stays closed and can be opened again on the next line,
        ' this time as an updatable view of the now-empty photo table.
        rs1.Open("Delete  from photo", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        rs1.Open("select * from photo", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        Dim rs2 As New ADOR.Recordset
        rs2.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rs2.Open("Select distinct eno from batchassociation", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        ' Each distinct eno whose bitmap is missing from the photos folder is added to photo. For
        ' example, eno 1023 is added when photos\1023.bmp does not exist. Dir returns an empty
        ' string when no file matches.
        Do While Not rs2.EOF()
            Dim file_name$ = My.Application.Info.DirectoryPath & "\photos\" & rs2.Fields(0).Value & ".bmp"
            If Dir(file_name$) = "" Then
                rs1.AddNew()
                rs1.Fields(0).Value = rs2.Fields(0).Value
                rs1.Update()
            End If
            rs2.MoveNext()
        Loop
        Form45.Show()
    End Sub

    Public Sub qpr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles qpr.Click
        ' The form is shown before analyse runs, so the analysis runs against a loaded form.
        Form18.Show()
        Form18.analyse()
    End Sub

    Public Sub ra_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ra.Click
        Dim rs As New ADOR.Recordset
        rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient

        Dim rs1 As New ADOR.Recordset
        rs1.CursorLocation = ADOR.CursorLocationEnum.adUseServer
        ' This uses a server-side cursor on the response table in eval1.mdb. Deleting the current
        ' row and then calling MoveNext lets the loop remove rows while walking the table.
        rs1.Open("select * from response ", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\eval1.mdb;Jet OLEDB:Database Password=<db-password>", ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        Do Until rs1.EOF()
            If rs.State = 1 Then rs.Close()
            ' Field 4 of the response row is matched against attendance.omrsheetno. A response
            ' whose sheet already has a non-null attendance entry is deleted. RecordCount is
            ' reliable here because rs uses a client-side cursor.
            rs.Open("Select * from attendance where omrsheetno='" & Replace(rs1.Fields(4).Value & "", "'", "''") & "' and attendance is not null", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rs.RecordCount() > 0 Then
                rs1.Delete(ADOR.AffectEnum.adAffectCurrent)
            End If
            rs1.MoveNext()
        Loop
        If rs1.State = 1 Then rs1.Close()
        ' CursorLocation can only be changed while the recordset is closed, which the line above
        ' ensures.
        rs1.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ' Only fully blank rows are removed: studentid, name, class and ans1 to ans10 must all be
        ' null or empty. A qpcode of just "." also counts as empty.
        Dim st As Object = "Delete FROM response WHERE  (studentid is null Or studentid ='')and (qpcode is null or  qpcode ='' or  trim(qpcode)='.') and (  name is null or  name ='' ) and ( class is null or class ='' ) and ( ans1 is null or ans1 ='' ) and ( ans2 is null or ans2 ='' ) and ( ans3 is null  or ans3 ='' ) and ( ans4 is null or ans4 ='' ) and ( ans5 is null or ans5 ='' ) and ( ans6 is null or ans6 ='' ) and ( ans7 is null or ans7 ='' ) and ( ans8 is null or ans8 ='' ) and ( ans9 is null or ans9 ='' ) and ( ans10 IS NULL or ans10 ='')"
        rs1.Open(st, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\eval1.mdb;Jet OLEDB:Database Password=<db-password>", ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        MsgBox("Completed")
    End Sub

    Public Sub rpip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rpip.Click
        Form54.Show()
        ' rpip_Click and rpiq_Click differ only in this value: 0 here and 1 in rpiq_Click.
        Form54.rpistatus = 0
    End Sub

    Public Sub rpiq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rpiq.Click
        Form54.Show()
        Form54.rpistatus = 1
    End Sub

    Public Sub rsb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Public Sub rt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rt.Click
        Form7.Show()
    End Sub

    Public Sub scd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles scd.Click
        Form24.Show()
    End Sub

    Public Sub sd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sd.Click

    End Sub

    Private Sub srs_Click()
        Form20.Show()
    End Sub

    Public Sub sda_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sda.Click
        Form43.Show()
    End Sub

    Public Sub sft_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sft.Click

    End Sub

    Public Sub srpp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles srpp.Click
        Dim rs As New ADOR.Recordset
        ' The batch list for Form26 is filled the same way as in trpp_Click. Only ssum differs: 1
        ' here and 2 there. Null batch codes are skipped.
        rs.Open("Select distinct batchcode from batchassociation", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF() Then
            MsgBox("Sorry, No Batch Details available.")
        Else
            Form26.Show()
            Form26.Frame1.Visible = True
            Form26.Combo1.Items.Clear()
            Do While Not rs.EOF()
                If Not IsDBNull(rs.Fields(0).Value) Then
                    Form26.Combo1.Items.Add(rs.Fields(0).Value)
                End If
                rs.MoveNext()
            Loop
            ' The flag is set after the combo is filled, and it is the only thing that
            ' distinguishes this entry point from trpp_Click.
            Form26.ssum = 1
        End If
    End Sub

    Public Sub st_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles st.Click
        Schedule1.Show()
    End Sub

    Public Sub tau_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tau.Click
        ' The option button selects the report mode on Form21. Hiding the text and combo inputs
        ' leaves no batch or value to enter for this mode.
        Form21.Option5.Checked = True
        Form21.Label2.Visible = False
        Form21.Text1.Visible = False
        Form21.Label5.Visible = False
        Form21.Combo1.Visible = False
        Form21.Show()
    End Sub

    Public Sub tbl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbl.Click
        Dim rs As New ADOR.Recordset
        ' Only batches marked valid are offered. Form21 is shown in batch mode only when at least
        ' one such batch exists.
        rs.Open("Select distinct batchcode from batchassociation where valid=true", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF() Then
            MsgBox("Sorry, No Batch Details available.")
        Else
            Form21.Option4.Checked = True
            Form21.Label2.Visible = False
            Form21.Text1.Visible = False
            Form21.Label5.Text = "Please Select a Batch"
            Form21.Combo1.Items.Clear()
            Do While Not rs.EOF()
                If Not IsDBNull(rs.Fields(0).Value) Then
                    Form21.Combo1.Items.Add(rs.Fields(0).Value)
                End If
                rs.MoveNext()
            Loop
            Form21.Show()
        End If
    End Sub

    Public Sub te_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles te.Click
        Dim rs As New ADOR.Recordset
        ' This is the same valid-batch list as tbl_Click, written with 1 instead of true, and it
        ' fills Form39's combo before the form is shown.
        rs.Open("Select distinct batchcode from batchassociation where valid=1", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF() = True Then
            MsgBox("Sorry, No Batch Details available.")
        Else
            Form39.Combo1.Items.Clear()
            Do While Not rs.EOF()
                If IsDBNull(rs.Fields(0).Value) = False Then
                    Form39.Combo1.Items.Add(rs.Fields(0).Value)
                End If
                rs.MoveNext()
            Loop
            Form39.Show()
        End If
    End Sub

    Public Sub tm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm.Click
        Dim rs As New ADOR.Recordset
        rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rs.Open("Select distinct templatecode from template", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF() Then
            MsgBox("No Template exists.")
        Else
            ' The template list is cleared and refilled only when templates exist. Form2 opens
            ' either way, so with no templates it keeps whatever its list already held.
            Form2.Text1.Items.Clear()
            Do While Not rs.EOF()
                Form2.Text1.Items.Add(rs.Fields(0).Value)
                rs.MoveNext()
            Loop
        End If
        Form2.Show()
    End Sub

    Public Sub tmpl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmpl.Click
        Form25.Show()
    End Sub

    Public Sub tqc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tqc.Click
        Form21.Option3.Checked = True
        Form21.Label2.Visible = False
        Form21.Text1.Visible = False
        Form21.Show()
    End Sub

    Public Sub trpp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles trpp.Click
        Dim rs As New ADOR.Recordset
        rs.Open("Select distinct batchcode from batchassociation", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF() Then
            MsgBox("Sorry, No Batch Details available.")
        Else
            Form26.Show()
            Form26.Frame1.Visible = True
            Form26.Combo1.Items.Clear()
            Do While Not rs.EOF()
                If Not IsDBNull(rs.Fields(0).Value) Then
                    Form26.Combo1.Items.Add(rs.Fields(0).Value)
                End If
                rs.MoveNext()
            Loop
            Form26.ssum = 2
        End If
    End Sub

    Public Sub TRSSS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRSSS.Click
        ' Form26 opens on Frame2 with ssum 1, and no batch list is loaded first.
        Form26.Show()
        Form26.Frame2.Visible = True
        Form26.ssum = 1
    End Sub

    Public Sub trst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles trst.Click
        Dim rs As New ADOR.Recordset
        rs.Open("Select distinct batchcode from batchassociation", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF() Then
            MsgBox("Sorry, No Batch Details available.")
        Else
            ' Form35 is shown first and its combo is then refilled with every distinct non-null
            ' batch code. Unlike tbl_Click and te_Click, there is no validity filter.
            Form35.Show()
            Form35.Combo1.Items.Clear()
            Do While Not rs.EOF()
                If Not IsDBNull(rs.Fields(0).Value) Then
                    Form35.Combo1.Items.Add(rs.Fields(0).Value)
                End If
                rs.MoveNext()
            Loop
        End If
    End Sub

    Public Sub tsn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsn.Click
        Form36.Show()
    End Sub

    Public Sub tss_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tss.Click
        ' Option1 means student-wise input. The label is relabelled so that Form21's text box asks
        ' for a StudentID, and Option2 below does the same for a test date.
        Form21.Option1.Checked = True
        Form21.Label2.Text = "Enter StudentID"
        Form21.Show()
    End Sub

    Public Sub ttd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ttd.Click
        Form21.Option2.Checked = True
        Form21.Label2.Text = "Enter Test Date"
        Form21.Show()
    End Sub

    Public Sub ua_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub ub_Click()
        Form55.Show()
    End Sub

    Public Sub uf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles uf.Click
        Dim resp As Object, i As Object, j As Object, x As Object
        ' Any answer other than OK leaves everything untouched.
        resp = MsgBox("This option may take a long time to finish. Are you sure to continue?", MsgBoxStyle.OkCancel, "WARNING")
        If resp = MsgBoxResult.Ok Then

            Dim rsv As New ADOR.Recordset
            rsv.CursorLocation = ADOR.CursorLocationEnum.adUseClient
            ' One pass per distinct student. The client-side cursor makes RecordCount a true
            ' count, and that count becomes the progress bar maximum.
            rsv.Open("Select distinct   studentid from WEBPQ order by studentid", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rsv.EOF Then
                MsgBox("No data available to copy.")
                Exit Sub
            End If
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = rsv.RecordCount
            Dim rsx As New ADOR.Recordset
            rsx.CursorLocation = ADOR.CursorLocationEnum.adUseClient
            rsx.Open("Select * from WEBPQ where studentid='111111111'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            Dim rss As New ADOR.Recordset
            rss.CursorLocation = ADOR.CursorLocationEnum.adUseClient
            While Not rsv.EOF
                If rss.State = 1 Then rss.Close()
                ' Each student's rows in performancetab61, on the My.Settings.WebSolrenor
                ' connection, are deleted and then reopened as an empty updatable set. The
                ' student's data is therefore replaced rather than appended, and rerunning the
                ' copy does not duplicate rows.
                rss.Open("Delete from performancetab61 where studentid='" & Replace(rsv.Fields(0).Value & "", "'", "''") & "'", My.Settings.WebSolrenor, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
                rss.Open("select * from performancetab61 where studentid='" & Replace(rsv.Fields(0).Value & "", "'", "''") & "'", My.Settings.WebSolrenor, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
                If rsx.State = 1 Then rsx.Close()
                rsx.Open("Select * from WEBPQ where studentid='" & Replace(rsv.Fields(0).Value & "", "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                ' Each WEBPQ row for the student becomes one new performancetab61 row. Fields are
                ' copied by position, so both tables need the same column order, and the target
                ' needs at least as many columns as WEBPQ.
                For i = 0 To rsx.RecordCount - 1
                    rss.AddNew()
                    For j = 0 To rsx.Fields.Count - 1
                        rss.Fields(j).Value = rsx.Fields(j).Value
                    Next
                    rss.Update()
                    rsx.MoveNext()
                Next
                For x = 0 To 400000

                Next
                ' The bar stops one short of Maximum: with 5 students, Maximum is 5, and the value
                ' climbs to 4 and stays there until the bar is hidden.
                If ProgressBar1.Value + 1 < ProgressBar1.Maximum Then
                    ProgressBar1.Value = ProgressBar1.Value + 1
                End If
                rsv.MoveNext()
            End While
            ' Each recordset is closed only if it is open (State 1), which avoids an error on one
            ' that is already closed.
            If rss.State = 1 Then rss.Close()
            If rsx.State = 1 Then rsx.Close()
            If rsv.State = 1 Then rsv.Close()
            ProgressBar1.Visible = False
            MsgBox("Completed.")
        End If
    End Sub
End Class
