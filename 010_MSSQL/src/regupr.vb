''' <summary>
''' Shows the report held in report1 in a viewer, but only to users with the RNO right. On load it
''' takes the first five characters of Form1.regby as the user id and queries Security for that
''' user's applicablecent. If no row comes back, a message is shown and loading stops; otherwise the
''' report's first connection is pointed at the m1 server settings and the report is displayed.
''' </summary>
Public Class regupr
    Private report1 As New regnoupdt

    Dim connString1 As String
   
    Private Sub regupr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        connString1 = m1.CN5
        Change_Resolution(Me, True)

        ' Substring needs at least five characters in regby.
        Dim slogedcent = Form1.regby.Text.Substring(0, 5)
        Dim CN1 As New SqlClient.SqlConnection
        Dim SCMD1
        Dim SR1 As SqlClient.SqlDataReader

        CN1.ConnectionString = connString1
        SCMD1 = New SqlClient.SqlCommand("SELECT applicablecent FROM Security where rights='RNO' AND Userid=@userid", CN1)
        SCMD1.Parameters.AddWithValue("@userid", slogedcent)
        CN1.Open()
        SR1 = SCMD1.ExecuteReader
        SR1.Read()
        
        Dim studCnt As String
        Try
            ' If Read found no row, reading column 0 throws; the Catch treats this as missing
            ' rights, and the Finally still closes the reader and connection before returning.
            studCnt = SR1(0).ToString
        Catch ex As Exception
            MsgBox("Sorry! You do not have the right to execute this option")
            Return
        Finally
            SR1.Close()
            CN1.Dispose()
        End Try

        report1.Refresh()
        ' Only the report's first data source connection is set here.
        report1.DataSourceConnections.Item(0).SetConnection(m1.Ip1, m1.Db1, m1.usr2, m1.pas2)
        CrystalReportViewer1.ReportSource = report1
        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.Show()
    End Sub

    Private Sub regupr_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Close()
    End Sub
End Class
