' Gates the enrollment login behind the machine's network adapters and a centre code stored in the
' registry, then checks credentials and the application version against the database. Load picks a
' qualifying Ethernet adapter address and ends the process if none exists. It then reads the
' centre code into penr.DEFAULTRCCODE and either logs in automatically from command-line arguments
' or waits for the login button. flogin sends the user, password and centre code to a stored
' procedure, records the user in penr, opens Eform1, and ends the process if the database reports
' a different version. testwac is a separate digit-scrambling routine that reports its
' intermediate and final results in message boxes.
Imports Microsoft.Win32


Public Class fLogin
    ''' <summary>
    ''' Turns a fixed 13-digit string into a new digit string in three stages. Each digit is
    ''' subtracted from a constant, the results are paired by a parity rule into six parts, and the
    ''' digits 0 and 1 are stripped from the joined parts.
    ''' </summary>
    Private Sub testwac()
        Dim txt As String
        Dim wo1, wo2, wo3, wo4, w1, w2, w3, w4, w5, w6, w7, w8, w9 As String
        txt = "1151161570147"
        ' Each position is subtracted from 9, except positions 10, 11 and 12, which use 1, 7 and
        ' 3. So w1, wo2 and wo3 can go negative; for example, a digit 5 at position 10 gives -4.
        ' Str adds a leading space to non-negative results, which Val ignores.
        wo1 = Str(9.0# - Val(Mid(txt, 1, 1)))
        w9 = Str(9.0# - Val(Mid(txt, 2, 1)))
        w8 = Str(9.0# - Val(Mid(txt, 3, 1)))
        w7 = Str(9.0# - Val(Mid(txt, 4, 1)))
        w6 = Str(9.0# - Val(Mid(txt, 5, 1)))
        w5 = Str(9.0# - Val(Mid(txt, 6, 1)))
        w4 = Str(9.0# - Val(Mid(txt, 7, 1)))
        w3 = Str(9.0# - Val(Mid(txt, 8, 1)))
        w2 = Str(9.0# - Val(Mid(txt, 9, 1)))
        w1 = Str(1.0# - Val(Mid(txt, 10, 1)))

        wo2 = Str(7.0# - Val(Mid(txt, 11, 1)))
        wo3 = Str(3.0# - Val(Mid(txt, 12, 1)))
        wo4 = Str(9.0# - Val(Mid(txt, 13, 1)))


        ' Shows the complemented digits in their reassembled order, before pairing.
        MsgBox(wo1 & w9 & w8 & w7 & w6 & w5 & w4 & w3 & w2 & w1 & wo2 & wo3 & wo4)

        Dim st As String
        'odd+odd
        'even+even
        Dim para1, para2, para3, para4, para5, para6 As String
        ' Each of the six blocks below combines two digits. Both even gives their absolute
        ' difference, both odd gives their sum, and mixed gives the first plus twice the second.
        ' For example, 2 and 6 give 4, 3 and 5 give 8, and 3 and 4 give 11. Clearing st here makes
        ' two equal even digits yield 0 in the first block.
        st = ""
        If (Val(wo2) Mod 2 = 0 And Val(w4) Mod 2 = 0) Then
            If (Val(wo2) - Val(w4) > 0) Then
                st = Str(Val(wo2) - Val(w4))
            End If
            If (Val(wo2) - Val(w4) < 0) Then
                st = Str(-1.0# * (Val(wo2) - Val(w4)))
            End If

        Else
            If (Val(wo2) Mod 2 <> 0 And Val(w4) Mod 2 <> 0) Then
                st = Str(Val(wo2) + Val(w4))

            Else
                st = Str(Val(wo2) + 2.0# * Val(w4))

            End If
        End If
        ' A third digit is added to the pair result; with st = 4 and wo4 = 3, para1 is 7.
        para1 = Str(Val(st) + Val(wo4))
        MsgBox("Pass1 " & para1)


        If (Val(wo1) Mod 2 = 0 And Val(w2) Mod 2 = 0) Then
            If (Val(wo1) - Val(w2) > 0) Then
                st = Str(Val(wo1) - Val(w2))
            End If
            If (Val(wo1) - Val(w2) < 0) Then
                st = Str(-1.0# * (Val(wo1) - Val(w2)))
            End If

        Else
            If (Val(wo1) Mod 2 <> 0 And Val(w2) Mod 2 <> 0) Then
                st = Str(Val(wo1) + Val(w2))

            Else
                st = Str(Val(wo1) + 2.0# * Val(w2))

            End If
        End If
        para2 = Str(Val(st) + Val(wo2))

        If (Val(w9) Mod 2 = 0 And Val(w5) Mod 2 = 0) Then
            If (Val(w9) - Val(w5) > 0) Then
                st = Str(Val(w9) - Val(w5))
            End If
            If (Val(w9) - Val(w5) < 0) Then
                st = Str(-1.0# * (Val(w9) - Val(w5)))
            End If

        Else
            If (Val(w9) Mod 2 <> 0 And Val(w5) Mod 2 <> 0) Then
                st = Str(Val(w9) + Val(w5))

            Else
                st = Str(Val(w9) + 2.0# * Val(w5))

            End If
        End If
        para3 = Str(Val(st) + Val(wo3))

        If (Val(w3) Mod 2 = 0 And Val(wo4) Mod 2 = 0) Then
            If (Val(w3) - Val(wo4) > 0) Then
                st = Str(Val(w3) - Val(wo4))
            End If
            If (Val(w3) - Val(wo4) < 0) Then
                st = Str(-1.0# * (Val(w3) - Val(wo4)))
            End If

        Else
            If (Val(w3) Mod 2 <> 0 And Val(wo4) Mod 2 <> 0) Then
                st = Str(Val(w3) + Val(wo4))

            Else
                st = Str(Val(w3) + 2.0# * Val(wo4))

            End If
        End If
        para4 = Str(Val(st) + Val(wo4))

        If (Val(w8) Mod 2 = 0 And Val(w7) Mod 2 = 0) Then
            If (Val(w8) - Val(w7) > 0) Then
                st = Str(Val(w8) - Val(w7))
            End If
            If (Val(w8) - Val(w7) < 0) Then
                st = Str(-1.0# * (Val(w8) - Val(w7)))
            End If

        Else
            If (Val(w8) Mod 2 <> 0 And Val(w7) Mod 2 <> 0) Then
                st = Str(Val(w8) + Val(w7))

            Else
                st = Str(Val(w8) + 2.0# * Val(w7))

            End If
        End If
        para5 = Str(Val(st) + Val(wo3))

        If (Val(wo3) Mod 2 = 0 And Val(w6) Mod 2 = 0) Then
            If (Val(wo3) - Val(w6) > 0) Then
                st = Str(Val(wo3) - Val(w6))
            End If
            If (Val(wo3) - Val(w6) < 0) Then
                st = Str(-1.0# * (Val(wo3) - Val(w6)))
            End If

        Else
            If (Val(wo3) Mod 2 <> 0 And Val(w6) Mod 2 <> 0) Then
                st = Str(Val(wo3) + Val(w6))

            Else
                st = Str(Val(wo3) + 2.0# * Val(w6))

            End If
        End If
        para6 = Str(Val(st) + Val(wo2))

        ' Trim drops the leading space Str puts on non-negative values before the six parts and w1
        ' are joined.
        st = Trim(para1) & Trim(para2) & Trim(para3) & Trim(para4) & Trim(para5) & Trim(para6) & Trim(w1)
        ' Removes every 0 and 1 character, so a part such as 10 or 11 disappears entirely and 12
        ' contributes only 2.
        st = Replace(st, "0", "")
        st = Replace(st, "1", "")
        MsgBox(st)
    End Sub
    Private Sub fLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim aa As String = ""
        Dim adr As String
        Dim nics() As Net.NetworkInformation.NetworkInterface  'All adaptors on this PC
        Dim nic As Net.NetworkInformation.NetworkInterface = Nothing  'The selected adaptor
        Dim x As Integer

        adr = ""
        nics = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces   'Load them up
        ' Every adapter is examined, and aa keeps the address of the last Ethernet-type adapter
        ' that passes the checks. The chosen address therefore depends on enumeration order.
        For x = 0 To nics.Length - 1
            nic = nics(x)
            adr = nic.GetPhysicalAddress.ToString
            If nic.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.GigabitEthernet Or nic.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ethernet Or nic.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ethernet3Megabit Or nic.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.FastEthernetFx Or nic.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.FastEthernetT Or nic.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ppp Then
                If nic.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ppp Then

                    For Each ip As Net.NetworkInformation.IPAddressInformation In nic.GetIPProperties().UnicastAddresses
                        Dim aaa As String = ip.Address.ToString
                        If InStr(aaa, "203.0.113.") > 0 Then
                        End If
                    Next
                Else
                    ' Skips adapters with no physical address, and also the two listed addresses.
                    If (adr <> "" And Trim(adr) <> "00000000000000E0" And Trim(adr) <> "020054554E01") Then
                        aa = adr
                    End If
                End If
            End If
        Next
        ' With no qualifying adapter, End stops the process immediately, before any form is shown.
        If (aa = "") Then
            MsgBox("Sorry you are not authorised.")
            End
        End If

        penr.DEFAULTRCCODE = ""
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim strVal As Object
        ' Reads the centre code from HKLM. When the key is missing, strVal stays Nothing, which
        ' compares equal to an empty string below, so the installation message is shown.
        regKey = Registry.LocalMachine.OpenSubKey("Software\Sovereign")
        If regKey IsNot Nothing Then
            strVal = regKey.GetValue("Centre")
            regKey.Close()
        End If
        If (Err().Number <> 0) Then
            strVal = ""
            Err().Number = 0
        End If
        If strVal <> "" Then penr.DEFAULTRCCODE = strVal
        If penr.DEFAULTRCCODE = "" Then

            MsgBox("Unable to find proper installation of Sovereing.")
            ' Exit Sub leaves the form open but penr.DEFAULTRCCODE empty, so any later login sends
            ' an empty centre code.
            Exit Sub

        End If
        ' Argument 0 is the executable path, so the user name and password come from arguments 1
        ' and 2. Supplying only one of them raises an index error, which is caught below and ends
        ' the process.
        If Environment.GetCommandLineArgs().Length > 1 Then

            Try

                Tuname.Text = Environment.GetCommandLineArgs(1)
                Tpass.Text = Environment.GetCommandLineArgs(2)
                ' Logs in once this form is on screen, as a typed login does.
                BeginInvoke(New MethodInvoker(AddressOf flogin))
            Catch ex As Exception
                MsgBox("Error in executing new enrollment module.")
                End
            End Try
            Exit Sub

        End If

        ' The form is restyled only for the four listed adapter addresses. Panel1 to Panel4 become
        ' 5-pixel border strips around a 600 by 300 area, and Panel5 is sized 584 by 282 inside
        ' them. The automatic-login path exits before reaching this.
        If aa = "90FBA610A3B2" Or aa = "00016C437B25" Or aa = "001E90B77360" Or aa = "8C89A5B9BA0D" Then

            Dim fheight, fwidth As Integer
            Dim bcolor, fcolor As Color
            fheight = 300
            fwidth = 600

            bcolor = Color.Gainsboro
            fcolor = Color.FromArgb(206, 0, 0)

            Panel1.Size = New Size(5, fheight)
            Panel1.BackColor = bcolor
            Panel2.Size = New Size(fwidth, 5)
            Panel2.BackColor = bcolor
            Panel3.Size = New Size(5, fheight)
            Panel3.BackColor = bcolor
            Panel4.Size = New Size(fwidth, 5)
            Panel4.BackColor = bcolor
            Panel5.Size = New Size(fwidth - 16, fheight - 18)
            GroupBox1.BackColor = Color.FromArgb(255, 204, 1)
            GroupBox1.ForeColor = Color.FromArgb(206, 0, 0)

        End If

    End Sub
    Private Sub Bclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bclose.Click
        Me.Close()
    End Sub
    Private Sub Blogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Blogin.Click
        flogin()
    End Sub
    Private Sub flogin()
        If (Tuname.Text <> "" And Tpass.Text <> "") Then
            Dim paramList(2) As SqlClient.SqlParameter
            paramList(0) = New SqlClient.SqlParameter("@userid", SqlDbType.NVarChar, 50)
            paramList(0).Direction = ParameterDirection.Input
            paramList(0).Value = Tuname.Text
            paramList(1) = New SqlClient.SqlParameter("@pass", SqlDbType.NVarChar, 50)
            paramList(1).Direction = ParameterDirection.Input
            paramList(1).Value = Tpass.Text
            paramList(2) = New SqlClient.SqlParameter("@centre", SqlDbType.NVarChar, 10)
            paramList(2).Direction = ParameterDirection.Input
            paramList(2).Value = penr.DEFAULTRCCODE
            Dim dt As New DataTable
            ' A first cell of 0 means rejection. An empty result table shows no message at all.
            dt = penr.enrcheck("sp_login", paramList)
            If (dt.Rows.Count > 0) Then
                If (dt.Rows(0).Item(0).ToString = "0") Then
                    MsgBox("Sorry! Authorisation failed.")
                Else
                    ' Shared state in penr is set before Eform1 is shown, so the new form can read
                    ' the user and screen name.
                    penr.DEFAULTUSER = Tuname.Text
                    penr.current_screen = "Enrollment"

                    Eform1.Show()
                    ' The fields are cleared only after a successful login, so a failed attempt
                    ' keeps what was typed.
                    Tuname.Text = ""
                    Tpass.Text = ""
                    penr.current_regno = ""
                    '12-12-15
                    Dim meversion_to_execute As String = "121215"
                    Dim serverversion_to_execute As String = "211111"
                    Dim paramList1(0) As SqlClient.SqlParameter
                    paramList1(0) = New SqlClient.SqlParameter("@softname", SqlDbType.NVarChar, 50)
                    paramList1(0).Direction = ParameterDirection.Input
                    paramList1(0).Value = "Admissions"
                    Dim dtversion As New DataTable
                    ' The version check runs after Eform1 is already open. If the first cell
                    ' differs from meversion_to_execute, the whole process ends with End. An empty
                    ' result skips the check, and the session continues.
                    dtversion = penr.enrcheck("ES_checkver", paramList1)
                    If (dtversion.Rows.Count > 0) Then
                        If (dtversion.Rows(0).Item(0) = meversion_to_execute) Then
                        Else
                            MsgBox("New update is available.  Please logout and login!")
                            End
                        End If
                    End If

                End If
            End If
        End If
    End Sub

End Class
