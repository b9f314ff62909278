''' <summary>
''' The main window, built from 011's Mainfrm: the logged-in user (txtLogby) and the user's
''' centres (txtCC: a comma list, "*" for all) that every screen reads, and a menu that opens the
''' screens by their captions.
''' </summary>
Public Class Mainfrm
    Inherits System.Windows.Forms.Form
    Friend WithEvents MenuStrip1 As New MenuStrip
    Friend WithEvents Label1 As New Label With {.Text = "Centres", .Location = New Point(12, 40), .AutoSize = True}
    ''' <summary>
    ''' Holds the centres string that CentreChecking reads on every screen. It starts enabled, and
    ''' LoginForm1 fills it and then disables it.
    ''' </summary>
    Friend WithEvents txtCC As New TextBox With {.Location = New Point(90, 37), .Width = 300}
    Friend WithEvents lblLogby As New Label With {.Text = "Logged by", .Location = New Point(12, 70), .AutoSize = True}
    ''' <summary>
    ''' Disabled from the start. LoginForm1 writes the user name here before showing this window.
    ''' </summary>
    Friend WithEvents txtLogby As New TextBox With {.Location = New Point(90, 67), .Width = 150, .Enabled = False}
    Friend WithEvents PapersToolStripMenuItem As New ToolStripMenuItem("Papers")
    Friend WithEvents ExampaperInsertToolStripMenuItem As New ToolStripMenuItem("Insert Exam Papers")
    Friend WithEvents InsertPhaseTestToolStripMenuItem As New ToolStripMenuItem("Insert Phase Test - All")
    Friend WithEvents InsertMidPhaseTestToolStripMenuItem As New ToolStripMenuItem("Insert Mid Phase Test")
    Friend WithEvents InsertOtherTestToolStripMenuItem As New ToolStripMenuItem("Insert Other Test")
    Friend WithEvents FilterOnToolStripMenuItem As New ToolStripMenuItem("Filter and Edit Papers")
    Friend WithEvents RecAuthorToolStripMenuItem As New ToolStripMenuItem("Record Author")
    Friend WithEvents RecValidatorToolStripMenuItem As New ToolStripMenuItem("Record Validator")
    Friend WithEvents AnswerSheetsToolStripMenuItem As New ToolStripMenuItem("Answer Sheets")
    Friend WithEvents PaperSyncToolStripMenuItem As New ToolStripMenuItem("Paper Sync")
    Friend WithEvents ExitToolStripMenuItem As New ToolStripMenuItem("Exit")

    ''' <summary>
    ''' The window is built in code, not by a designer. The menu items are added to their parents
    ''' before the strip joins Controls, and MainMenuStrip marks it as the form's main menu.
    ''' </summary>
    Public Sub New()
        Me.Text = "Exam Papers"
        ' The width of 420 fits txtCC, which ends at x 390 (90 + 300).
        Me.ClientSize = New Size(420, 110)
        ' The drop-down shows the nine screens in the order of this array, so reordering the array
        ' reorders the menu.
        PapersToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ExampaperInsertToolStripMenuItem, InsertPhaseTestToolStripMenuItem, InsertMidPhaseTestToolStripMenuItem, InsertOtherTestToolStripMenuItem, FilterOnToolStripMenuItem, RecAuthorToolStripMenuItem, RecValidatorToolStripMenuItem, AnswerSheetsToolStripMenuItem, PaperSyncToolStripMenuItem})
        MenuStrip1.Items.AddRange(New ToolStripItem() {PapersToolStripMenuItem, ExitToolStripMenuItem})
        Me.Controls.AddRange(New Control() {Label1, txtCC, lblLogby, txtLogby, MenuStrip1})
        Me.MainMenuStrip = MenuStrip1
    End Sub

    ''' <summary>
    ''' Each handler shows the default instance of the named form. A second click brings back the
    ''' same window instead of opening another. After that window has been closed, a fresh instance
    ''' is made.
    ''' </summary>
    Private Sub ExampaperInsertToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExampaperInsertToolStripMenuItem.Click
        ExampaperInsert.Show()
    End Sub
    Private Sub InsertPhaseTestToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsertPhaseTestToolStripMenuItem.Click
        InsertPhaseTest.Show()
    End Sub
    Private Sub InsertMidPhaseTestToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsertMidPhaseTestToolStripMenuItem.Click
        InsertMidPhaseTest.Show()
    End Sub
    Private Sub InsertOtherTestToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsertOtherTestToolStripMenuItem.Click
        InsertOtherTest.Show()
    End Sub
    Private Sub FilterOnToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FilterOnToolStripMenuItem.Click
        FilterOn.Show()
    End Sub
    Private Sub RecAuthorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RecAuthorToolStripMenuItem.Click
        RecAuthor.Show()
    End Sub
    Private Sub RecValidatorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RecValidatorToolStripMenuItem.Click
        RecValidator.Show()
    End Sub
    Private Sub AnswerSheetsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AnswerSheetsToolStripMenuItem.Click
        AnswerSheets.Show()
    End Sub
    Private Sub PaperSyncToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PaperSyncToolStripMenuItem.Click
        PaperSync.Show()
    End Sub

    ''' <summary>
    ''' Closing here raises FormClosed below, which also closes the hidden start form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ' The start form stays hidden behind this window: closing this window closes it, ending the program.
    Private Sub Mainfrm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' This is the default instance that hid itself at login, so closing it ends the program.
        LoginForm1.Close()
    End Sub
End Class
