Imports Microsoft.Win32
Imports System.Data.SqlClient
''' <summary>
''' The start of Sovereign Home, as 003's fLogin: an Ethernet adapter, the installation's centre in
''' HKLM\Software\Sovereign, then sp_login (user name and password, or the command line's
''' "user pass"). The row of sp_login also brings the user's rights, centres and account type.
''' Home hides this form when it is shown; the version check follows.
''' </summary>
Public Class login
    ''' <summary>
    ''' Keeps the physical address of an Ethernet-type adapter whose address is not empty and is not
    ''' one of two listed values. A later qualifying adapter overwrites an earlier one, so aa ends
    ''' up as the last one found.
    ''' </summary>
    Private Sub login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim aa As String = ""
        For Each nic As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            Dim adr As String = nic.GetPhysicalAddress.ToString
            Select Case nic.NetworkInterfaceType
                Case Net.NetworkInformation.NetworkInterfaceType.GigabitEthernet, Net.NetworkInformation.NetworkInterfaceType.Ethernet, Net.NetworkInformation.NetworkInterfaceType.Ethernet3Megabit, Net.NetworkInformation.NetworkInterfaceType.FastEthernetFx, Net.NetworkInformation.NetworkInterfaceType.FastEthernetT
                    If adr <> "" And Trim(adr) <> "00000000000000E0" And Trim(adr) <> "020054554E01" Then aa = adr
            End Select
        Next
        ' End stops the whole process at once; no form closing events run.
        If aa = "" Then
            MsgBox("Sorry you are not authorised.")
            End
        End If

        DEFAULTRCCODE = ""
        Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Sovereign")
        If regKey IsNot Nothing Then DEFAULTRCCODE = regKey.GetValue("Centre", "").ToString
        ' The form stays open with DEFAULTRCCODE empty and the command-line login is skipped. A
        ' typed login then sends an empty @centre.
        If DEFAULTRCCODE = "" Then
            MsgBox("Unable to find proper installation of Sovereing.")
            Exit Sub
        End If
        ' Argument 0 is the program path, 1 the user and 2 the password. With only one argument,
        ' reading index 2 throws, and the Catch ends the program.
        If Environment.GetCommandLineArgs().Length > 1 Then
            Try
                Tuname.Text = Environment.GetCommandLineArgs(1)
                Tpass.Text = Environment.GetCommandLineArgs(2)
                ' Logs in once this form is on screen, as a typed login does.
                BeginInvoke(New MethodInvoker(AddressOf flogin))
            Catch ex As Exception
                MsgBox("Error in executing Sovereign Home.")
                End
            End Try
        End If
    End Sub
    Private Sub Bclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bclose.Click
        Me.Close()
    End Sub
    Private Sub Blogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Blogin.Click
        flogin()
    End Sub
    Private Sub flogin()
        ' Both fields are required; otherwise the click does nothing, with no message.
        If Tuname.Text = "" Or Tpass.Text = "" Then Exit Sub
        Dim paramList(2) As SqlParameter
        paramList(0) = New SqlParameter("@userid", SqlDbType.NVarChar, 50)
        paramList(0).Value = Tuname.Text
        paramList(1) = New SqlParameter("@pass", SqlDbType.NVarChar, 50)
        paramList(1).Value = Tpass.Text
        paramList(2) = New SqlParameter("@centre", SqlDbType.NVarChar, 10)
        paramList(2).Value = DEFAULTRCCODE
        ' runproc clears paramList afterwards, so the array is not reused.
        Dim dt As DataTable = enrcheck("sp_login", paramList)
        ' An empty result returns silently, without the failure message.
        If dt.Rows.Count = 0 Then Exit Sub
        ' A first cell of "0" means refusal. A procedure error arrives as the "Error ..." row and
        ' is refused the same way.
        If dt.Rows(0).Item(0).ToString = "0" Or InStr(dt.Rows(0).Item(0).ToString, "Error") = 1 Then
            MsgBox("Sorry! Authorisation failed.")
            Exit Sub
        End If
        DEFAULTUSER = Tuname.Text
        ' The rights columns are read only when the row has at least four columns. An older result
        ' shape still logs in, keeping the earlier values.
        If dt.Columns.Count > 3 Then
            SPLR = dt.Rows(0).Item(1).ToString
            CENTRES = dt.Rows(0).Item(2).ToString
            ACTYPE = dt.Rows(0).Item(3).ToString
        End If
        current_screen = ""
        ' Home is shown before the version check, so a failed check below ends the program with
        ' Home already open.
        Home.Show()
        ' Clears the boxes so the typed credentials do not stay on the form.
        Tuname.Text = ""
        Tpass.Text = ""

        Dim paramList1(0) As SqlParameter
        paramList1(0) = New SqlParameter("@softname", SqlDbType.NVarChar, 50)
        paramList1(0).Value = "Admissions"
        ' ES_checkver is asked about "Admissions". Its first cell is compared with the build's
        ' constant; any other value, including an "Error ..." row, ends the process. An empty
        ' result skips the check.
        Dim dtversion As DataTable = enrcheck("ES_checkver", paramList1)
        If dtversion.Rows.Count > 0 AndAlso dtversion.Rows(0).Item(0).ToString <> "121215" Then
            MsgBox("New update is available.  Please logout and login!")
            End
        End If
    End Sub
End Class
