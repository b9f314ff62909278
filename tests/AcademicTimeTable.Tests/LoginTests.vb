Imports System.Reflection
Imports System.Threading
Imports Academic_TimeTable
Imports Xunit

' The start of 011 as its launcher makes it: Login with user, password and the two versions,
' then Mainfrm with the menus that the user's rights switch on. Needs the MariaDB of services.sh
' (db/seed.sql: ttadmin/tt2012, versions 3 and 7) and the SQL Server stand-in.
Public Class LoginTests

    ' Runs body on an STA thread (the forms' default instances belong to it) in en-IN, closing every
    ' message box it shows and recording the texts; with answerYes, a Yes/No box is answered Yes.
    ' A job that ends the program (End) after a box is stopped at the box whose text is stopAt.
    Friend Shared Function RunUi(ByVal body As Action, Optional ByVal answerYes As Boolean = False, Optional ByVal stopAt As String = Nothing) As List(Of String)
        Dim boxes As New List(Of String)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
                                AddHandler timer.Tick, Sub()
                                                           For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                               If f.GetType().Name = "MessageBoxForm" Then
                                                                   Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                   boxes.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                                                                   If boxes.Last() = stopAt Then
                                                                       ' Left open: another thread stops this one in the box's loop, once this tick
                                                                       ' is over (an abort inside a tick leaves Mono's timer busy: no box is closed again).
                                                                       Dim ui = Thread.CurrentThread
                                                                       Call New Thread(Sub()
                                                                                           Thread.Sleep(500)
                                                                                           ui.Abort()
                                                                                       End Sub).Start()
                                                                       Continue For
                                                                   End If
                                                                   Dim kind = f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                   If answerYes AndAlso kind IsNot Nothing AndAlso kind.GetValue(f).ToString().StartsWith("YesNo") Then
                                                                       f.DialogResult = DialogResult.Yes
                                                                   Else
                                                                       f.Close()
                                                                   End If
                                                               End If
                                                           Next
                                                       End Sub
                                timer.Start()
                                ' An exception in a form's event fails the test instead of ending the process.
                                AddHandler Application.ThreadException, Sub(s, e) failure = If(failure, e.Exception)
                                Try
                                    body()
                                Catch ex As ThreadAbortException When stopAt IsNot Nothing
                                    Thread.ResetAbort()
                                    failure = Nothing
                                    Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.Dispose())
                                Catch ex As Exception
                                    failure = If(failure, ex)
                                End Try
                                timer.Stop()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        ' Day-first dates, as the institute's machines are set and start.sh runs the program.
        t.CurrentCulture = New Globalization.CultureInfo("en-IN")
        FinalizerGate.Hold()
        t.Start()
        t.Join()
        FinalizerGate.Release()
        If failure IsNot Nothing Then Throw New Exception("UI thread failed; messages: " & String.Join(" | ", boxes), failure)
        Return boxes
    End Function

    ' What Login_Load does with the launcher's four arguments.
    Private Shared Sub LauncherLogin(ByVal user As String, ByVal pass As String)
        Dim login = Academic_TimeTable.My.MyProject.Forms.Login
        login.txtLogin.Text = user
        login.txtPass.Text = pass
        Mod1.CritUpdt = "3"
        Mod1.NoncritUpdt = "7"
        GetType(Login).GetMethod("login2012", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(login, Nothing)
    End Sub

    ' The launcher's login of the seeded user with every right, then the user's centres.
    Friend Shared Function OpenMainfrm() As Mainfrm
        LauncherLogin("ttadmin", "tt2012")
        Dim main = Academic_TimeTable.My.MyProject.Forms.Mainfrm
        main.txtCC.Text = "SC01,SC02"
        main.Show()
        Return main
    End Function

    <Fact>
    Public Sub LauncherLoginOpensMainfrmWithTheUsersMenusAndCentres()
        RunUi(Sub()
                  LauncherLogin("ttadmin", "tt2012")
                  Dim main = Academic_TimeTable.My.MyProject.Forms.Mainfrm
                  Assert.True(main.Visible)
                  Assert.Equal("ttadmin", main.txtLogby.Text)
                  Assert.Subset(New HashSet(Of String)(main.txtCC.Text.Split(","c)), New HashSet(Of String) From {"SC01", "SC02"})
                  Assert.Equal(8, main.MenuStrip1.Items.Count)
                  Assert.True(main.TimeTableManagementToolStripMenuItem.Enabled)
                  Assert.True(main.FacultyManagementToolStripMenuItem.Enabled)
                  Assert.True(main.StaffShiftTimingMechanismToolStripMenuItem.Enabled)
                  ' Control Tables > Programs: the current centre, then the table editor.
                  main.ViewEditAddToolStripMenuItem.PerformClick()
                  Assert.Equal("SC01", Academic_TimeTable.My.MyProject.Forms.Main.sccode.Text)
                  Assert.Equal("Programs", CStr(Glob.edittablename))
                  Assert.True(Academic_TimeTable.My.MyProject.Forms.controltable1.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordKeepsMainfrmClosed()
        Dim boxes = RunUi(Sub()
                              LauncherLogin("ttadmin", "wrong")
                              Assert.False(Academic_TimeTable.My.MyProject.Forms.Mainfrm.Visible)
                          End Sub)
        Assert.Contains("Please Check your Username And password", boxes)
    End Sub
End Class
