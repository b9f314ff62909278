' Lets the user pick a date range, fills a list with codes that the stored procedure "EE_getqps"
' returns for the fixed centre "08", and then runs "EE_sendReport" for the selected code, showing
' any returned rows in the grid. Changing either date picker reloads the list, but only once both
' pickers hold valid dates. The centre field is shared by the list query and both send buttons. On
' load, the centre list shows a single fixed entry and is disabled, so the user cannot change the
' centre.
Imports System.Data.SqlClient
Partial Public Class n
    Dim centre As Object = "08"

    Private Sub fillqp()
        Dim dt1 As New DataTable
        Dim com1 As New SqlCommand
        Dim par As SqlParameter() = New SqlParameter(2) {}
        par(0) = New SqlParameter("@centre", centre)
        par(0).Direction = ParameterDirection.Input
        par(0).DbType = DbType.String
        com1.Parameters.Add(par(0))
        ' Convert.ToDateTime throws if the text does not parse, which is why both ValueChanged
        ' handlers test IsDate before calling this method. The date is then sent as a yyyy-MM-dd
        ' string.
        Dim start As String = Convert.ToDateTime(Me.startdate.Text).ToString("yyyy-MM-dd")
        par(1) = New SqlParameter("@start", start)
        par(1).Direction = ParameterDirection.Input
        par(1).DbType = DbType.String
        com1.Parameters.Add(par(1))
        Dim endd As String = Convert.ToDateTime(Me.enddate.Text).ToString("yyyy-MM-dd")
        par(2) = New SqlParameter("@end", endd)
        par(2).Direction = ParameterDirection.Input
        par(2).DbType = DbType.String
        com1.Parameters.Add(par(2))

        dt1 = fmodule.getedatap("EE_getqps", com1)
        ' The list is cleared first so a new range replaces the earlier codes. If no rows come
        ' back, the list stays empty.
        lqp.Items.Clear()

        If dt1.Rows.Count > 0 Then
            For k As Int16 = 0 To dt1.Rows.Count - 1
                ' Column 0 of each row becomes the item text that the send buttons later read back
                ' as the code.
                lqp.Items.Add(dt1.Rows(k)(0).ToString)
            Next
        End If
    End Sub

    Private Sub createrank(ByVal qpc As String)
        Dim dt1 As New DataTable
        Dim com1 As New SqlCommand
        Dim par As SqlParameter() = New SqlParameter(0) {}
        par(0) = New SqlParameter("@qpc", qpc)
        par(0).Direction = ParameterDirection.Input
        par(0).DbType = DbType.String
        com1.Parameters.Add(par(0))
        Try
            dt1 = fmodule.getedatap("ee_rank", com1)
        Catch ex As Exception
            MsgBox("Error in creating performance table.")
        End Try
    End Sub

    Private Sub sendmail2(ByVal qpc As String, ByVal centre As String, ByVal eno As String)
        Dim dt1 As New DataTable
        Dim com1 As New SqlCommand
        Dim par As SqlParameter() = New SqlParameter(2) {}
        par(0) = New SqlParameter("@qpc", qpc)
        par(0).Direction = ParameterDirection.Input
        par(0).DbType = DbType.String
        com1.Parameters.Add(par(0))
        par(1) = New SqlParameter("@centre", centre)
        par(1).Direction = ParameterDirection.Input
        par(1).DbType = DbType.String
        com1.Parameters.Add(par(1))
        ' A blank eno is sent as SQL NULL rather than an empty string. Because Sendmail trims the
        ' text box, input of only spaces also becomes NULL.
        If eno = "" Then
            par(2) = New SqlParameter("@eno", DBNull.Value)
        Else
            par(2) = New SqlParameter("@eno", eno)
        End If

        par(2).Direction = ParameterDirection.Input
        par(2).DbType = DbType.String
        com1.Parameters.Add(par(2))
        dt1 = fmodule.getsdatap("EE_sendReport", com1)
        ' The grid is cleared first so that a call returning no rows shows an empty grid instead
        ' of the previous result.
        datagridView1.ItemsSource = Nothing
        If dt1.Rows.Count > 0 Then
            datagridView1.ItemsSource = dt1.DefaultView
        End If
    End Sub

    Private Sub SendReport_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles SendReport.Loaded
        clcentres.Items.Clear()
        clcentres.Items.Add("08 - Corporate")
        clcentres.IsEnabled = False
    End Sub

    Private Sub enddate_ValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.RoutedPropertyChangedEventArgs(Of Object)) Handles enddate.ValueChanged
        ' Non-short-circuit And evaluates both IsDate tests. fillqp runs only when both texts
        ' parse as dates.
        If IsDate(enddate.Text) And IsDate(startdate.Text) Then fillqp()
    End Sub

    Private Sub startdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.RoutedPropertyChangedEventArgs(Of Object)) Handles startdate.ValueChanged
        If IsDate(enddate.Text) And IsDate(startdate.Text) Then fillqp()
    End Sub

    Private Sub clcentres_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles clcentres.SelectionChanged
    End Sub

    Private Sub Sendmail_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Sendmail.Click
        ' A selected item is required, since its text becomes @qpc. Otherwise the user is asked
        ' for input and nothing is sent.
        If lqp.SelectedItem IsNot Nothing AndAlso lqp.SelectedItem.ToString <> "" Then
            sendmail2(lqp.SelectedItem.ToString, centre, Trim(textbox1.Text.ToString))
        Else
            MsgBox("Please give input to process")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        If lqp.SelectedItem IsNot Nothing AndAlso lqp.SelectedItem.ToString <> "" Then
            ' Same procedure and checks as Sendmail, but the literal "Resend" is passed as @eno in
            ' place of the text box value.
            sendmail2(lqp.SelectedItem.ToString, centre, "Resend")
        Else
            MsgBox("Please give input to process")
        End If
    End Sub
End Class
