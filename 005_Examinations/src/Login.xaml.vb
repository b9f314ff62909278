Imports Microsoft.Win32
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net.NetworkInformation
Imports fmodule.DB
Imports System.ComponentModel

''' <summary>
''' Checks a user's credentials against stored procedures and, on success, sets session values
''' (login status, user label, centre codes) before opening the main window, but only when the
''' database release matches the expected version. On load, the form takes a machine identifier from
''' a wired adapter's physical address and ends the application if none qualifies. It then either
''' logs in at once from command-line arguments or, on a short list of known machines, sets the
''' version values and waits for manual entry. The Login button trims both fields and calls the same
''' login routine. InsertImage is separate: it reads a file into bytes and passes them, with a name
''' taken from the file path, to a given stored procedure.
''' </summary>
Public Class Login
    Dim WithEvents bw As New BackgroundWorker
    ''' <summary>
    ''' Any row returned by spLogin counts as success, and its first column is appended to the name,
    ''' e.g. "abc - " plus that column, to form defaultuser. On failure both fields are cleared,
    ''' Label3 is shown and the rotating label's angle changes.
    ''' </summary>
    Private Sub logine2012(ByVal uname, ByVal pass)
        Dim dat As New DataTable
        Dim s As New SqlClient.SqlCommand
        Dim p() As SqlParameter
        Dim p1 As SqlParameter
        ReDim p(1)
        p(0) = New SqlParameter("@user", uname)
        p(0).Direction = ParameterDirection.Input
        p(0).DbType = DbType.String
        s.Parameters.Add(p(0))

        p(1) = New SqlParameter("@pass", pass)
        p(1).Direction = ParameterDirection.Input
        p(1).DbType = DbType.String
        s.Parameters.Add(p(1))
        dat = getsdatap("spLogin", s)
        If dat.Rows.Count > 0 Then
            loginstatus = 1

            defaultuser = uname & " - " & dat.Rows(0)(0).ToString
            ' The centre code comes from the registry through ftext, or 0 when nothing usable is
            ' stored there.
            defaultsccode = ftext()
            ' The same command object is reused, so the previous parameters are removed before the
            ' next procedure is called with its own.
            s.Parameters.Clear()
            s.CommandText = Nothing
            p1 = New SqlParameter("@user", uname)
            s.Parameters.Add(p1)
            dat = getsdatap("spexam_centres", s)
            ' With no row for this user, the applicable centres fall back to the registry centre
            ' code.
            If dat.Rows.Count = 0 Then
                applicablecentres = defaultsccode
            Else
                applicablecentres = dat.Rows(0)(0).ToString
            End If
            s.Parameters.Clear()
            s.CommandText = Nothing
            p1 = New SqlParameter("@sc", defaultsccode)
            s.Parameters.Add(p1)
            dat = getsdatap("sp_scentre", s)
            ' When sp_scentre finds no entry, the centre code itself is used as the centre name.
            If dat.Rows.Count > 0 Then
                defaultcentre = dat.Rows(0)(0).ToString
            Else
                defaultcentre = defaultsccode
            End If
            s.Parameters.Clear()
            s.CommandText = Nothing
            ' The first column must equal critupdt, which comes from the third command-line
            ' argument or from the load handler. When sp_checkrelease returns no row, no window
            ' opens and the login form stays.
            dat = getsdata("sp_checkrelease")
            If dat.Rows.Count > 0 Then
                If dat.Rows(0)(0).ToString = critupdt Then
                    Dim l As New Window1
                    ' InStr matches anywhere in the name, so any user name containing one of these
                    ' substrings gets the NAOMenu shown.
                    If InStr(uname, "11188") > 0 Or InStr(uname, "11221") > 0 Or InStr(uname, "14204") > 0 Or InStr(uname, "14031") > 0 Then
                        l.NAOMenu.Visibility = Windows.Visibility.Visible
                    Else
                        l.NAOMenu.Visibility = Windows.Visibility.Hidden
                    End If
                    l.Show()
                Else
                    MsgBox("In correct version.")
                    Me.Close()
                End If
            End If
        Else
            UsernameTextBox.Text = ""
            PasswordTextBox.Password = ""
            UsernameTextBox.Focus()
            Label3.Visibility = Windows.Visibility.Visible
            ' At exactly 360 the angle resets to 0; any other value is set to -45.
            If Trans_RotatingLabel.Angle = 360 Then
                Trans_RotatingLabel.Angle = 0
            Else
                Trans_RotatingLabel.Angle = -45
            End If
        End If
    End Sub
    ''' <summary>
    ''' Under On Error Resume Next, a missing key makes rk.GetValue fail and obj becomes "". A
    ''' missing or empty value also fails the &lt;&gt; "" test, so the function returns 0.
    ''' </summary>
    Private Function ftext()
        Dim rk As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Sovereign")
        On Error Resume Next
        Dim obj As Object = rk.GetValue("Centre")
        If Err.Number <> 0 Then
            obj = ""
            Err.Number = 0
        End If
        If obj <> "" Then

            ftext = obj
            Exit Function
        End If
        ftext = 0
    End Function
    ''' <summary>
    ''' End stops the whole application at once.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        End
    End Sub
    ''' <summary>
    ''' Returns True only after ExecuteNonQuery completes. Any exception shows at most the first 120
    ''' characters of its text and returns False.
    ''' </summary>
    Public Function InsertImage(ByRef imgName As String, ByRef storedProc As String) As Boolean

        Try

            ' Make sure they've selected an image.
            If IsDBNull(imgName) Then
                MessageBox.Show("Please provide an image to save.")
                Exit Function
            Else

                Dim imgInfo As New System.IO.FileInfo(imgName)
                Dim imgLength As Long = imgInfo.Length

                Dim cs As String = CN3

                Using fs As New System.IO.FileStream(imgName.Trim, IO.FileMode.Open)

                    ' Create a byte array that will be used to read in the data from the stream.
                    Dim bytImage(Convert.ToInt32((imgLength - 1))) As Byte

                    ' Read the stream into the byte array.
                    fs.Read(bytImage, 0, CInt(imgLength))

                    Using objCN As New SqlConnection(cs)
                        Using objCmd As New SqlCommand
                            ' Open a database connection.
                            objCN.Open()

                            objCmd.Connection = objCN
                            objCmd.CommandType = CommandType.StoredProcedure
                            objCmd.CommandText = storedProc
                            objCmd.Parameters.AddWithValue("@image_data", bytImage)
                            Dim fname As String = imgName
                            ' Each pass removes everything up to and including the first
                            ' backslash. For example, "C:\pics\12345.jpg" becomes
                            ' "pics\12345.jpg", then "12345.jpg", and the next step yields "12345"
                            ' as @enrollmentno.
                            Do While InStr(fname, "\") > 0

                                fname = Replace(fname, fname.Substring(0, InStr(fname, "\")), "", 1, 1)
                            Loop

                            fname = Path.GetFileNameWithoutExtension(fname)
                            objCmd.Parameters.AddWithValue("@enrollmentno", fname)

                            ' Execute the command.
                            objCmd.ExecuteNonQuery()

                            InsertImage = True
                        End Using
                    End Using
                End Using
            End If

        Catch ex As SqlException
            ' Long exception texts are cut to 120 characters to keep the message box short.
            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)
                InsertImage = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))
                InsertImage = False
            End If

        Catch ex As Exception
            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)
                InsertImage = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))
                InsertImage = False
            End If

        End Try

    End Function
    ''' <summary>
    ''' Nothing happens unless both trimmed fields are non-empty.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        uname = Trim(UsernameTextBox.Text)
        pass = Trim(PasswordTextBox.Password)
        If Not uname = "" And Not pass = "" Then
            logine2012(uname, pass)
        End If
    End Sub
    Private Sub Window1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Window1.Loaded
        ' Resets the login status before any automatic login attempt below.
        loginstatus = 0
        Dim intf As NetworkInterface = Nothing
        Dim mac As String = ""

        ' Each qualifying adapter overwrites machineid, so the last one enumerated wins. PPP
        ' adapters are examined but never set it.
        For Each intf In NetworkInterface.GetAllNetworkInterfaces()
            mac = intf.GetPhysicalAddress.ToString
            If (intf.NetworkInterfaceType = NetworkInterfaceType.GigabitEthernet Or intf.NetworkInterfaceType = NetworkInterfaceType.Ethernet Or intf.NetworkInterfaceType = NetworkInterfaceType.Ethernet3Megabit Or intf.NetworkInterfaceType = NetworkInterfaceType.FastEthernetFx Or intf.NetworkInterfaceType = NetworkInterfaceType.FastEthernetT Or intf.NetworkInterfaceType = NetworkInterfaceType.Ppp) Then
                If intf.NetworkInterfaceType = NetworkInterfaceType.Ppp Then
                    For Each addr As IPAddressInformation In intf.GetIPProperties.UnicastAddresses
                        Dim ip As String = addr.Address.ToString
                        If InStr(ip, "203.0.113.") > 0 Then
                        End If
                    Next
                Else
                    ' Empty addresses and these two specific values are skipped.
                    If Not mac = "" And Not Trim(mac) = "00000000000000E0" And Not Trim(mac) = "020054554E01" Then
                        machineid = mac
                    End If
                End If
            End If
        Next
        ' With no qualifying adapter, the application ends after the message.
        If machineid = "" Then
            MsgBox("Sorry you are not authorised.")
            End
        End If
        ' Arguments 1 to 4 are read in order as user name, password, critical version and
        ' non-critical version, and login is attempted immediately.
        If Environment.GetCommandLineArgs.Length > 1 Then
            UsernameTextBox.Text = Environment.GetCommandLineArgs(1)
            PasswordTextBox.Password = Environment.GetCommandLineArgs(2)
            critupdt = Environment.GetCommandLineArgs(3)
            noncritupdt = Environment.GetCommandLineArgs(4)
            uname = Trim(UsernameTextBox.Text)
            pass = Trim(PasswordTextBox.Password)
            logine2012(uname, pass)
        Else
            ' Without arguments, only these machine identifiers may continue. They get fixed
            ' version values that sp_checkrelease must match for the main window to open.
            If machineid = "90FBA610A3B2" Or machineid = "00016C437B25" Or machineid = "001E90B77360" Or machineid = "8C89A5B9BA0D" Then
                critupdt = "290717"
                noncritupdt = "211111"
                UsernameTextBox.Focus()
            Else
                MsgBox("Please avoid directly executing this exe.")
                End
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hides the failure label as soon as the user edits the name.
    ''' </summary>
    Private Sub UsernameTextBox_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.TextChangedEventArgs) Handles UsernameTextBox.TextChanged

        Label3.Visibility = Windows.Visibility.Hidden
    End Sub

    Private Sub Window1_Loaded_1(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub
End Class
