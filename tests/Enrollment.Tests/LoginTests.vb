Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32
Imports Xunit

' 003's start: fLogin with the seeded user (14031/home123) opens the enrollment window Eform1.
' Needs the services of services.sh and the SQL Server stand-in.
Public Class LoginTests
    ''' <summary>
    ''' Runs body on a new STA thread. A 100 ms WinForms timer, ticking in that thread's message
    ''' loops, closes each open MessageBoxForm and keeps its private msgbox_text, so the returned
    ''' list holds the message texts in the order they were closed. An exception in body is caught
    ''' on that thread and rethrown on the caller, wrapped as "UI thread failed".
    ''' </summary>
    Private Shared Function RunUi(ByVal body As Action) As List(Of String)
        ' Sets the Centre value under HKLM Software\Sovereign to 11 before each run. The login
        ' test expects that value as DEFAULTRCCODE, and writing under HKLM needs rights to that
        ' key.
        Registry.LocalMachine.CreateSubKey("Software\Sovereign").SetValue("Centre", "11")
        Dim boxes As New List(Of String)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, Sub()
                                                           For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                                               boxes.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                                               f.Close()
                                                           Next
                                                       End Sub
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                timer.Stop()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        ' Hold before the thread starts and Release after Join bracket the whole UI run.
        FinalizerGate.Hold()
        t.Start()
        t.Join()
        FinalizerGate.Release()
        ' The exception is rethrown only after Release, so the gate is released even when body
        ' fails.
        If failure IsNot Nothing Then Throw New Exception("UI thread failed", failure)
        Return boxes
    End Function

    ''' <summary>
    ''' Uses the default fLogin instance. The outcome is read afterwards from Eform1 and global1,
    ''' not returned.
    ''' </summary>
    Private Shared Sub Login(ByVal user As String, ByVal pass As String)
        Dim f = Enrollment.My.MyProject.Forms.fLogin
        f.Show()
        f.Tuname.Text = user
        f.Tpass.Text = pass
        f.Blogin.PerformClick()
    End Sub

    <Fact>
    Public Sub LoginOpensTheEnrollmentWindow()
        RunUi(Sub()
                  Login("14031", "home123")
                  Assert.True(Enrollment.My.MyProject.Forms.Eform1.Visible)
                  Assert.Equal("14031", MiveZa.global1.DEFAULTUSER)
                  Assert.Equal("Enrollment", MiveZa.global1.current_screen)
                  Assert.Equal("11", MiveZa.global1.DEFAULTRCCODE)
              End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordKeepsEform1Closed()
        Dim boxes = RunUi(Sub()
                              Login("14031", "nope")
                              Assert.False(Enrollment.My.MyProject.Forms.Eform1.Visible)
                          End Sub)
        ' The refusal is shown as a message box, so it is checked among the texts RunUi collected
        ' rather than on a form.
        Assert.Contains("Sorry! Authorisation failed.", boxes)
    End Sub
End Class
