Imports System.Data.SqlClient
Imports Exam_Papers
Imports Xunit

Public Class ExamPapersTests
    Private Shared ReadOnly Forms As Exam_Papers.My.MyProject.MyForms = Exam_Papers.My.MyProject.Forms

    Private Shared Function Query(db As String, sql As String) As DataTable
        Dim dt As New DataTable
        Call New SqlDataAdapter(sql, db).Fill(dt)
        Return dt
    End Function

    ' Logs in as the start does and returns the main window.
    Private Shared Function Login(user As String, password As String, dialogs As Dialogs) As Mainfrm
        Dim login1 = Forms.LoginForm1
        login1.Show()
        login1.txtLogin.Text = user
        login1.txtPass.Text = password
        login1.cmdLogin.PerformClick()
        Application.DoEvents()
        Return Forms.Mainfrm
    End Function

    <Fact>
    Public Sub LoginHandsTheMainWindowTheUserAndCentresOrRefusesAWrongPassword()
        Using dialogs As New Dialogs
            Login("epadmin", "wrong", dialogs)
            Assert.Equal({"Please Check your Username And password"}, dialogs.Texts)
            Dim main = Login("epadmin", "ep2012", dialogs)
            Assert.True(main.Visible)
            Assert.Equal("epadmin", main.txtLogby.Text)
            Assert.Equal("*", main.txtCC.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InsertOtherTestAddsAPaperOfTheChosenCentre()
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).InsertOtherTestToolStripMenuItem.PerformClick()
            Dim screen = Forms.InsertOtherTest
            screen.cmbCC.Text = "SC01"
            screen.txtBL.Text = "LOT-OT-1"
            screen.cmbCls.Text = "11"
            screen.txtPT.Text = "Unit Test"
            screen.txtTN.Text = "3"
            screen.cmbSub.Text = "PHYSICS"
            screen.txtAut.Text = "F100"
            screen.cmdInsert.PerformClick()
            Assert.Contains("Success", dialogs.Texts)
        End Using
        Dim rows = Query(Exam_Papers.My.MySettings.Default.Sovereign, "select Class, Subject, Author, CentCode from Papers where Lot = 'LOT-OT-1'")
        Assert.Equal("PHYSICS", rows.Rows(rows.Rows.Count - 1)("Subject"))
    End Sub

    <Fact>
    Public Sub PaperSyncCopiesTheCentresPapersToTheWebDatabase()
        Dim sovereign = Exam_Papers.My.MySettings.Default.Sovereign
        Using cn As New SqlConnection(sovereign)
            cn.Open()
            Call New SqlCommand("insert into Papers (Lot, Class, PaperType, TESTNo, Subject, CentCode) values ('LOT-SY-1', '12', 'Phase', 2, 'CHEMISTRY', 'SC02')", cn).ExecuteNonQuery()
        End Using
        Using dialogs As New Dialogs
            Login("epadmin", "ep2012", dialogs).PaperSyncToolStripMenuItem.PerformClick()
            Forms.PaperSync.cmbCC.Text = "SC02"
            Forms.PaperSync.cmdSubmit.PerformClick()
        End Using
        Dim rows = Query(Exam_Papers.My.MySettings.Default.TimeTable, "select Subject, LogBy from Papers where Lot = 'LOT-SY-1'")
        Assert.Equal("CHEMISTRY", rows.Rows(0)("Subject"))
        Assert.Equal("epadmin", rows.Rows(0)("LogBy"))
    End Sub
End Class
