Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The registrations list of the report parameters (grptparameters) that brefresh shows (its
    ''' report class and layout are not in the checkout).
    ''' </summary>
    Dim report5 As New ReportDocument

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    ''' <summary>The first value of a query on sovereign, "" when there is none.</summary>
    Private Shared Function Lookup(ByVal sql As String, ByVal value As String) As String
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@p0", value)
            cn.Open()
            Return Convert.ToString(cmd.ExecuteScalar())
        End Using
    End Function

    ' Each list shows names; the code box beside it (trcc, ttcc, tpc) keeps the code of the name
    ' picked or typed, which brefresh filters on.
    Private Sub Cmbreg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbreg.SelectedIndexChanged, Cmbreg.LostFocus
        trcc.Text = If(Trim(Cmbreg.Text) = "", "", Lookup("select regcentrecode from regaddresses where regcentrename=@p0", Cmbreg.Text))
    End Sub

    Private Sub cmbtest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbtest.SelectedIndexChanged, cmbtest.LostFocus
        ttcc.Text = If(Trim(cmbtest.Text) = "", "", Lookup("select testcentrecode from testcentres where testcentrename=@p0", cmbtest.Text))
    End Sub

    Private Sub cmbprog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbprog.SelectedIndexChanged, cmbprog.LostFocus
        tpc.Text = If(Trim(cmbprog.Text) = "", "", Lookup("select programcode from programs where programname=@p0", cmbprog.Text))
    End Sub

    ''' <summary>
    ''' Shows the registrations of the parameters chosen: test date, registration centre, test
    ''' centre, programme (preference1), the staff checked in clregby (regby) and, with CheckBox1,
    ''' the registration dates DateTimePicker1 to DateTimePicker2; every registration when none is.
    ''' </summary>
    Private Sub brefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brefresh.Click
        Dim tstr As New List(Of String)
        If cmbtdate.Text <> "" Then tstr.Add("{registration.testdate} = date (" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy,MM,dd") & ")")
        If trcc.Text <> "" Then tstr.Add("{registration.regcentre} = '" & FormulaText(trcc.Text) & "'")
        If ttcc.Text <> "" Then tstr.Add("{registration.testcentre} = '" & FormulaText(ttcc.Text) & "'")
        If tpc.Text <> "" Then tstr.Add("{registration.preference1} = '" & FormulaText(tpc.Text) & "'")
        If clregby.CheckedItems.Count > 0 Then
            Dim staff As New List(Of String)
            For Each s In clregby.CheckedItems
                staff.Add("'" & FormulaText(s) & "'")
            Next
            tstr.Add("{registration.regby} in [" & String.Join(", ", staff) & "]")
        End If
        If includedt = True Then
            tstr.Add("{registration.dateregd} >= date (" & DateTimePicker1.Value.ToString("yyyy,MM,dd") & ") and {registration.dateregd} < date (" & DateTimePicker2.Value.AddDays(1).ToString("yyyy,MM,dd") & ")")
        End If
        If tstr.Count = 0 Then tstr.Add("{registration.regno} like '*'")
        report5.Refresh()
        report5.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
        report5.RecordSelectionFormula = String.Join(" and ", tstr)
        CrystalReportViewer1.ReportSource = report5
        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.Show()
    End Sub

    ''' <summary>
    ''' Lists the receipts of the enrollment (enrollment.ENO, as the enrollment screens hand it on) in
    ''' accountcat and its enrollment date in enroldate, for Button1's bill.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        accountcat.Items.Clear()
        accountcat.Text = ""
        Dim t As New DataTable
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim da As New SqlDataAdapter("select distinct receiptno from payments where enrollmentno=@p0 and receiptno is not null and receiptno <> '' order by receiptno", cn)
            da.SelectCommand.Parameters.AddWithValue("@p0", enrollment.ENO)
            da.Fill(t)
        End Using
        For Each r As DataRow In t.Rows
            accountcat.Items.Add(r(0))
        Next
        Dim edate As String = Lookup("select enrollmentdate from enrollments where enrollmentno=@p0", enrollment.ENO)
        If edate <> "" Then enroldate.Text = Convert.ToDateTime(edate).ToString("dd-MMM-yyyy")
    End Sub

    ''' <summary>A receipt picked in accountcat shows its bill, as Button1 does.</summary>
    Private Sub accountcat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles accountcat.SelectedIndexChanged
        If accountcat.Text <> "" Then Button1_Click(sender, e)
    End Sub
End Class
