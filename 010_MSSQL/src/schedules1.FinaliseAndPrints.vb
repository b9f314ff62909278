' Saves the board grid, runs the sp_plan1 stored procedure, and opens a series of Crystal Reports
' documents in the reports1 viewer. All of them are keyed on the same date and centre code read
' from cmbtdate and cmbtest, and every handler does nothing unless both boxes have text. The date
' is always sent as yyyy-MM-dd and the code as the first three characters of cmbtest, so the
' procedure and every report receive identical parameter values. Each report handler calls
' ReleaseReport before building a new document, so the viewer holds one report at a time.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finalising saves first and calls sp_plan1 only when the save result holds no "Error" text,
    ''' so the procedure works on what the grid currently shows.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            ' Purely numeric values in column 2 get a prefix before saving, so 12 becomes "Room
            ' 12". A value of "Room 12" is not numeric and stays unchanged, and empty cells are
            ' skipped by the IsNothing check.
            For i As Integer = 0 To board.RowCount - 1
            If Not IsNothing(board.Item(2, i).Value) Then
                If IsNumeric(board.Item(2, i).Value) Then board.Item(2, i).Value = "Room " & board.Item(2, i).Value.ToString
            End If
            Next
            Dim a As Object
            a = savenow()
            ' InStr returns a 1-based position, or 0 when the text is absent, so any occurrence of
            ' "Error" in savenow's result stops the handler before the database is touched.
            If InStr(a, "Error") > 0 Then MsgBox("Error  in saving.") : Exit Sub

            Dim dts As New DataTable
            ' CommandTimeout is in seconds, so the procedure may run a long time before the fill
            ' gives up.
            Dim myCommand = New SqlCommand("sp_plan1")
            myCommand.CommandType = CommandType.StoredProcedure
            myCommand.CommandTimeout = 5000
            myCommand.Parameters.Clear()

            Dim p1 As New SqlParameter("@testdate", SqlDbType.NVarChar, 10)
            p1.Direction = ParameterDirection.Input
            ' Convert.ToDateTime throws if cmbtdate holds text it cannot parse. The reformatted
            ' yyyy-MM-dd string is exactly ten characters and fits the 10-character parameter.
            p1.Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
            myCommand.Parameters.Add(p1)

            Dim p2 As New SqlParameter("@testcentre", SqlDbType.NVarChar, 10)
            p2.Direction = ParameterDirection.Input
            ' Substring(0, 3) needs at least three characters in cmbtest. For "ABC Centre" the
            ' value sent is "ABC".
            p2.Value = cmbtest.Text.ToString.Substring(0, 3)
            myCommand.Parameters.Add(p2)
            Dim report As New SqlDataAdapter(myCommand)

            myCommand.Connection = OpenConnection()
            Try
                ' The form is disabled while Fill runs and re-enabled in both the success and the
                ' error branch, so a failure does not leave it unusable.
                Me.Enabled = False
                ' The filled table is not read afterwards on success; the fill serves to execute
                ' the procedure.
                report.Fill(dts)
                MsgBox("Finalised.")
                Me.Enabled = True
            Catch ex As Exception
                ' On failure the empty table gets a single text column and one row holding "Error
                ' " plus the exception text, and that row is what the message box shows.
                dts.Columns.Add("desc", Type.GetType("System.String"))
                dts.Rows.Add("Error " & ex.ToString)
                MsgBox(dts.Rows(0).Item(0).ToString)
                Me.Enabled = True
            End Try
            ' Closing comes after the Try block, so the connection is released whether the fill
            ' succeeded or failed.
            newreg.CloseConnection(myCommand.Connection)
        End If

    End Sub

    ''' <summary>
    ''' Shows the seatlabels report. The other report buttons repeat the same sequence, each with a
    ''' different report class.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            reports1.Show()
            reports1.CrystalReportViewer1.Visible = True
            reports1.CrystalReportViewer1.Dock = DockStyle.Fill

            ' The viewer's previous document is closed and disposed before a new one is created,
            ' so repeated clicks do not pile up open reports.
            ReleaseReport()
            Dim dial As New seatlabels
            dial.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ' Ip, Db, Usr and Pas are passed as server, database, user and password to the
            ' report's first data source, so the report reads from the server those values name.
            dial.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)

            ' Custom values are allowed and the current values are cleared before one is added, so
            ' each parameter holds only the value from this click.
            dial.ParameterFields.Item("@testdate").AllowCustomValues = True
            dial.ParameterFields.Item("@testdate").CurrentValues.Clear()
            dial.ParameterFields.Item("@testdate").CurrentValues.AddValue(Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd"))

            dial.ParameterFields.Item("@testcentre").AllowCustomValues = True
            dial.ParameterFields.Item("@testcentre").CurrentValues.Clear()
            dial.ParameterFields.Item("@testcentre").CurrentValues.AddValue(cmbtest.Text.ToString.Substring(0, 3))

            ' The source is assigned after both parameters are set, so the viewer renders with
            ' them already filled.
            reports1.CrystalReportViewer1.ReportSource = dial
            reports1.CrystalReportViewer1.Show()
        End If
        ' The cursor is reset outside the If, so it is restored even when the guard fails.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as Button9_Click, using the attendancen2 report.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            reports1.Show()
            reports1.CrystalReportViewer1.Visible = True
            reports1.CrystalReportViewer1.Dock = DockStyle.Fill

            ReleaseReport()
            Dim dial As New attendancen2
            dial.Refresh()
            Me.Cursor = Cursors.WaitCursor
            dial.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)

            dial.ParameterFields.Item("@testdate").AllowCustomValues = True
            dial.ParameterFields.Item("@testdate").CurrentValues.Clear()
            dial.ParameterFields.Item("@testdate").CurrentValues.AddValue(Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd"))

            dial.ParameterFields.Item("@testcentre").AllowCustomValues = True
            dial.ParameterFields.Item("@testcentre").CurrentValues.Clear()
            dial.ParameterFields.Item("@testcentre").CurrentValues.AddValue(cmbtest.Text.ToString.Substring(0, 3))
            reports1.CrystalReportViewer1.ReportSource = dial
            reports1.CrystalReportViewer1.Show()

        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as Button9_Click, using the cntlsheetn report.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            reports1.Show()
            reports1.CrystalReportViewer1.Visible = True
            reports1.CrystalReportViewer1.Dock = DockStyle.Fill

            ReleaseReport()
            Dim dial As New cntlsheetn
            dial.Refresh()
            Me.Cursor = Cursors.WaitCursor
            dial.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)

            dial.ParameterFields.Item("@testdate").AllowCustomValues = True
            dial.ParameterFields.Item("@testdate").CurrentValues.Clear()
            dial.ParameterFields.Item("@testdate").CurrentValues.AddValue(Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd"))

            dial.ParameterFields.Item("@testcentre").AllowCustomValues = True
            dial.ParameterFields.Item("@testcentre").CurrentValues.Clear()
            dial.ParameterFields.Item("@testcentre").CurrentValues.AddValue(cmbtest.Text.ToString.Substring(0, 3))
            reports1.CrystalReportViewer1.ReportSource = dial
            reports1.CrystalReportViewer1.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as Button9_Click, using the attendancen1 report.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            reports1.Show()
            reports1.CrystalReportViewer1.Visible = True
            reports1.CrystalReportViewer1.Dock = DockStyle.Fill

            ReleaseReport()
            Dim dial As New attendancen1
            dial.Refresh()
            Me.Cursor = Cursors.WaitCursor
            dial.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)

            dial.ParameterFields.Item("@testdate").AllowCustomValues = True
            dial.ParameterFields.Item("@testdate").CurrentValues.Clear()
            dial.ParameterFields.Item("@testdate").CurrentValues.AddValue(Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd"))

            dial.ParameterFields.Item("@testcentre").AllowCustomValues = True
            dial.ParameterFields.Item("@testcentre").CurrentValues.Clear()
            dial.ParameterFields.Item("@testcentre").CurrentValues.AddValue(cmbtest.Text.ToString.Substring(0, 3))
            reports1.CrystalReportViewer1.ReportSource = dial
            reports1.CrystalReportViewer1.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as Button9_Click, using the Maindoorn report.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            reports1.Show()
            reports1.CrystalReportViewer1.Visible = True
            reports1.CrystalReportViewer1.Dock = DockStyle.Fill

            ReleaseReport()
            Dim dial As New Maindoorn
            dial.Refresh()
            Me.Cursor = Cursors.WaitCursor
            dial.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)

            dial.ParameterFields.Item("@testdate").AllowCustomValues = True
            dial.ParameterFields.Item("@testdate").CurrentValues.Clear()
            dial.ParameterFields.Item("@testdate").CurrentValues.AddValue(Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd"))

            dial.ParameterFields.Item("@testcentre").AllowCustomValues = True
            dial.ParameterFields.Item("@testcentre").CurrentValues.Clear()
            dial.ParameterFields.Item("@testcentre").CurrentValues.AddValue(cmbtest.Text.ToString.Substring(0, 3))
            reports1.CrystalReportViewer1.ReportSource = dial
            reports1.CrystalReportViewer1.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as Button9_Click, using the Maindoorn1 report.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            reports1.Show()
            reports1.CrystalReportViewer1.Visible = True
            reports1.CrystalReportViewer1.Dock = DockStyle.Fill

            ReleaseReport()
            Dim dial As New Maindoorn1
            dial.Refresh()
            Me.Cursor = Cursors.WaitCursor
            dial.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)

            dial.ParameterFields.Item("@testdate").AllowCustomValues = True
            dial.ParameterFields.Item("@testdate").CurrentValues.Clear()
            dial.ParameterFields.Item("@testdate").CurrentValues.AddValue(Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd"))

            dial.ParameterFields.Item("@testcentre").AllowCustomValues = True
            dial.ParameterFields.Item("@testcentre").CurrentValues.Clear()
            dial.ParameterFields.Item("@testcentre").CurrentValues.AddValue(cmbtest.Text.ToString.Substring(0, 3))
            reports1.CrystalReportViewer1.ReportSource = dial
            reports1.CrystalReportViewer1.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Looks up a value for the user shown in Form1.regby and shows it on the warn form, alongside
    ''' the date, the centre code and the user text.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click



        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            Dim num As Object
            ' The query matches username and sname joined by a hyphen against regby's text. Single
            ' quotes are doubled, so a value such as a'b is sent as a''b inside the SQL literal.
            num = AssignTableServer("select candidatemobile from sovereign.dbo.passpass where username + '-' + sname='" & Replace(Form1.regby.Text, "'", "''") & "'", "tm")

            warn.Show()
            With warn
                .Label3.Text = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
                .Label4.Text = cmbtest.Text.ToString.Substring(0, 3)
                ' Whatever AssignTableServer returns is shown as is in Label5.
                .Label5.Text = num
                .Label6.Text = Form1.regby.Text
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button9_Click, using the verifyn report.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            reports1.Show()
            reports1.CrystalReportViewer1.Visible = True
            reports1.CrystalReportViewer1.Dock = DockStyle.Fill
            ReleaseReport()
            Dim dial As New verifyn
            dial.Refresh()
            Me.Cursor = Cursors.WaitCursor
            dial.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            dial.ParameterFields.Item("@testdate").AllowCustomValues = True
            dial.ParameterFields.Item("@testdate").CurrentValues.Clear()
            dial.ParameterFields.Item("@testdate").CurrentValues.AddValue(Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd"))
            dial.ParameterFields.Item("@testcentre").AllowCustomValues = True
            dial.ParameterFields.Item("@testcentre").CurrentValues.Clear()
            dial.ParameterFields.Item("@testcentre").CurrentValues.AddValue(cmbtest.Text.ToString.Substring(0, 3))
            reports1.CrystalReportViewer1.ReportSource = dial
            reports1.CrystalReportViewer1.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Frees the document currently held by the reports1 viewer, if there is one.
    ''' </summary>
    Private Sub ReleaseReport()
        ' TryCast gives Nothing when the viewer has no source, or a source that is not a
        ' ReportDocument, and in that case nothing is released.
        Dim old As ReportDocument = TryCast(reports1.CrystalReportViewer1.ReportSource, ReportDocument)
        If old IsNot Nothing Then
            ' The viewer is detached first, so it no longer refers to the document while that
            ' document is closed and disposed.
            reports1.CrystalReportViewer1.ReportSource = Nothing
            old.Close()
            old.Dispose()
        End If
    End Sub

End Class
