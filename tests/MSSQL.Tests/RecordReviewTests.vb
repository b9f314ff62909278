Imports System.Data.SqlClient
Imports Xunit

' The record reviews of 010 (issue 23): Check Old Record, Enquiry, Edit Student and the online
' update requests, each opened from Form1's menu after the login, on rows the test puts in.
Public Class RecordReviewTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return SqlIn("sovereign", text, values)
    End Function

    Private Shared Function SqlIn(ByVal db As String, ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=" & db & ";User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub OnlineUpdateRequestsMoveToTheRequestAndShowItBesideTheRecord()
        Sql("delete from studentid where studid='77301'")
        Sql("insert into studentid (studid, candidatename, candidatemobile) values ('77301', 'Uma Das', '900')")
        Sql("delete from registration where regno='7701041103012677301'")
        Sql("insert into registration (regno, sid, live) values ('7701041103012677301', '77301', 1)")
        SqlIn("coachingdb", "delete from fiitonlinetab where rno like '77%'")
        SqlIn("coachingdb", "insert into fiitonlinetab (rno, candidatename, candidatemobile, mailingcity, rownum1, centrecode) values ('7701041103012677301', 'Uma Das', '9811100001', 'Pune', 1, '11')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequests.PerformClick()
                             Dim w = MSSQL.My.MyProject.Forms.webedit
                             w.Button5.PerformClick()
                             Assert.Equal("77301", w.lsid.Text)
                             Assert.Equal("900", w.tsmo.Text)
                             Assert.Equal("9811100001", w.ntsmo.Text)
                             Assert.Equal("Pune", w.ntmc.Text)
                         End Sub)
    End Sub

End Class
