' Window code-behind plus a module of shared connection values and data helpers. When the window
' loads, it fills the clcentres list from getcentres. The button builds a testschedule_rpt,
' connects it to the report server and sets its @qpcode parameter from Textbox2. It then shows the
' report in the viewer. The module's stored-procedure helpers share one pattern: open a
' connection, run the caller's command into a DataTable, and return it. They differ in connection
' string, timeout and whether errors go to a message box or to the caller.
Imports DBClass
Class Viewschedule

    ''' <summary>
    ''' WPF rejects ItemsSource while Items still holds entries, so the list is cleared first. If
    ''' getcentres cannot connect, its table has a single Error column, and the list shows that
    ''' message as its only row.
    ''' </summary>
    Private Sub Viewschedule1_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Viewschedule1.Loaded
        Dim ft As New DataTable
        ft = getcentres()
        clcentres.Items.Clear()
        clcentres.ItemsSource = ft.DefaultView
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        Dim rscdetails As New testschedule_rpt
        ' The connection takes the database name and the settings credentials before Refresh, so
        ' the refresh reads with them. The parameter is filled only after Refresh.
        rscdetails.DataSourceConnections.Item(0).SetConnection(My.Settings.ReportServer, "EExaminations", My.Settings.DbUser, My.Settings.DbPassword)
        rscdetails.Refresh()
        ' Custom values let a code that is not in the report's default list be accepted. Clearing
        ' the current values keeps only the one added below.
        rscdetails.ParameterFields("@qpcode").AllowCustomValues = True
        rscdetails.ParameterFields("@qpcode").CurrentValues.Clear()
        ' The input is trimmed and upper-cased, so " ab12 " becomes "AB12".
        rscdetails.ParameterFields("@qpcode").CurrentValues.AddValue(UCase(Trim(Textbox2.Text)))
        CrystalReportViewer1.ReportSource = rscdetails
        CrystalReportViewer1.Show()
    End Sub
End Class

''' <summary>
''' Holds connection values that the whole program shares. The ip/db/usr/sec groups all point at the
''' report server. They differ by database name and by regular or admin credentials.
''' </summary>
Module fmodule
    Public ip As String = My.Settings.ReportServer
    Public db As String = "eexaminations"
    Public usr As String = My.Settings.DbUser
    Public sec As String = My.Settings.DbPassword
    Public loginstatus As Integer
    Public sendmail_v As Integer
    Public uname As String
    Public pass As String
    Public defaultcentre As String
    Public defaultsccode As String
    Public defaultuser As String

    Public ip1 As String = My.Settings.ReportServer
    Public db1 As String = "examinations"
    Public usr1 As String = My.Settings.AdminDbUser
    Public sec1 As String = My.Settings.AdminDbPassword

    Public ip3 As String = My.Settings.ReportServer
    Public db3 As String = "exam15"
    Public usr3 As String = My.Settings.DbUser
    Public sec3 As String = My.Settings.DbPassword
    Public ip4 As String = My.Settings.ReportServer
    Public db4 As String = "sovereign"
    Public usr4 As String = My.Settings.AdminDbUser
    Public sec4 As String = My.Settings.AdminDbPassword
    Public imdstat As Object

    ''' <summary>
    ''' CN3 and CN5s read the same setting, so getedatap and getedatap5 query the same database. CN5
    ''' puts an OLE DB provider in front of that string.
    ''' </summary>
    Public CN3A As String = My.Settings.Examinations
    Public CN3 As String = My.Settings.EExaminations
    Public CN4 As String = My.Settings.EExam15
    Public CN5s As String = My.Settings.EExaminations

    Public CN1 As String = My.Settings.Examinations
    Public CN1A As String = My.Settings.Exam15
    Public CN5 As String = "Provider=SQLOLEDB;" & My.Settings.EExaminations

    ''' <summary>
    ''' Declared without As, so it is Object. It is converted to a string when getsdatap passes it
    ''' to SqlConnection.
    ''' </summary>
    Public cs_sovereign = My.Settings.Exam15

    Public cs_time As String = My.Settings.TimeTable
    Public subjective_entry As Integer

    Public machineid As String
    Public critupdt As String
    Public noncritupdt As String
    ''' <summary>
    ''' getcentres treats "*" as every centre. Any other value is passed to fn_applicablecentres,
    ''' with Nothing sent as "".
    ''' </summary>
    Public applicablecentres As String
    Public Function getsdata(ByVal sp_name As Object) As DataTable
        Dim scd As New Sovereign
        Return scd.getSovereignEData(sp_name)
    End Function
    ''' <summary>
    ''' cmd is Object, so its members are late-bound. The caller's parameters are kept, while type,
    ''' text, connection and a 200-second timeout are overwritten. Finally closes the connection if
    ''' Fill throws, and the exception goes on to the caller. The command is disposed only after a
    ''' successful Fill.
    ''' </summary>
    Public Function getsdatap(ByVal sp_name As Object, ByVal cmd As Object) As DataTable
        Dim scn As New SqlClient.SqlConnection(cs_sovereign)
        scn.Open()
        Dim sda As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = scn
        cmd.CommandTimeout = 200

        sda = New SqlClient.SqlDataAdapter(cmd)
        Try
            sda.Fill(dt)
        Finally
            scn.Close()
        End Try

        cmd.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns an empty table whatever sp_name is; gettdata behaves the same way.
    ''' </summary>
    Public Function getedata(ByVal sp_name As Object) As DataTable
        Dim escd As New DataTable

        Return escd
    End Function
    ''' <summary>
    ''' Runs against CN3 with a 500-second timeout. A Fill error is shown in a message box, and the
    ''' table is still returned, empty or partly filled. A failure in Open happens before the Try,
    ''' so it reaches the caller.
    ''' </summary>
    Public Function getedatap(ByVal sp_name As String, ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim scn As New SqlClient.SqlConnection(CN3)
        scn.Open()
        Dim sda As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = scn
        cmd.CommandTimeout = 500

        sda = New SqlClient.SqlDataAdapter(cmd)
        Try
            sda.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cmd.Dispose()
        scn.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Same pattern as getedatap, but on CN4 with a 300-second timeout.
    ''' </summary>
    Public Function getedatap4(ByVal sp_name As String, ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim scn As New SqlClient.SqlConnection(CN4)
        scn.Open()
        Dim sda As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = scn
        cmd.CommandTimeout = 300

        sda = New SqlClient.SqlDataAdapter(cmd)
        Try
            sda.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cmd.Dispose()
        scn.Close()
        Return dt
    End Function

    Public Function gettdata(ByVal sp_name As Object) As DataTable
        Dim tdt As New DataTable
        Return tdt
    End Function
    ''' <summary>
    ''' Same pattern as getsdatap, but on the TimeTable connection. Finally closes the connection,
    ''' and Fill errors reach the caller.
    ''' </summary>
    Public Function gettdatap(ByVal sp_name As String, ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim tcn As New SqlClient.SqlConnection(cs_time)
        tcn.Open()
        Dim tda As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = tcn
        cmd.CommandTimeout = 200

        tda = New SqlClient.SqlDataAdapter(cmd)
        Try
            tda.Fill(dt)
        Finally
            tcn.Close()
        End Try
        cmd.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Same as getedatap, including its 500-second timeout, but through CN5s.
    ''' </summary>
    Public Function getedatap5(ByVal sp_name As String, ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim scn As New SqlClient.SqlConnection(CN5s)
        scn.Open()
        Dim sda As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = scn
        cmd.CommandTimeout = 500

        sda = New SqlClient.SqlDataAdapter(cmd)
        Try
            sda.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

        cmd.Dispose()
        scn.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Reads the centre list through CN1A, which holds the Exam15 setting. A failed Open returns
    ''' the one-row error table instead of throwing.
    ''' </summary>
    Public Function getcentres() As DataTable
        Dim sdt As New DataTable
        Dim scn As New SqlClient.SqlConnection(CN1A)
        Try
            scn.Open()
        Catch ex As Exception
            ' The table with the error row is returned without running Fill.
            sdt.Columns.Add("Error", GetType(String))
            sdt.Rows.Add("Error in connection. Please check the network connection or try again.")
            Return sdt
        End Try
        Dim sda As New SqlClient.SqlDataAdapter
        ' Both queries sort by applicablecentre. The filtered one passes the centre list as a
        ' parameter rather than placing it in the SQL text.
        If applicablecentres = "*" Then
            sda = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", scn)
        Else
            sda = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", scn)
            sda.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))
        End If
        sda.SelectCommand.CommandType = CommandType.Text
        ' Fill sits outside any Try, so a query error after a good Open reaches the caller.
        sda.Fill(sdt)
        scn.Close()
        Return sdt
    End Function

    Public Sub checkupdate()

    End Sub


End Module
