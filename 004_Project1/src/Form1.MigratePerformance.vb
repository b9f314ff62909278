Imports System.Data.SqlClient
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub PerformanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformanceToolStripMenuItem.Click
        'First here are some codes for the Question paper Code:
        '<performance> is the source table and <performance> is the destination table.
        Dim qp As String = Trim(Ccentre.Text.ToString)
        ' An empty centre code leaves the handler silently, so nothing is copied and no message is
        ' shown.
        If qp = "" Then Exit Sub
        ' The centre code is joined in front of each qpcode on the server, so centre "C1" and
        ' qpcode "101" give "C1101". The Access path is opened by SQL Server itself.
        Dim stcmd As String = "insert into performance (qpcode, Studentid, subject, score, outof, avg1, high, rpi, remarks, mailsenton, pm, nm, zm) select @qp" & "+qpcode, Studentid, subject, score, outof, avg1, high, rpi, remarks, mailsenton, pm, nm, zm FROM OpenDataSource('Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=YOUR_ACCESS_PASSWORD;')...[performance]"
        Dim strConn As String
        'Connection string of the SQL Server database
        strConn = My.Settings.AcademicsSql

        Dim SqlCnt As New SqlConnection

        Dim SqlDat As New SqlDataAdapter
        Dim sqlcmds As New SqlCommand
        Dim coml As New SqlCommandBuilder

        Dim DatSet As New DataSet

        Label1.Text = "Converting Performance."
        'this section copies the performance data from Access to SQL Server,
        'adding the Question paper code before the qpcode

        Try

            'opening the SQLserver connection
            If SqlCnt.State = ConnectionState.Open Then SqlCnt.Close()
            SqlCnt.ConnectionString = strConn
            SqlCnt.Open()
            sqlcmds = New SqlCommand(stcmd, SqlCnt)
            ' The centre code goes in as a parameter and is never spliced into the SQL text.
            sqlcmds.Parameters.AddWithValue("@qp", qp)
            SqlDat = New SqlDataAdapter
            SqlDat.SelectCommand = sqlcmds
            DatSet.Clear()
            ' Fill runs the insert, which copies the rows; the DataSet receives no rows from it.
            SqlDat.Fill(DatSet, "performance")
            Label1.Text = "Completed converting Performance table."
            System.Windows.Forms.Application.DoEvents()


        Catch exc As Exception
            ' On failure the label keeps "Converting Performance."
            MsgBox("Error in copying Performance." & exc.ToString)
        Finally
            SqlCnt.Dispose()
        End Try
    End Sub

    Private Sub PhotoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhotoToolStripMenuItem.Click
        PhotoMgmt.Show()
    End Sub

    Private Sub TRSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRSB.Click

    End Sub

    Private Sub re_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles re.Click

    End Sub

End Class
