' Builds a report form that shows performance results for one faculty over a date range. On load,
' a combo box is filled from the first column returned for ES_getcentres. When the centre or
' department combo loses focus with both chosen, the faculty checklist is refilled from ET_getfac.
' Two date boxes show the placeholder "ddMMyyyy" while empty. The print button turns both dates
' into yyyy-MM-dd text, sends them with the centre, faculty and department to
' ET_getfacperformance, and binds the result to the grid.
Imports System.Globalization

Public Class facperformance

    Private Sub facperformance_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' add centres
        Dim tdt As New DataTable()
        Dim cmd As New SqlClient.SqlCommand()
        Dim param As New SqlClient.SqlParameter()
        ' fapplicablecentres goes to the procedure as a string input parameter; its contents are
        ' used as they stand.
        param = New SqlClient.SqlParameter("@centres", fapplicablecentres)
        param.Direction = ParameterDirection.Input
        param.DbType = DbType.String
        cmd.Parameters.Add(param)
        tdt = getsdatap("ES_getcentres", cmd)
        cmbc.Items.Clear()
        ' The faculty checklist is emptied here too, so it stays empty until both combos have a
        ' selection and fillfac runs.
        clfac.Items.Clear()
        If (tdt.Rows.Count > 0) Then
            For Each trow As DataRow In tdt.Rows()
                cmbc.Items.Add(trow(0).ToString())
            Next
        End If
    End Sub

    Private Sub cmbc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbc.LostFocus
        ' The outer test rules out Nothing before the inner test calls ToString. Because the inner
        ' test uses And, both ToString calls run, so both checks are needed.
        If (Not IsNothing(cmbc.SelectedItem)) And (Not IsNothing(cmbd.SelectedItem)) Then
            If (cmbc.SelectedItem.ToString() <> "") And (cmbd.SelectedItem.ToString() <> "") Then
                fillfac(cmbc.SelectedItem.ToString(), cmbd.SelectedItem.ToString())
            End If
        End If
    End Sub

    Private Sub cmbc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbc.SelectedIndexChanged

    End Sub

    Private Sub cmbd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbd.LostFocus
        If (Not IsNothing(cmbc.SelectedItem)) And (Not IsNothing(cmbd.SelectedItem)) Then
            If (cmbd.SelectedItem.ToString() <> "") And (cmbc.SelectedItem.ToString() <> "") Then
                fillfac(cmbc.SelectedItem.ToString(), cmbd.SelectedItem.ToString())
            End If
        End If
    End Sub

    Private Sub cmbd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbd.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Only the first two characters of the centre text are sent, so a centre shorter than two
    ''' characters makes Substring throw. The department text is sent whole. Each call clears the
    ''' checklist first, so refocusing replaces entries rather than adding to them.
    ''' </summary>
    Private Sub fillfac(cent, dept)
        Dim tdt As New DataTable()
        Dim cmd As New SqlClient.SqlCommand()
        Dim param(1) As SqlClient.SqlParameter
        clfac.Items.Clear()
        param(0) = New SqlClient.SqlParameter("@cent", cent.Substring(0, 2))
        param(0).Direction = ParameterDirection.Input
        param(0).DbType = DbType.String
        cmd.Parameters.Add(param(0))

        param(1) = New SqlClient.SqlParameter("@dep", dept)
        param(1).Direction = ParameterDirection.Input
        param(1).DbType = DbType.String
        cmd.Parameters.Add(param(1))
        tdt = gettdatap("ET_getfac", cmd)
        If (tdt.Rows.Count > 0) Then
            For Each trow As DataRow In tdt.Rows()
                clfac.Items.Add(trow(0).ToString())
            Next
        End If
    End Sub

  
    Private Sub stestdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles stestdate.GotFocus
        ' The placeholder is cleared only if it is still there, so a typed date survives focus
        ' changes.
        If (stestdate.Text = "ddMMyyyy") Then
            stestdate.Text = ""
        End If
    End Sub
    Private Sub stestdate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles stestdate.LostFocus
        ' An empty box gets the placeholder back. The print handler relies on this, since
        ' "ddMMyyyy" fails both IsDate and ParseExact.
        If (stestdate.Text = "") Then
            stestdate.Text = "ddMMyyyy"
        End If
    End Sub

    Private Sub stestdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stestdate.TextChanged

    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        If (TextBox1.Text = "ddMMyyyy") Then
            TextBox1.Text = ""
        End If
    End Sub
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        If (TextBox1.Text = "") Then
            TextBox1.Text = "ddMMyyyy"
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub printbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printbutton.Click
        'get selected date range
        If (Not IsDate(stestdate.Text)) Or (Not IsDate(TextBox1.Text)) Then
            Try
                Dim tDt As DateTime = If(IsDate(stestdate.Text), Convert.ToDateTime(stestdate.Text), DateTime.ParseExact(Trim(stestdate.Text), "ddMMyyyy", CultureInfo.InvariantCulture))
                Dim dtis As DateTime = Convert.ToDateTime(tDt)
                Dim tmp As Object = dtis.ToString("yyyy-MM-dd")
                ' The box is rewritten as yyyy-MM-dd at once, so if the end date then fails, the
                ' start box keeps the new form and is read as a recognised date on the next click.
                stestdate.Text = tmp

                Dim tDt1 As DateTime = If(IsDate(TextBox1.Text), Convert.ToDateTime(TextBox1.Text), DateTime.ParseExact(Trim(TextBox1.Text), "ddMMyyyy", CultureInfo.InvariantCulture))
                Dim dtis1 As DateTime = Convert.ToDateTime(tDt1)
                Dim tmp1 As Object = dtis1.ToString("yyyy-MM-dd")
                TextBox1.Text = tmp1
            Catch ex As Exception
                ' Any failure, including a box still showing the placeholder, shows the message
                ' and leaves the grid and query untouched.
                MsgBox("Date Error")
                Return
            End Try
        Else
            Try
                ' Both boxes are recognised dates, so they are only normalised to yyyy-MM-dd.
                stestdate.Text = Convert.ToDateTime(stestdate.Text).ToString("yyyy-MM-dd")
                TextBox1.Text = Convert.ToDateTime(TextBox1.Text).ToString("yyyy-MM-dd")
            Catch ex As Exception
                MsgBox("Date error")
                Return
            End Try
        End If
        ' The grid is cleared before the selection checks, so a click without a centre or
        ' department leaves the grid empty while keeping the rewritten dates.
        dgdetails1.DataSource = Nothing
        dgdetails1.Refresh()
        If (Not IsNothing(cmbc.SelectedItem)) And (Not IsNothing(cmbd.SelectedItem)) Then
            If (cmbc.SelectedItem.ToString() <> "") And (cmbd.SelectedItem.ToString() <> "") Then
                Dim tdt As New DataTable()
                Dim cmd As New SqlClient.SqlCommand()
                Dim param(4) As SqlClient.SqlParameter
                Dim inparam
                ' The centre is cut to two characters, matching fillfac.
                inparam = cmbc.SelectedItem.ToString().Substring(0, 2)
                param(0) = New SqlClient.SqlParameter("@cent", inparam)
                param(0).Direction = ParameterDirection.Input
                param(0).DbType = DbType.String
                cmd.Parameters.Add(param(0))

                ' With no faculty checked, the handler returns after the grid is cleared and the
                ' dates are rewritten. The boxes keep the yyyy-MM-dd form.
                If clfac.CheckedItems.Count = 0 Then
                    MsgBox("Select a faculty")
                    Return
                End If
                ' Only the first checked faculty is sent; any others are ignored.
                inparam = clfac.CheckedItems(0).ToString()
                param(1) = New SqlClient.SqlParameter("@fid", inparam)
                param(1).Direction = ParameterDirection.Input
                param(1).DbType = DbType.String
                cmd.Parameters.Add(param(1))

                ' The dates are sent as yyyy-MM-dd strings, not as DateTime values.
                inparam = stestdate.Text.ToString()
                param(2) = New SqlClient.SqlParameter("@start", inparam)
                param(2).Direction = ParameterDirection.Input
                param(2).DbType = DbType.String
                cmd.Parameters.Add(param(2))

                inparam = TextBox1.Text.ToString()
                param(3) = New SqlClient.SqlParameter("@end", inparam)
                param(3).Direction = ParameterDirection.Input
                param(3).DbType = DbType.String
                cmd.Parameters.Add(param(3))

                inparam = cmbd.SelectedItem.ToString()
                param(4) = New SqlClient.SqlParameter("@sub", inparam)
                param(4).Direction = ParameterDirection.Input
                param(4).DbType = DbType.String
                cmd.Parameters.Add(param(4))

                tdt = gettdatap("ET_getfacperformance", cmd)
                dgdetails1.DataSource = tdt
                ' Both boxes are reset to the placeholder after each query, so the next report
                ' needs the dates entered again.
                stestdate.Text = "ddMMyyyy"
                TextBox1.Text = "ddMMyyyy"
            End If
        End If
    End Sub
End Class
