Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Net
Imports System.Net.NetworkInformation
''' <summary>
''' Gates entry to the timetable module by checking this machine's network adapters, then signing
''' the user in against the passpass table and showing Mainfrm. Login_Load finds a qualifying
''' adapter address; a launch with command-line arguments logs in at once through login2012, which
''' also checks versions with checkupdate, while a manual launch is allowed only on three fixed
''' adapter addresses and waits for cmdLogin_Click. Both login paths run the same three queries in
''' order, hide this form, show Mainfrm, then call Assign to enable Mainfrm's menus from the
''' Security table. Closing this form ends the whole program, so after a login it is hidden, not
''' closed.
''' </summary>
Public Class Login

    Dim AcType As String
    Public conn As String = CN1
    Dim conn1 As String = CN5
    ''' <summary>
    ''' End stops the whole application, not just this form, so any Me.Close here (as in
    ''' checkupdate) exits the program.
    ''' </summary>
    Private Sub Login_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        End

    End Sub

    ''' <summary>
    ''' Picks an adapter address for the machine check and then chooses automatic or manual login.
    ''' </summary>
    Private Sub Login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cur_mac As String = ""
        Dim macHost As Object = ""

        Dim nics() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces
        Dim nic As NetworkInterface = Nothing
        Dim ipaddress As String

        ' Each qualifying adapter overwrites macHost, so the last one in the enumeration order
        ' wins.
        For Each nic In nics
            cur_mac = nic.GetPhysicalAddress.ToString
            If nic.NetworkInterfaceType = NetworkInterfaceType.GigabitEthernet Or nic.NetworkInterfaceType = NetworkInterfaceType.Ethernet Or nic.NetworkInterfaceType = NetworkInterfaceType.Ethernet3Megabit Or nic.NetworkInterfaceType = NetworkInterfaceType.FastEthernetFx Or _
                    nic.NetworkInterfaceType = NetworkInterfaceType.FastEthernetT Or nic.NetworkInterfaceType = NetworkInterfaceType.Ppp Then
                ' PPP adapters only have their unicast addresses scanned, and nothing in that
                ' branch sets macHost, so only the listed Ethernet kinds can make the machine
                ' pass.
                If nic.NetworkInterfaceType = NetworkInterfaceType.Ppp Then
                    For Each ip As IPAddressInformation In nic.GetIPProperties.UnicastAddresses
                        ipaddress = ip.Address.ToString
                        If InStr(ipaddress, "203.0.113.") > 0 Then

                        End If
                    Next
                Else
                    ' An empty address and two fixed values are skipped, so an adapter reporting
                    ' only those leaves macHost empty.
                    If cur_mac <> "" And Trim(cur_mac) <> "00000000000000E0" And Trim(cur_mac) <> "020054554E01" Then
                        macHost = cur_mac

                    End If
                End If

            End If

        Next
        ' No qualifying Ethernet adapter means the program shows a message and ends before any
        ' login is offered.
        If macHost = "" Then
            MsgBox("Sorry this machine is not authorised. contact Ixretor.")
            End
        End If

        ' Element 0 is the program path, so a launch with arguments expects four after it: login
        ' name, password, critical version and non-critical version. The two version values are
        ' what checkupdate later compares against the release table.
        If Environment.GetCommandLineArgs.Length > 1 Then
            txtLogin.Text = Environment.GetCommandLineArgs(1)
            txtPass.Text = Environment.GetCommandLineArgs(2)
            CritUpdt = Environment.GetCommandLineArgs(3)
            NoncritUpdt = Environment.GetCommandLineArgs(4)
            login2012()
        Else
            ' Without arguments, only these three adapter addresses may continue to the manual
            ' login form; any other machine is told not to run the program directly and it ends.
            If macHost = "02000000A001" Or macHost = "02000000A002" Or macHost = "02000000A003" Then
            Else
                MsgBox("Please avoid directly executing this exe.")
                End
            End If
        End If
    End Sub
    ''' <summary>
    ''' Command-line login: same three checks as cmdLogin_Click, plus the version check before
    ''' Mainfrm is filled in. The first query only tells a wrong username or password apart from an
    ''' inactive account. The second adds Active='1'. The third adds TimeTable='1' for access to
    ''' this module. Each failure gives its own message.
    ''' </summary>
    Private Sub login2012()
        If txtLogin.Text <> "" And txtPass.Text <> "" Then

            Dim CNCheck As New SqlConnection
            CNCheck.ConnectionString = CN2
            Dim CheckStr As String = "select distinct centres from passpass where username=@username and Password=@password"
            Dim cmd As New SqlCommand(CheckStr, CNCheck)
            cmd.Parameters.AddWithValue("@username", txtLogin.Text)
            cmd.Parameters.AddWithValue("@password", txtPass.Text)
            CNCheck.Open()
            Dim rsCheck As SqlDataReader = cmd.ExecuteReader
            ' HasRows is read before the reader and connection close, so the result survives the
            ' cleanup.
            Dim checkHasRows As Boolean = rsCheck.HasRows
            rsCheck.Close()
            CNCheck.Close()
            If checkHasRows Then

                Dim CNCheckpass As New SqlConnection
                CNCheckpass.ConnectionString = CN2
                Dim Checkpass As String = "select distinct centres as CNT from passpass where username=@username and Password=@password and Active='1'"
                Dim cmd1 As New SqlCommand(Checkpass, CNCheckpass)
                cmd1.Parameters.AddWithValue("@username", txtLogin.Text)
                cmd1.Parameters.AddWithValue("@password", txtPass.Text)

                CNCheckpass.Open()
                Dim rsCheckpass As SqlDataReader = cmd1.ExecuteReader
                Dim checkpassHasRows As Boolean = rsCheckpass.HasRows
                rsCheckpass.Close()
                CNCheckpass.Close()
                If checkpassHasRows Then
                    Dim CNCheckEAppr As New SqlConnection
                    CNCheckEAppr.ConnectionString = CN2
                    Dim CheckEAppr As String = "select distinct centres  from passpass where username=@username and Password=@password and Active='1' AND TimeTable='1'"
                    Dim cmdEAppr As New SqlCommand(CheckEAppr, CNCheckEAppr)
                    cmdEAppr.Parameters.AddWithValue("@username", txtLogin.Text)
                    cmdEAppr.Parameters.AddWithValue("@password", txtPass.Text)
                    CNCheckEAppr.Open()
                    Dim rsCheckEAppr As SqlDataReader = cmdEAppr.ExecuteReader
                    If rsCheckEAppr.HasRows Then
                        ' If either stored version differs from the one passed on the command
                        ' line, checkupdate shows the updater and closes this form, which ends the
                        ' program before the user reaches Mainfrm.
                        checkupdate()
                        Mainfrm.txtLogby.Text = txtLogin.Text

                        ' When the user has several centres, each row overwrites txtCC, so the
                        ' last centre read is the one kept.
                        While rsCheckEAppr.Read()
                            Mainfrm.txtCC.Text = rsCheckEAppr(0)
                        End While
                        rsCheckEAppr.Close()
                        CNCheckEAppr.Close()
                        Me.Hide()

                        ' txtCC is locked after it is filled, so the user cannot change the centre
                        ' taken from the login row.
                        Mainfrm.Show()
                        Mainfrm.txtCC.Enabled = False
                    Else
                        MsgBox("Sorry, You are not authorised to enter into TimeTable Module.")
                        rsCheckEAppr.Close()
                        CNCheckEAppr.Close()
                        Exit Sub
                    End If
                    ' Reached only on success, because the failing branch exits first. Menus are
                    ' set after Mainfrm is already visible.
                    Assign()
                Else
                    MsgBox("Sorry, You are not yet Activated. Please Contact our Administrator.")
                    txtLogin.Focus()
                End If
            Else
                MsgBox("Please Check your Username And password")
                txtLogin.Focus()
            End If
        Else
            MsgBox("Username And password are Mandatory.")
            txtLogin.Focus()
        End If


    End Sub
    ''' <summary>
    ''' Loads the 'Academics' row of the release table through tempsql into dsMasterR's "rel" table.
    ''' It compares criticalver with CritUpdt and noncriticalver with NoncritUpdt. Example:
    ''' criticalver 5 against CritUpdt "4" differs, so only the critical group is shown in the
    ''' updater. When both differ, the critical check runs first and its Me.Close ends the program.
    ''' With no release row, or both columns null, it returns False and shows nothing. The
    ''' non-critical result overwrites the critical one in the return value, which login2012 does
    ''' not read.
    ''' </summary>
    Private Function checkupdate() As Boolean
        Dim strnavversion As Object = False
        '///For Softwares those have Autoupdation Functionality
        tempsql("Select * from release where softname='Academics'", "rel")
        If dsMasterR.Tables("rel").Rows.Count > 0 Then
            'getting current version
            If Not IsDBNull(dsMasterR.Tables("rel").Rows(0).Item("criticalver")) Then
                ' The Object column value is compared with the String through VB's late-bound
                ' comparison.
                If dsMasterR.Tables("rel").Rows(0).Item("criticalver") = CritUpdt Then
                    strnavversion = True
                Else
                    strnavversion = False
                    updater.gpcritical.Visible = True
                    updater.gpnoncritical.Visible = False
                    ' Modal, so the user has the updater before the close below ends the program.
                    updater.ShowDialog()
                    Me.Close()

                End If
            End If
            If Not IsDBNull(dsMasterR.Tables("rel").Rows(0).Item("noncriticalver")) Then
                If dsMasterR.Tables("rel").Rows(0).Item("noncriticalver") = NoncritUpdt Then
                    strnavversion = True
                Else
                    strnavversion = False
                    updater.gpnoncritical.Visible = True
                    updater.gpcritical.Visible = False
                    updater.ShowDialog()
                    Me.Close()

                End If
            End If
        Else
        End If
        If strnavversion = True Then
            Return strnavversion
        Else
            Return strnavversion
        End If
    End Function
    ''' <summary>
    ''' Manual login: the same three queries as login2012 but with no version check, because
    ''' CritUpdt and NoncritUpdt are set only from the command line.
    ''' </summary>
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click

        If txtLogin.Text <> "" And txtPass.Text <> "" Then

            Dim CNCheck As New SqlConnection
            CNCheck.ConnectionString = CN2
            Dim CheckStr As String = "select distinct centres from passpass where username=@username and Password=@password"
            Dim cmd As New SqlCommand(CheckStr, CNCheck)
            cmd.Parameters.AddWithValue("@username", txtLogin.Text)
            cmd.Parameters.AddWithValue("@password", txtPass.Text)
            CNCheck.Open()
            Dim rsCheck As SqlDataReader = cmd.ExecuteReader
            Dim checkHasRows As Boolean = rsCheck.HasRows
            rsCheck.Close()
            CNCheck.Close()
            If checkHasRows Then

                Dim CNCheckpass As New SqlConnection
                CNCheckpass.ConnectionString = CN2
                Dim Checkpass As String = "select distinct centres as CNT from passpass where username=@username and Password=@password and Active='1'"
                Dim cmd1 As New SqlCommand(Checkpass, CNCheckpass)
                cmd1.Parameters.AddWithValue("@username", txtLogin.Text)
                cmd1.Parameters.AddWithValue("@password", txtPass.Text)

                CNCheckpass.Open()
                Dim rsCheckpass As SqlDataReader = cmd1.ExecuteReader
                Dim checkpassHasRows As Boolean = rsCheckpass.HasRows
                rsCheckpass.Close()
                CNCheckpass.Close()
                If checkpassHasRows Then
                    Dim CNCheckEAppr As New SqlConnection
                    CNCheckEAppr.ConnectionString = CN2
                    Dim CheckEAppr As String = "select distinct centres  from passpass where username=@username and Password=@password and Active='1' AND TimeTable='1'"
                    Dim cmdEAppr As New SqlCommand(CheckEAppr, CNCheckEAppr)
                    cmdEAppr.Parameters.AddWithValue("@username", txtLogin.Text)
                    cmdEAppr.Parameters.AddWithValue("@password", txtPass.Text)
                    CNCheckEAppr.Open()
                    Dim rsCheckEAppr As SqlDataReader = cmdEAppr.ExecuteReader
                    If rsCheckEAppr.HasRows Then
                        Mainfrm.txtLogby.Text = txtLogin.Text

                        While rsCheckEAppr.Read()
                            Mainfrm.txtCC.Text = rsCheckEAppr(0)
                        End While
                        rsCheckEAppr.Close()
                        CNCheckEAppr.Close()
                        Me.Hide()

                        Mainfrm.Show()
                        Mainfrm.txtCC.Enabled = False
                    Else
                        MsgBox("Sorry, You are not authorised to enter into TimeTable Module.")
                        rsCheckEAppr.Close()
                        CNCheckEAppr.Close()
                        Exit Sub
                    End If
                    Assign()
                Else
                    MsgBox("Sorry, You are not yet Activated. Please Contact our Administrator.")
                    txtLogin.Focus()
                End If
            Else
                MsgBox("Please Check your Username And password")
                txtLogin.Focus()
            End If
        Else
            MsgBox("Username And password are Mandatory.")
            txtLogin.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Runs one count(*) per rights code against Security for the logged-in user and enables each
    ''' related Mainfrm menu item when the count is above zero. Queries go through three paths:
    ''' direct readers on fresh connections, mastersql1_1 into dsMaster1_1, and mastersql1_2 into
    ''' dsMaster1_2.
    ''' </summary>
    Sub Assign()
        Dim CRTMRgTT As Integer
        Dim CRTMRgAtt As Integer
        Dim CRTTimeTable As Integer
        Dim reader6 As SqlClient.SqlDataReader
        Dim reader8 As SqlClient.SqlDataReader
        Dim cmd3 As SqlClient.SqlCommand
        Dim Querystr As String
        Dim QueryAttend As String
        Dim Querystud As String
        Dim QueryFaculty As String
        Dim QueryStaffTrans As String
        Dim CmdStaffTrans As SqlClient.SqlCommand
        Dim reader5 As SqlClient.SqlDataReader
        Dim cmd4 As SqlClient.SqlCommand
        Dim CN22 As New SqlConnection
        Dim CN33 As New SqlConnection
        Dim CN4 As New SqlConnection
        CN22.ConnectionString = CN2
        ' The login text is put straight into the SQL strings below, so each single quote is
        ' doubled to keep the string literal intact.
        Dim userId As String = Replace(txtLogin.Text, "'", "''")

        '---------------------------------TimeTable Management------------------------------------
        Querystr = "select count(*) as CNT from Security where userid='" & userId & "' and Rights='TTM'"

        cmd3 = New SqlClient.SqlCommand(Querystr, CN22)

        CN22.Open()
        reader5 = cmd3.ExecuteReader
        ' count(*) returns one row, so the loop assigns once. A user with no matching rows gets 0
        ' and the item is disabled.
        While reader5.Read()
            CRTTimeTable = reader5(0)
        End While
        If CRTTimeTable > 0 Then
            Mainfrm.TimeTableManagementToolStripMenuItem.Enabled = True
        Else
            Mainfrm.TimeTableManagementToolStripMenuItem.Enabled = False
        End If
        CN22.Close()
        '------------------------------Attendance--------------------------------------
        CN33.ConnectionString = CN2

        QueryAttend = "select count(*) as CNT from Security where userid='" & userId & "' and Rights='TCM'"
        cmd4 = New SqlClient.SqlCommand(QueryAttend, CN33)
        CN33.Open()
        reader6 = cmd4.ExecuteReader
        While reader6.Read()
            CRTMRgAtt = reader6(0)
        End While
        If CRTMRgAtt > 0 Then
            ' One rights code controls four attendance-related menu items together.
            Mainfrm.AttendanceEntryToolStripMenuItem1.Enabled = True
            Mainfrm.ClassRearrangedToolStripMenuItem1.Enabled = True
            Mainfrm.ClassStartingLateToolStripMenuItem.Enabled = True
            Mainfrm.AttendanceNotEnteredReportToolStripMenuItem.Enabled = True
        Else
            Mainfrm.AttendanceEntryToolStripMenuItem1.Enabled = False
            Mainfrm.ClassRearrangedToolStripMenuItem1.Enabled = False
            Mainfrm.ClassStartingLateToolStripMenuItem.Enabled = False
            Mainfrm.AttendanceNotEnteredReportToolStripMenuItem.Enabled = False
        End If
        reader6.Close()
        CN33.Close()

        '----CRT for Transfer Centre
        Dim CRTTOCen As Integer
        Dim QueryToCen As String

        QueryToCen = "select count(*) as CNT from Security where userid='" & userId & "' and Rights='TFB'"
        ' mastersql1_1 refills dsMaster1_1, and Tables(0) is read at once before the next call
        ' replaces it.
        mastersql1_1(QueryToCen, "Security")
        If dsMaster1_1.Tables(0).Rows.Count > 0 Then
            ' The count is turned into a string and then implicitly back to Integer.
            CRTTOCen = dsMaster1_1.Tables(0).Rows(0).Item(0).ToString
            If CRTTOCen > 0 Then
                Mainfrm.ToCentreToolStripMenuItem.Enabled = True
            Else
                Mainfrm.ToCentreToolStripMenuItem.Enabled = False
            End If
        End If

        Dim CRTTONat As Integer
        Dim QueryToNat As String
        QueryToNat = "select count(*) as CNT from Security where userid='" & userId & "' and Rights='TEF'"
        mastersql1_1(QueryToNat, "Security")
        If dsMaster1_1.Tables(0).Rows.Count > 0 Then
            CRTTONat = dsMaster1_1.Tables(0).Rows(0).Item(0).ToString
            If CRTTONat > 0 Then
                Mainfrm.ToNationalAOToolStripMenuItem.Enabled = True
            Else
                Mainfrm.ToNationalAOToolStripMenuItem.Enabled = False
            End If
        End If

        '-------------------------------------FACULTY----------------------------------------
        Dim CRTFAC As Integer
        QueryFaculty = "select count(*) as CNT from Security where userid='" & userId & "' and Rights='TFM'"
        mastersql1_1(QueryFaculty, "Security")
        If dsMaster1_1.Tables(0).Rows.Count > 0 Then
            CRTFAC = dsMaster1_1.Tables(0).Rows(0).Item(0).ToString
            If CRTFAC > 0 Then
                Mainfrm.FacultyManagementToolStripMenuItem.Enabled = True
            Else
                Mainfrm.FacultyManagementToolStripMenuItem.Enabled = False
            End If
        End If
        '-------------------------------------STUDENT----------------------------------------
        Dim CRTSTUD As Integer
        Querystud = "select count(*) as CNT from Security where userid='" & userId & "' and Rights='TSM'"
        ' The student check goes through mastersql1_2 and dsMaster1_2 instead of the shared
        ' dsMaster1_1.
        mastersql1_2(Querystud, "Security")
        If dsMaster1_2.Tables(0).Rows.Count > 0 Then
            CRTSTUD = dsMaster1_2.Tables(0).Rows(0).Item(0).ToString
            If CRTSTUD > 0 Then
                Mainfrm.StudentManagementToolStripMenuItem.Enabled = True
            Else
                Mainfrm.StudentManagementToolStripMenuItem.Enabled = False
            End If
        End If
        '-------------------------------------------------------------------------------------
        '-----------------------------------------------STAFF TRANSFER
        CN4.ConnectionString = CN2
        QueryStaffTrans = "select count(*) as CNT from Security where userid='" & userId & "' and Rights='TST'"
        CmdStaffTrans = New SqlClient.SqlCommand(QueryStaffTrans, CN4)
        CN4.Open()
        reader8 = CmdStaffTrans.ExecuteReader
        While reader8.Read()
            ' The count is compared inside the read loop, and the single count(*) row sets the
            ' item once.
            If reader8.Item(0) > 0 Then
                Mainfrm.StaffTransferToolStripMenuItem.Enabled = True
            Else
                Mainfrm.StaffTransferToolStripMenuItem.Enabled = False
            End If
        End While
        reader8.Close()
        CN4.Close()
        '-----------------------------------------------------------------
        '-------------------------------ecampaign-----------------------
        Dim QueryECamp As String
        QueryECamp = "select count(*) as CNT from Security where userid='" & userId & "' and Rights='TED'"
        mastersql1_1(QueryECamp, "Security")
        If dsMaster1_1.Tables(0).Rows.Count > 0 Then
            ' CRTMRgTT is reused here for the last rights code; its value is not read anywhere
            ' else.
            CRTMRgTT = dsMaster1_1.Tables(0).Rows(0).Item(0).ToString
            If CRTMRgTT > 0 Then
                Mainfrm.ECampaignToolStripMenuItem.Enabled = True
            Else
                Mainfrm.ECampaignToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' End exits the whole application, as closing the form does.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        End
    End Sub

    Private Sub txtLogin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLogin.KeyPress
        ' Enter (character 13) moves focus to the next tab-stop control, wrapping around, instead
        ' of submitting the login.
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub

    Private Sub txtPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Shown fires after Load, and the form becomes visible after Load even though login2012 hid
    ''' it. With arguments it is hidden again here so only Mainfrm stays on screen.
    ''' </summary>
    Private Sub Login_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Environment.GetCommandLineArgs.Length > 1 Then
            Me.Hide()
        Else

        End If
    End Sub
End Class
