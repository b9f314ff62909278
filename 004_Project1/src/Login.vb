Imports System.Net.NetworkInformation

Namespace My

    ''' <summary>
    ''' The login of the program, before Form1 opens: this machine's network card gives
    ''' pmodule.MACHINEID (its MAC, hex without separators) and the user, the first of the two
    ''' command-line arguments the launcher passes (user and password, handed on to exampapers.exe
    ''' by the Exam Papers item), gives pmodule.regby ("USERID-name"). Form1_Load then checks the
    ''' user in the central security table.
    ''' </summary>
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            e.Cancel = Not LogIn(e.CommandLine)
        End Sub

        ''' <summary>Sets MACHINEID and regby; False (after telling why) when the program may not go on.</summary>
        Friend Shared Function LogIn(ByVal args As IList(Of String)) As Boolean
            pmodule.MACHINEID = NetworkCard()
            If pmodule.MACHINEID = "" Then
                MsgBox("Sorry you are not authorised.")
                Return False
            End If
            If args.Count < 2 Then
                MsgBox("Please avoid directly executing this exe.")
                Return False
            End If
            pmodule.regby = Trim(args(0)) & "-" & Environment.UserName
            Return True
        End Function

        ''' <summary>The MAC of the last Ethernet card, as 005's login reads it.</summary>
        Friend Shared Function NetworkCard() As String
            Dim mac As String = ""
            For Each intf As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                Select Case intf.NetworkInterfaceType
                    Case NetworkInterfaceType.GigabitEthernet, NetworkInterfaceType.Ethernet, NetworkInterfaceType.Ethernet3Megabit, NetworkInterfaceType.FastEthernetFx, NetworkInterfaceType.FastEthernetT
                        Dim m As String = intf.GetPhysicalAddress.ToString
                        If m <> "" And Trim(m) <> "00000000000000E0" And Trim(m) <> "020054554E01" Then mac = m
                End Select
            Next
            Return mac
        End Function
    End Class
End Namespace
