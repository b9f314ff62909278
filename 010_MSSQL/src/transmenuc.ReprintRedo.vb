' Lists fee plans, shows a transfer report and opens a transfer form for the enrollment number
' typed in teno. Each query goes through tempsql, and the handlers then read its rows from
' dsMaster2, which they all share. Button7 takes the transfer serial from the first cell of
' whatever dsMaster2 last held, so that cell must come from an earlier transfer query.
#Region ""
Imports System.Data.SqlClient
Partial Public Class transmenuc
    Inherits System.Windows.Forms.Form

    Public reporttrans As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    Private Sub Cmbplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbplan.Click
        Cmbplan.Items.Clear()
        Dim i
        ' The last four characters of the programme text serve as its code, so shorter text
        ' lists no plans. LIKE with % on both sides matches the centre or code anywhere in the column.
        If Len(Me.cmbprog.Text) < 4 Then Exit Sub
        ' Apostrophes are doubled so that typed text stays inside the SQL quotes. For example, a
        ' centre of O'K becomes O''K.
        tempsql("select distinct feeplancode from feedetails where centres like '%" & Replace(cccode, "'", "''") & "%' and programcode like '%" & Replace(Me.cmbprog.Text.ToString.Substring(Me.cmbprog.Text.ToString.Length - 4), "'", "''") & "%' and donotshow is null", "studys")
        For i = 0 To dsMaster2.Tables(0).Rows.Count - 1
            Cmbplan.Items.Add(dsMaster2.Tables(0).Rows(i)(0))
        Next i
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' Report 10: reports loads no list of its own; the transfer report is set below.
        REPORTNO = 10
        reports.Show()
        reports.grptparameters.Visible = False
        reports.GroupBox1.Visible = False
        reports.GroupBox2.Visible = False
        ' The report is refreshed before its connection and filter are set for this enrollment.
        reporttrans.refresh()

        reporttrans.DataSourceConnections(0).SetConnection(My.Settings.SqlServerHost, "sovereign", My.Settings.SqlServerUser, My.Settings.SqlServerPassword)
        ' The filter matches the enrollment text exactly and the transfer serial numerically, so
        ' the serial is placed in the formula without quotes.
        reporttrans.RecordSelectionFormula = "{EEXPORTQ1.enrollmentno}= '" & Replace(teno.Text, "'", "''") & "'" & " and  {ptransfers.sno}=" & dsMaster2.Tables(0).Rows(0)(0)
        reports.CrystalReportViewer1.ReportSource = reporttrans
        reports.CrystalReportViewer1.Refresh()
        reports.CrystalReportViewer1.Show()

        ' The button is hidden after a single use.
        Button7.Visible = False


    End Sub


    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' TRANSFERM is set to 2 even when no enrollment matches.
        TRANSFERM = 2
        tempsql("Select * from enrollments where enrollmentno='" & Replace(Trim(teno.Text), "'", "''") & "'", "sr")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            ' ptransfer3 opens only when column 3 of the enrollment row holds a value.
            If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(3)) Then
                ptransfer3.Label1.Text = Trim(teno.Text)
                ptransfer3.Label2.Text = dsMaster2.Tables(0).Rows(0)(3)
                ptransfer3.Show()
            End If
        End If
    End Sub

    Private Sub cmbprog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbprog.SelectedIndexChanged
    End Sub
End Class
#End Region
