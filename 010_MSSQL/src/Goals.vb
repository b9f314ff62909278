' Builds a goal-setting report for either one enrollment number or one batch of a study centre. On
' load, xcentrecheck looks up the user's rights row and fills the centre list from the centres
' that row allows; without a row the form closes. Leaving the centre list with one centre checked
' fills and enables the batch list. Button1 runs two stored procedures per enrollment, either the
' typed one or each one in the checked batch, then shows the report filtered to that enrollment or
' batch.
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class Goals
    ''' <summary>
    ''' One report object is kept for the life of the form, so each run calls Refresh and resets its
    ''' connection and selection formula before it is shown again.
    ''' </summary>
    Dim report As FGS = New FGS
    ''' <summary>
    ''' rights is set True on load and cleared by xcentrecheck when no security row matches; the
    ''' load handler then closes the form.
    ''' </summary>
    Dim rights, tn, vp
    Private Sub Label85_Click(sender As Object, e As EventArgs) Handles Label85.Click
    End Sub
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
    Private Sub xcentrecheck()
        Dim stu, n, str, xx
        ' Substring(0, 5) needs at least five characters in Form1.regby, otherwise it throws
        ' before any query runs.
        mastersql1("Select * from security where userid='" + Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") + "' and rights='BAX'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            ' Column 2 of the rights row picks the centres: "*" lists every centre, otherwise it
            ' is a comma-separated list of codes or wildcard patterns.
            If dsMaster1.Tables(0).Rows(0)(2) = "*" Then
                mastersql("Select Studycentrecode + ' ' + shortname from studycentres order by studycentrecode", "studys")
                For stu = 0 To dsMaster.Tables(0).Rows.Count - 1
                    lstudy.Items.Add(dsMaster.Tables(0).Rows(stu)(0))
                Next
            ElseIf dsMaster1.Tables(0).Rows(0)(2) <> "" Then
                Dim p, x, a, b
                x = ""
                p = ""
                a = ""
                b = ""
                n = 0
                str = ""
                xx = ""
                ' Trace for "A*,B1,": trimming gives "A*,B1", the appended comma gives "A*,B1,",
                ' and "*" becomes "%". Each pass then takes the text before the first comma ("A%",
                ' then "B1") as a LIKE pattern.
                x = dsMaster1.Tables(0).Rows(0)(2).ToString
                p = x.ToString.TrimEnd(",")
                p &= ","
                If InStr(p, "*") > 0 Or InStr(p, ",") > 0 Then
                    p = Replace(p, "*", "%")
                    Do While InStr(p, ",") > 0
                        a = Mid(p, 1, InStr(p, ",") - 1)
                        mastersql("Select Studycentrecode + ' ' + shortname from studycentres  where studycentrecode like '" & Replace(a, "'", "''") & "' order by studycentrecode", "studys")
                        For stu = 0 To dsMaster.Tables(0).Rows.Count - 1
                            lstudy.Items.Add(dsMaster.Tables(0).Rows(stu)(0))
                        Next
                        ' This removes only the first token and its comma, starting at position 1,
                        ' so "A%,B1," becomes "B1," and the loop ends once no comma is left.
                        p = Replace(p, Mid(p, 1, InStr(p, ",")), "", 1, 1)
                    Loop
                End If
            End If
        Else
            rights = False
        End If

    End Sub
    Private Sub Goals_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        vp = False
        ' rights must be reset to True before the check, because xcentrecheck only ever sets it to
        ' False.
        rights = True
        xcentrecheck()
        CLBATCH.Items.Clear()
        If rights = False Then
            MsgBox("Sorry you are not Authorised to Access this export.")
            Me.Close()
        Else
            ' Batches stay disabled until lstudy_LostFocus loads them for one chosen centre.
            CLBATCH.Enabled = False
        End If
    End Sub
    Private Sub Goals_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A semi-transparent, maximized window with no control box acts as a "please wait"
        ' overlay. Refresh and DoEvents paint it before the blocking database calls.
        Dim newForm As New Form
        With newForm
            .Size = New Size(500, 500)
            .Location = New Point(600, 100)
            .Name = "SOLRENOR GOAL SETTING"
            .Text = "Generating Report"
            .StartPosition = FormStartPosition.CenterScreen
            .WindowState = FormWindowState.Maximized
            .Opacity = 0.5
            .ControlBox = False
        End With
        Dim tempLbl As Label
        tempLbl = New Label
        With tempLbl
            .AutoSize = False
            .Location = New Point(500, 400)
            .Size = New Size(500, 100)
            Dim Str As String = "Microsoft Sans Serif"
            Dim Size As Integer = 10
            Dim tempFont As Font
            tempFont = New Font(Str, Size, FontStyle.Bold)
            .Font = tempFont
            .Text = "Please wait....."
        End With
        newForm.Controls.Add(tempLbl)
        newForm.Show()
        tempLbl.Refresh()
        newForm.Refresh()
        Application.DoEvents()
        Dim cn As SqlConnection
        Dim cmd As SqlCommand
        Dim param, param1, val, param2
        ' A typed enrollment number takes priority; the checked batch is used only when the
        ' enrollment box is empty.
        If peno.Text <> "" Then
            cn = New SqlConnection("Server=" & server_ip & asn & database_name & asn & mssql_usr_name & dsn & mssql_Pwd & dsn & "")
            cmd = New SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "atb_benchfill11"
            param = New SqlParameter("@eno", SqlDbType.VarChar)
            cmd.Parameters.Add(param)
            param.Value = peno.Text
            cmd.Connection = cn
            Try
                cn.Open()
                ' The connection is closed and reopened between the two procedures. Parameters are
                ' cleared so the second procedure gets a fresh @eno rather than a second one.
                val = cmd.ExecuteScalar()
                cn.Close()
                cmd.Parameters.Clear()
                cmd.CommandText = "atb_benchfill1c"
                param1 = New SqlParameter("@eno", SqlDbType.VarChar)
                cmd.Parameters.Add(param1)
                param1.Value = peno.Text
                cmd.Connection = cn
                cn.Open()
                val = cmd.ExecuteScalar()
            Catch
                newForm.Close()
                Throw
            Finally
                cn.Dispose()
            End Try
            report.Refresh()
            ' Ip, Db, Usr and Pas point the report's first data source at the database before the
            ' filter is applied.
            report.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            ' Quotes in the enrollment number are doubled so the value stays a single string
            ' literal in the report formula.
            report.RecordSelectionFormula = "{goal_bench_view.enrollmentno}= '" & Replace(Trim(peno.Text), "'", "''") & "' "
            CrystalReportViewer1.ReportSource = report
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
            tempLbl.Text = "Completed. "
            tempLbl.Refresh()
            newForm.Refresh()
            Application.DoEvents()
            newForm.Close()
        ElseIf CLBATCH.CheckedItems.Count = 1 Then
            Dim i
            mastersql("Select eno from batchassociation where batchcode='" & Replace(CLBATCH.CheckedItems.Item(0).ToString, "'", "''") & "'", "tt")
            If dsMaster.Tables(0).Rows.Count > 0 Then
                ' The two procedures run once per enrollment in the batch, each on a new
                ' connection. An error stops the loop and no report is shown.
                For i = 0 To dsMaster.Tables(0).Rows.Count - 1

                    cn = New SqlConnection("Server=" & server_ip & asn & database_name & asn & mssql_usr_name & dsn & mssql_Pwd & dsn & "")
                    cmd = New SqlCommand
                    cmd.CommandType = CommandType.StoredProcedure
                    ' The batch path calls atb_benchfill1, while the single-enrollment path calls
                    ' atb_benchfill11; both are followed by atb_benchfill1c.
                    cmd.CommandText = "atb_benchfill1"
                    param = New SqlParameter("@eno", SqlDbType.VarChar)
                    cmd.Parameters.Add(param)
                    param.Value = dsMaster.Tables(0).Rows(i)(0)
                    cmd.Connection = cn
                    Try
                        cn.Open()
                        val = cmd.ExecuteScalar()
                        cn.Close()
                        cmd.Parameters.Clear()
                        cmd.CommandText = "atb_benchfill1c"
                        param2 = New SqlParameter("@eno", SqlDbType.VarChar)
                        cmd.Parameters.Add(param2)
                        param2.Value = dsMaster.Tables(0).Rows(i)(0)
                        cmd.Connection = cn
                        cn.Open()
                        val = cmd.ExecuteScalar()
                    Catch
                        newForm.Close()
                        Throw
                    Finally
                        cn.Close()
                    End Try
                Next
                report.Refresh()
                report.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
                ' Here the report is filtered by batch code rather than enrollment, so it covers
                ' every enrollment filled in the loop above.
                report.RecordSelectionFormula = "{batchassociation.batchcode}= '" & Replace(CLBATCH.CheckedItems.Item(0).ToString, "'", "''") & "' "
                CrystalReportViewer1.ReportSource = report
                CrystalReportViewer1.Refresh()
                CrystalReportViewer1.Show()
                tempLbl.Text = "Completed. "
                tempLbl.Refresh()
                newForm.Refresh()
                Application.DoEvents()
                newForm.Close()
            Else
                MsgBox("Sorry! No data found.")
                newForm.Close()
                Exit Sub
            End If
        Else
            MsgBox("Give batchcode/Enrollment number.")
            newForm.Close()
            Exit Sub
        End If
        ' Reached only after one of the two report branches; the prompt and no-data branches exit
        ' earlier.
        tempLbl.Text = "Completed. "
        tempLbl.Refresh()
        newForm.Refresh()
        Application.DoEvents()
        newForm.Close()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub lstudy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstudy.LostFocus
        Dim sc, b, c
        Dim a As String
        ' Batches are loaded only when exactly one centre is checked, since the filter below takes
        ' a single centre code.
        If lstudy.CheckedItems.Count = 1 Then
            b = ""
            For Each a In lstudy.CheckedItems
                ' The first two characters of the list text are used as the centre code, because
                ' each item starts with studycentrecode (see the query in xcentrecheck). Shorter
                ' text would make Substring throw.
                b = Trim(a.ToString.Substring(0, 2))
            Next
            c = " cstudy like '" & Replace(Trim(b), "'", "''") & "'"
            ' Only batches with no end date are listed.
            tempsql50("Select distinct batchcode from batchassociation where enddate is null and " & c & " order by batchcode", "aobatch")
            ' If the centre has no open batch, the batch list is cleared and disabled so Button1
            ' cannot use a batch left from an earlier centre.
            If dsMaster50.Tables(0).Rows.Count > 0 Then
                CLBATCH.Enabled = True
                CLBATCH.Items.Clear()
                For sc = 0 To dsMaster50.Tables(0).Rows.Count - 1
                    CLBATCH.Items.Add(dsMaster50.Tables(0).Rows(sc)(0))
                Next
            Else
                CLBATCH.Items.Clear()
                CLBATCH.Enabled = False
                MsgBox("Sorry, No batch details available")
            End If
        Else
            MsgBox("Please select one centre.")
        End If
    End Sub

    Private Sub lstudy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstudy.SelectedIndexChanged

    End Sub
End Class
