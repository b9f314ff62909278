''' <summary>
''' Loads centre rows into clcentres when the window opens. Button1 displays the Markingscheme_rpt
''' Crystal report, restricted to markingscheme records whose qpcode starts with the text typed into
''' Textbox2. The report object lasts as long as the window, so every click re-points its first
''' connection, rewrites the selection formula and refreshes before CrystalReportViewer1 shows it.
''' </summary>
Public Class Printmarking
    Dim report1 As New Markingscheme_rpt()


    Private Sub Printmarking1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Printmarking1.Loaded
        Dim sqlConnection1 As New SqlClient.SqlConnection(CN1)
        Try
            sqlConnection1.Open()
        Catch ex As Exception
            ' On connection failure the handler returns and the list is left empty.
            MsgBox("Error in connection. Please check the network connection or try again.")

            Exit Sub
        End Try

        'Fill Centres
        Dim dt As New DataTable
        Dim ds As New SqlClient.SqlDataAdapter
        ' "*" picks the function listing every centre. Other values, or "" for Nothing, are sent
        ' as @centres.
        If applicablecentres = "*" Then
            ds = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", sqlConnection1)
        Else
            ds = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", sqlConnection1)
            ds.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))
        End If
        ds.SelectCommand.CommandType = CommandType.Text
        ds.Fill(dt)
        ' Items are cleared because WPF rejects ItemsSource while Items is non-empty.
        clcentres.Items.Clear()
        clcentres.ItemsSource = dt.DefaultView
        sqlConnection1.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        report1.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        report1.Refresh()

        ' The text is trimmed, uppercased and has its quotes doubled, so "q'7" yields startswith
        ' 'Q''7'. A blank box gets a message, and the cursor is reset before exit.
        If Trim(Textbox2.Text) <> "" Then report1.RecordSelectionFormula = "{markingscheme.qpcode} startswith  '" & Replace(UCase(Trim(Textbox2.Text)), "'", "''") & "'" Else MsgBox("Please give input to process.") : System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default : Exit Sub
        ' Refreshes once more so the new formula takes effect.
        report1.Refresh()
        CrystalReportViewer1.ReportSource = report1
        CrystalReportViewer1.Show()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

End Class
