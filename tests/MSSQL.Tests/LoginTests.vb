Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32
Imports Xunit

' The start of 010: LoginForm1 checks the user, otpscreen asks the day's one-time code (asked for
' by SMS here; the test reads it from master.sovereignotps as the user reads the SMS), then Form1
' opens with the user and centre, and its menu opens the screens. Needs the MariaDB of services.sh
' (db/seed.sql: 13983/reg2010) and the SQL Server stand-in.
Public Class LoginTests

    ' Runs body on an STA thread as the user would: closes message boxes (recording their
    ' texts) and answers the one-time-code dialog, and with answerYes a Yes/No box Yes. The
    ' installation's centre is set first.
    Friend Shared Function RunUi(ByVal body As Action, Optional ByVal answerYes As Boolean = False) As List(Of String)
        Registry.LocalMachine.CreateSubKey("Software\Sovereign").SetValue("Centre", "11")
        ' The screens leave the SMS gateway's responses open (a program's session sends a few); this
        ' one test process runs every job, so it is not held to two connections a host.
        Net.ServicePointManager.DefaultConnectionLimit = 100
        Dim boxes As New List(Of String)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, Sub()
                                                           For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                               If f.GetType().Name = "MessageBoxForm" Then
                                                                   Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                   boxes.Add(CStr(fi.GetValue(f)))
                                                                   Dim kind = f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                   If answerYes AndAlso kind.GetValue(f).ToString().StartsWith("YesNo") Then
                                                                       f.DialogResult = DialogResult.Yes
                                                                   Else
                                                                       f.Close()
                                                                   End If
                                                               ElseIf TypeOf f Is MSSQL.otpscreen AndAlso f.Visible Then
                                                                   AnswerOtp(CType(f, MSSQL.otpscreen))
                                                               End If
                                                           Next
                                                       End Sub
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                timer.Stop()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    f.Dispose()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        FinalizerGate.Hold()
        t.Start()
        t.Join()
        FinalizerGate.Release()
        If failure IsNot Nothing Then Throw New Exception("UI thread failed: " & String.Join(" | ", boxes), failure)
        Return boxes
    End Function

    Private Shared Sub AnswerOtp(ByVal otp As MSSQL.otpscreen)
        If otp.GroupBox1.Visible Then
            otp.RadioButton1.Checked = True
            otp.Button1.PerformClick()
        End If
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=master;User ID=sa;Password=sa")
            Dim cmd As New SqlCommand("select otp from sovereignotps where username='13983-ADMIN'", cn)
            cn.Open()
            otp.Totp.Text = CStr(cmd.ExecuteScalar())
        End Using
        otp.Button2.PerformClick()
    End Sub

    Friend Shared Sub Login(ByVal user As String, ByVal pass As String)
        Dim login = MSSQL.My.MyProject.Forms.LoginForm1
        login.Show()
        login.UsernameTextBox.Text = user
        login.PasswordTextBox.Text = pass
        login.OK.PerformClick()
    End Sub

    <Fact>
    Public Sub LoginWithOneTimeCodeOpensForm1WhoseMenuOpensAScreen()
        RunUi(Sub()
                  Login("13983", "reg2010")
                  Dim main = MSSQL.My.MyProject.Forms.Form1
                  Assert.True(main.Visible)
                  Assert.Equal("13983-ADMIN", main.regby.Text)
                  Assert.Equal("11", main.RegCentreCode.Text)
                  Assert.Equal("New Delhi Registration Centre", main.RegCentre.Text)
                  Assert.Equal("rc like '%'", MSSQL.My.MyProject.Forms.LoginForm1.controlcentres)
                  main.mnuGeneralChangePassword.PerformClick()
                  Assert.True(MSSQL.My.MyProject.Forms.changepass.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordKeepsForm1Closed()
        Dim boxes = RunUi(Sub()
                              Login("13983", "wrong")
                              Assert.False(MSSQL.My.MyProject.Forms.Form1.Visible)
                          End Sub)
        Assert.Contains("Invalid user/Password.", boxes)
    End Sub
End Class

' A statement against a database of the services (the SQL Server stand-in), its values as @p0, @p1 ...;
' the first column of the first row comes back.
Friend Module TestDb
    Function Sql(ByVal db As String, ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=" & db & ";User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Today's registration session (April to March) as reference numbers carry it: 2627 in December 2026.
    Function Session() As String
        Return If(Today.Month < 4, Today.AddYears(-1).ToString("yy") & Today.ToString("yy"), Today.ToString("yy") & Today.AddYears(1).ToString("yy"))
    End Function
End Module
