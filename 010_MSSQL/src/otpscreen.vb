Imports System.Data.SqlClient
''' <summary>
''' Form that checks a one-time password after the login form's username and password. On load it
''' finds the user and reads the mobile number, mail address and "username-sname" name into fields;
''' it then shows the OTP entry group if an OTP valid today exists, or else the delivery choice
''' group. Button1 asks sendotp (SMS) or sendotp1 (mail) to run a stored procedure and read today's
''' OTP back into otpread, and Button2 compares the typed text with it. Load must fill the fields
''' before either send function runs. Button2 stores 1 and Button3 stores 2 in otpval before calling
''' LoginForm1.checkpass1 and closing; Load stores 3 when the OTP read fails.
''' </summary>
Public Class otpscreen
    ''' <summary>
    ''' uname holds "username-sname" as built in Load, the same form the sovereignotps queries match
    ''' against.
    ''' </summary>
    Private cmobile, uname, cmail, otpread As String
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Skips verification: stores 2 in otpval, then hands control to LoginForm1.checkpass1
        ' before closing.
        otpval = 2
        LoginForm1.checkpass1()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Success is 3 from sendotp but 4 from sendotp1; any other code shows an error and leaves
        ' the choice group visible.
        If RadioButton1.Checked = True Then
            Dim flag As Object
            flag = sendotp()
            If flag = 0 Then

            ElseIf flag = 1 Then
                MsgBox("Error in sending sms")
                Exit Sub
            ElseIf flag = 2 Then
                MsgBox("Error in sending sms")
                Exit Sub
            ElseIf flag = 3 Then
                ' Switch from the delivery choice to the OTP entry group.
                GroupBox2.Visible = True
                GroupBox1.Visible = False
            Else
                MsgBox("Error in sending sms")
            End If
        ElseIf RadioButton2.Checked = True Then
            Dim flag As Object
            flag = sendotp1()
            If flag = 0 Then

            ElseIf flag = 1 Then
                MsgBox("Error in sending mail")
                Exit Sub
            ElseIf flag = 2 Then
                MsgBox("Error in sending mail")
                Exit Sub
            ElseIf flag = 3 Then
                MsgBox("Error in sending mail")
                Exit Sub
            ElseIf flag = 4 Then
                GroupBox2.Visible = True
                GroupBox1.Visible = False
            Else
                MsgBox("Error in sending sms")
            End If
        Else
            MsgBox("Please opt any one option to receive OTP.")
        End If

    End Sub

    ''' <summary>
    ''' Returns 2 if no OTP valid today is found (no mail sent), 3 if sending the mail throws,
    ''' otherwise 4.
    ''' </summary>
    Private Function sendotp1() As Integer
        Dim flag As Object = 0

        ' The stored procedure gets cmail in @mobileno and uname in @name.
        Dim scon As New SqlConnection(CN15)
        Dim cmd1 As New SqlCommand
        cmd1.CommandType = CommandType.StoredProcedure
        cmd1.CommandText = "send_otp1"

        cmd1.Connection = scon

        Dim param2 As New SqlParameter("@mobileno", SqlDbType.VarChar)
        cmd1.Parameters.Clear()
        cmd1.Parameters.Add(param2)
        param2.Value = cmail

        Dim param3 As New SqlParameter("@name", SqlDbType.VarChar)
        cmd1.Parameters.Add(param3)
        param3.Value = uname

        Dim result As Object

        Try
            scon.Open()
            result = cmd1.ExecuteScalar()

            scon.Close()
        Catch ex As Exception
            ' The failure is only recorded; the OTP read below still runs.
            flag = 1
        End Try


        Dim cn As SqlConnection
        Dim cmd As Object
        Dim dr As SqlDataReader
        otpread = ""

        cn = New SqlConnection
        cn.ConnectionString = CN15
        ' Any username except one fixed value reads passpass through the linked server; that value
        ' reads the local PassPass table.
        If LoginForm1.UsernameTextBox.Text <> "SOLRENOR" Then
            ' Matches when validtill falls on the current day and the stored username without
            ' spaces equals username+'-'+sname, e.g. passpass "AB" and "X" give "AB-X", which
            ' matches a stored "AB - X".
            cmd = New SqlCommand("select otp from sovereignotps where datediff(d,validtill,getdate())=0 and replace(username,' ','') in (select username+'-'+sname from [192.168.182.11,21443].[sovereign].[dbo].[passpass] where username=@username)", cn)
        Else
            cmd = New SqlCommand("select otp from sovereignotps where datediff(d,validtill,getdate())=0 and replace(username,' ','') in (select username+'-'+sname from [PassPass] where username=@username)", cn)
        End If
        cmd.Parameters.AddWithValue("@username", LoginForm1.UsernameTextBox.Text)
        cn.Open()
        dr = cmd.ExecuteReader()
        ' The result of Read is ignored; with no row, dr(0) throws and the catch returns 2.
        dr.Read()


        otpread = ""
        Try
            otpread = dr(0).ToString
            ' A successful read sets 4 even when the procedure step set 1.
            flag = 4
        Catch ex As Exception
            flag = 2
        End Try
        dr.Close()
        cn.Close()
        ' Without an OTP there is nothing to mail.
        If flag = 2 Then Return flag
        Dim message As String
        ' The body uses HTML line breaks and today's date in dd-MM-yyyy form.
        message = "Dear " & uname & "<br> The sovereign OTP is " & otpread.ToString & ", it is valid for today - " & Convert.ToDateTime(Microsoft.VisualBasic.DateAndTime.Today).ToString("dd-MM-yyyy") & " <br> Thank you for using Sovereign. <br> Team SOLRENOR"
        Try
            ' Any exception from SendEMail becomes code 3.
            LoginForm1.SendEMail("otp@mailer.example", "SMTP_PASSWORD", My.Settings.sendgridSmtpHost, cmail, "Sovereign OTP  - " & DateAndTime.Now, message)
        Catch ex As Exception
            flag = 3
        End Try
        Return flag

    End Function

    ''' <summary>
    ''' Returns 2 if no OTP valid today is found, 1 if the procedure failed but the OTP was read,
    ''' otherwise 3.
    ''' </summary>
    Private Function sendotp() As Integer
        Dim flag As Object = 0

        Dim scon As New SqlConnection(CN15)
        Dim cmd1 As New SqlCommand
        cmd1.CommandType = CommandType.StoredProcedure
        cmd1.CommandText = "send_otp"

        cmd1.Connection = scon

        Dim param2 As New SqlParameter("@mobileno", SqlDbType.VarChar)
        cmd1.Parameters.Clear()
        cmd1.Parameters.Add(param2)
        param2.Value = cmobile

        Dim param3 As New SqlParameter("@name", SqlDbType.VarChar)
        cmd1.Parameters.Add(param3)
        param3.Value = uname

        Dim result As Object

        Try
            scon.Open()
            result = cmd1.ExecuteScalar()

            scon.Close()
        Catch ex As Exception
            flag = 1
        End Try


        Dim cn As SqlConnection
        Dim cmd As Object
        Dim dr As SqlDataReader
        otpread = ""

        cn = New SqlConnection
        cn.ConnectionString = CN15
        If LoginForm1.UsernameTextBox.Text <> "SOLRENOR" Then
            cmd = New SqlCommand("select otp from sovereignotps where datediff(d,validtill,getdate())=0 and replace(username,' ','') in (select username+'-'+sname from [192.168.182.11,21443].[sovereign].[dbo].[passpass] where username=@username)", cn)
        Else
            cmd = New SqlCommand("select otp from sovereignotps where datediff(d,validtill,getdate())=0 and replace(username,' ','') in (select username+'-'+sname from [PassPass] where username=@username)", cn)
        End If
        cmd.Parameters.AddWithValue("@username", LoginForm1.UsernameTextBox.Text)
        cn.Open()
        dr = cmd.ExecuteReader()
        dr.Read()


        otpread = ""
        Try
            otpread = dr(0).ToString
            ' Unlike sendotp1, a procedure failure (1) is kept even after a successful read.
            If flag <> 1 Then flag = 3
        Catch ex As Exception
            flag = 2
        End Try
        dr.Close()
        cn.Close()


        Return flag
    End Function


    Private Sub otpscreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first so an invalid login leaves no values from an earlier run.
        uname = ""
        cmobile = ""
        cmail = ""
        otpread = ""
        Dim cn As SqlConnection
        Dim cmd As Object
        Dim dr As SqlDataReader

        ' Each value goes through QuoteLiteral; only rows with active=1 and admissions=1 count as
        ' a valid login.
        mastersql("Select * from passpass where userName='" & QuoteLiteral(LoginForm1.UsernameTextBox.Text) & "' and password='" & QuoteLiteral(LoginForm1.PasswordTextBox.Text) & "' and active=1 and admissions=1", "PassPass")

        If dsMaster.Tables(0).Rows.Count > 0 Then
            cmobile = dsMaster.Tables(0).Rows(0).Item("candidatemobile").ToString
            uname = dsMaster.Tables(0).Rows(0).Item("username").ToString + "-" + dsMaster.Tables(0).Rows(0).Item("sname").ToString
            cmail = dsMaster.Tables(0).Rows(0).Item("candidatemailid").ToString

            Dim otc As Object
            cn = New SqlConnection
            cn.ConnectionString = CN15
            ' Here the linked-server passpass is used for every username, unlike the send
            ' functions.
            cmd = New SqlCommand("select count(*) from sovereignotps where datediff(d,validtill,getdate())=0 and replace(username,' ','') in (select username+'-'+sname from [192.168.182.11,21443].[sovereign].[dbo].[passpass] where username=@username)", cn)
            cmd.Parameters.AddWithValue("@username", LoginForm1.UsernameTextBox.Text)
            cn.Open()
            dr = cmd.ExecuteReader()
            dr.Read()
            otc = dr(0).ToString
            dr.Close()
            cn.Close()
            ' Val turns the count text into a number; count(*) always returns one row.
            If Val(otc) > 0 Then
                If cn.State = ConnectionState.Open Then cn.Close()
                ' This match uses uname exactly, with no spaces removed, so a row counted above
                ' can still be missed here.
                cmd = New SqlCommand("SELECT otp from sovereignotps where username=@uname and  datediff(d,validtill,getdate())=0 ", cn)
                cmd.Parameters.AddWithValue("@uname", uname)
                cn.Open()
                dr = cmd.ExecuteReader()
                dr.Read()

                ' With no row, dr(0) throws: otpval becomes 3 and the Sub exits after Finally
                ' closes the reader and connection, with the groups left as they were.
                Try
                    otpread = dr(0).ToString

                Catch ex As Exception
                    otpval = 3
                    Exit Sub
                Finally
                    dr.Close()
                    cn.Close()
                End Try
                GroupBox2.Visible = True
                GroupBox1.Visible = False
            Else
                GroupBox1.Visible = True
                GroupBox2.Visible = False
            End If
        Else
            MsgBox("Invalid user/Password.")
            Me.Close()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value stays inside a SQL string literal, e.g. O'Neil becomes
    ''' O''Neil; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function QuoteLiteral(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Blank input does nothing; the trimmed text must equal otpread exactly, and otpread
        ' itself is not trimmed.
        If Trim(Totp.Text) <> "" Then
            If Trim(Totp.Text) = otpread Then
                otpval = 1
                LoginForm1.checkpass1()
                Me.Close()
            Else
                MsgBox("OTP mismatch.")
            End If
        Else

        End If


    End Sub


End Class
