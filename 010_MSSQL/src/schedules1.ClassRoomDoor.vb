' Shows a RoomDoor report for the chosen test date and centre in the reports1 viewer, after
' pointing it at the database and filling in both parameters.
Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Nothing happens unless both combo boxes hold text.
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then

            reports1.Show()
            reports1.CrystalReportViewer1.Visible = True
            reports1.CrystalReportViewer1.Dock = DockStyle.Fill

            ReleaseReport()
            Dim pro As New RoomDoor

            pro.Refresh()
            pro.DataSourceConnections.Item(0).SetConnection(CStr(Ip), CStr(Db), CStr(Usr), CStr(Pas))

            pro.ParameterFields("@testdate").AllowCustomValues = True
            pro.ParameterFields("@testdate").CurrentValues.Clear()
            ' The date text is parsed and rewritten as yyyy-MM-dd; unparseable text throws.
            pro.ParameterFields("@testdate").CurrentValues.AddValue(Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd"))

            pro.ParameterFields("@testcentre").AllowCustomValues = True
            pro.ParameterFields("@testcentre").CurrentValues.Clear()
            ' Only the first three characters are passed; shorter text throws.
            pro.ParameterFields("@testcentre").CurrentValues.AddValue(cmbtest.Text.ToString.Substring(0, 3))

            reports1.CrystalReportViewer1.ReportSource = pro
            reports1.CrystalReportViewer1.Show()
        End If
    End Sub
End Class
