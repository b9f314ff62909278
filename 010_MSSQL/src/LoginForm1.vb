Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Mail
Imports Microsoft.Win32

''' <summary>
''' The login of the admissions program. The user and password are checked in passpass (active,
''' admissions), the one-time code is asked by otpscreen, which calls checkpass1 back with otpval
''' (1 passed, 2 cancelled, 3 failed); then the user's centres become controlcentres and the main
''' window Form1 opens. The installation's registration centre is read from the registry key
''' HKLM\Software\Sovereign that Address writes; without it Address is shown first.
''' </summary>
Public Class LoginForm1

    ' The SQL fragment of the user's centres ("rc='57' or rc='82'", or "rc like '%'" for all),
    ' which the screens splice into their WHERE clauses.
    Public controlcentres As String = ""
    Private user As DataRow

    Private Sub LoginForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ReadCentre() = "" Then
            Address.ShowDialog()
        End If
        DEFAULTRCCODE = ReadCentre()
    End Sub

    Private Shared Function ReadCentre() As String
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Sovereign")
        If key Is Nothing Then Return ""
        Return CStr(key.GetValue("Centre", ""))
    End Function

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim t As New DataTable
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim da As New SqlDataAdapter("select * from passpass where username=@user and password=@pass and active=1 and admissions=1", cn)
            da.SelectCommand.Parameters.AddWithValue("@user", UsernameTextBox.Text)
            da.SelectCommand.Parameters.AddWithValue("@pass", PasswordTextBox.Text)
            da.Fill(t)
        End Using
        If t.Rows.Count = 0 Then
            MsgBox("Invalid user/Password.")
            PasswordTextBox.Focus()
            Exit Sub
        End If
        user = t.Rows(0)
        otpval = 0
        otpscreen.ShowDialog()
    End Sub

    ''' <summary>Called back by otpscreen once the one-time code was given or the step was left.</summary>
    Public Sub checkpass1()
        If otpval <> 1 OrElse user Is Nothing Then
            If otpval = 3 Then MsgBox("One-time password could not be read.")
            Exit Sub
        End If
        newuser = UsernameTextBox.Text
        LOGGEDIN = user("username").ToString
        lev = user("actype").ToString
        controlcentres = CentreFragment(user("centres").ToString)
        ' The staff lists' filter on passpass (reports, sendsched), as webedit's centre routines set
        ' it: "centres like '%11%' or centres like '%12%'"; every centre leaves it empty.
        PASSCENTRES = ""
        If controlcentres <> "rc like '%'" Then
            For Each c As String In user("centres").ToString.Split(New Char() {","c, ";"c, " "c}, StringSplitOptions.RemoveEmptyEntries)
                PASSCENTRES = PASSCENTRES & If(PASSCENTRES = "", "", " or ") & "centres like '%" & c.Replace("'", "''") & "%'"
            Next
        End If
        Form1.regby.Text = user("empcode").ToString & "-" & user("sname").ToString
        Form1.RegCentreCode.Text = DEFAULTRCCODE
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim cmd As New SqlCommand("select regcentrename from regaddresses where regcentrecode=@rc", cn)
            cmd.Parameters.AddWithValue("@rc", DEFAULTRCCODE)
            cn.Open()
            Form1.RegCentre.Text = CStr(cmd.ExecuteScalar())
        End Using
        ' The installation's centre by name, as Registration Count (Centre) lists it.
        defaultrname = Form1.RegCentre.Text
        Form1.Show()
        Me.Hide()
    End Sub

    ''' <summary>"57,82" gives "rc='57' or rc='82'"; "*" or "%" (every centre) gives "rc like '%'".</summary>
    Shared Function CentreFragment(ByVal centres As String) As String
        If centres.Contains("*") OrElse centres.Contains("%") Then Return "rc like '%'"
        Dim parts As New List(Of String)
        For Each c As String In centres.Split(New Char() {","c, ";"c, " "c}, StringSplitOptions.RemoveEmptyEntries)
            parts.Add("rc='" & c.Replace("'", "''") & "'")
        Next
        Return String.Join(" or ", parts)
    End Function

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>Sends an HTML mail through the given SMTP host (port from My.Settings.SmtpPort).</summary>
    Sub SendEMail(ByVal SenderEmailId As String, ByVal Password As String, ByVal SMTPServer As String, _
                   ByVal ToAddress As String, ByVal Subject As String, ByVal Message As String)
        Dim objectMailMessage As New MailMessage(SenderEmailId, ToAddress)
        Dim objSMTPClient As New SmtpClient(SMTPServer, My.Settings.SmtpPort)
        objectMailMessage.IsBodyHtml = True
        objectMailMessage.Subject = Subject
        objectMailMessage.Body = Message
        objSMTPClient.Credentials = New NetworkCredential(SenderEmailId, Password)
        objSMTPClient.Send(objectMailMessage)
    End Sub
End Class
