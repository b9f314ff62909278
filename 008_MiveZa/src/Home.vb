' Hosts the program's main window as a menu-driven shell, where most menu handlers swap one child
' form into Panel7 and dock it to fill the panel. On load it sizes the border panels from the
' first screen's bounds and shows the MIS menu only when global1.DEFAULTUSER contains a fixed
' code. It also asks the sp_Egetspls procedure whether the user's id prefix may open the Manager
' menu. Shared state lives in global1: DEFAULTUSER, current_AA, current_screen and htreldate are
' read or written here, and every database call goes through global1.enrcheck with a parameter
' array. Reprinting a hall ticket checks availability first, then mail status, and only then hands
' the number to the hallticket library.
Imports MiveZa.global1
Imports System.Data.SqlClient
Partial Public Class Home
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the login form once this window is first shown, so the two are never both on screen.
    ''' </summary>
    Private Sub Home_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        login.Visible = False
    End Sub
    ''' <summary>
    ''' Sizes the border panels from the first entry of Screen.AllScreens, which need not be the
    ''' primary screen. Assigning the Double products to Integer properties rounds them: a 1920x1080
    ''' screen gives Panel2 a height of 17 (from 17.28) and Panel3 and Panel4 a width of 15 (from
    ''' 15.36).
    ''' </summary>
    Private Sub adjustscreen()
        Dim screens() As Screen
        screens = Screen.AllScreens
        Dim height As Integer
        Dim width As Integer
        height = screens(0).Bounds.Height
        width = screens(0).Bounds.Width
        Panel1.Height = 0
        Panel2.Height = height * 0.016
        Panel3.Width = width * 0.008
        Panel4.Width = width * 0.008
        Me.BackColor = Color.FromArgb(255, 204, 1)
    End Sub
    ''' <summary>
    ''' The MIS menu is shown only when DEFAULTUSER contains the literal "14031" anywhere in the
    ''' string. The print handler makes the same test.
    ''' </summary>
    Private Sub Home_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If InStr(global1.DEFAULTUSER, "14031") > 0 Then
            MISToolStripMenuItem.Visible = True
        Else
            MISToolStripMenuItem.Visible = False
        End If

        Call adjustscreen()
        ' Manager stays disabled unless the stored procedure below returns a non-empty first cell.
        ManagerToolStripMenuItem.Enabled = False
        Dim tpart As SqlParameter() = New SqlParameter(0) {}
        tpart(0) = New SqlParameter("@userid", SqlDbType.NVarChar, 20)
        tpart(0).Direction = ParameterDirection.Input

        ' Only the part before the first hyphen is sent as @userid, so "abc-xyz" sends "abc".
        ' String.Split always returns at least one element, so loc(0) always exists.
        Dim loc = global1.DEFAULTUSER.Split("-"c)
        If loc.Length > 0 Then
            tpart(0).Value = loc(0)
        End If
        Dim rt As New DataTable
        rt = global1.enrcheck("sp_Egetspls", tpart)
        If rt.Rows.Count > 0 Then
            ' A value made only of commas, such as ",,,", counts as empty and leaves Manager
            ' disabled. Otherwise the untrimmed value is kept in global1.current_AA.
            If rt.Rows(0)(0).ToString.TrimStart(","c) <> "" Then
                global1.current_AA = rt.Rows(0)(0).ToString
                ManagerToolStripMenuItem.Enabled = True
            End If

        End If

    End Sub
    ''' <summary>
    ''' End stops the whole process at once, without running the usual form-closing sequence.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Disposes whatever child currently sits in Panel7. When the panel is empty, Controls(0)
    ''' throws and the empty Catch ignores it. Every embedding handler below starts with this same
    ''' step.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try

        ' TopLevel must be False before a form can be added as a child control of the panel.
        RegNrlT.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(RegNrlT)
        RegNrlT.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        RegNrlT.Dock = DockStyle.Fill
        RegNrlT.Show()
    End Sub
    ''' <summary>
    ''' Returns the first cell of the first row from sp_Check_HallticketAvailability for the trimmed
    ''' number, or "NA" when no row comes back. The caller treats the result as a status word.
    ''' </summary>
    Private Function CheckHallTicket(ByVal RegNo As Object) As String
        Dim sqlparams As SqlParameter() = New SqlParameter(0) {}
        sqlparams(0) = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
        sqlparams(0).Direction = ParameterDirection.Input
        sqlparams(0).Value = Trim(RegNo)

        Dim dt As New DataTable
        dt = global1.enrcheck("sp_Check_HallticketAvailability", sqlparams)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)(0).ToString
        End If
        Return "NA"

    End Function
    Private Sub PrintHallticketToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintHallticketToolStripMenuItem.Click
        ' InputBox returns an empty string on Cancel. The availability check still runs on that
        ' value, and the blank test only comes after it.
        Dim reg = InputBox("Please Enter the Registration Number", "REPRINT HALLTICKET")
        Dim hmailstat As String = ""
        Dim hltstate As String = CheckHallTicket(reg)
        ' Only the states "Exists" and "Available", or any text containing "SUCCESS"
        ' (case-sensitive), lead on to printing. Any other state, including "NA", is shown to the
        ' user at the end.
        If hltstate = "Exists" Or hltstate = "Available" Or hltstate.Contains("SUCCESS") Then
            If Trim(reg) <> "" Then
                Dim sqlparams As SqlParameter() = New SqlParameter(0) {}
                sqlparams(0) = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
                sqlparams(0).Direction = ParameterDirection.Input
                sqlparams(0).Value = Trim(reg)

                Dim dt As New DataTable
                dt = global1.enrcheck("sp_getemailstat", sqlparams)
                If dt.Rows.Count > 0 Then
                    ' Any mail status other than the exact text "Yes" is treated as "No".
                    If dt.Rows(0)(0).ToString = "Yes" Then
                        hmailstat = "Yes"
                    Else
                        hmailstat = "No"
                    End If

                    ' Characters five and six of the trimmed number select the path. The number
                    ' must be at least six characters long, or Substring throws here outside any
                    ' Try. For segment "04", both mail states run the same print steps.
                    If Trim(reg).Substring(4, 2) = "04" Then
                        If hmailstat = "Yes" Then
                            Try
                                ' Prints only when the hallticket library's reldate matches
                                ' global1.htreldate. On a mismatch, only a message is shown and
                                ' nothing prints.
                                If hallticket.hallclass.reldate = global1.htreldate Then
                                    Dim prnthall As New hallticket.hallclass
                                    prnthall.printhallN(Trim(reg))
                                Else
                                    MsgBox("Invalid Hallticket DLL")
                                End If
                            Catch ex As Exception
                                ' Any exception from the library is shown with its full text, and
                                ' the handler returns.
                                MsgBox("Support file error open a ticket with code HT-1 in Sovereign with screenshot and description of issue" & ex.ToString)
                                Exit Sub
                            End Try
                        Else
                            Try
                                If hallticket.hallclass.reldate = global1.htreldate Then
                                    Dim prnthall As New hallticket.hallclass
                                    prnthall.printhallN(Trim(reg))
                                Else
                                    MsgBox("Invalid Hallticket DLL")
                                End If
                            Catch ex As Exception
                                MsgBox("Support file error open a ticket with code HT-1 in Sovereign with screenshot and description of issue" & ex.ToString)
                                Exit Sub
                            End Try
                        End If
                    Else
                        ' This branch is reached only when the segment is not "04". If DEFAULTUSER
                        ' lacks the fixed code, nothing prints and no message appears. With the
                        ' code present, both "04" tests below are false on this path, so only the
                        ' last Else runs.
                        If InStr(global1.DEFAULTUSER, "14031") > 0 Then
                            If hmailstat = "Yes" And Trim(reg).Substring(4, 2) = "04" Then
                                Try
                                    If hallticket.hallclass.reldate = global1.htreldate Then
                                        Dim prnthall As New hallticket.hallclass
                                        prnthall.printhallN(Trim(reg))
                                    Else
                                        MsgBox("Invalid Hallticket DLL")
                                    End If
                                Catch ex As Exception
                                    MsgBox("Support file error open a ticket with code HT-1 in Sovereign with screenshot and description of issue" & ex.ToString)
                                    Exit Sub
                                End Try
                            ElseIf hmailstat = "No" And Trim(reg).Substring(4, 2) = "04" Then
                                Try
                                    If hallticket.hallclass.reldate = global1.htreldate Then
                                        Dim prnthall As New hallticket.hallclass
                                        prnthall.printhallN(Trim(reg))
                                    Else
                                        MsgBox("Invalid Hallticket DLL")
                                    End If
                                Catch ex As Exception
                                    MsgBox("Support file error open a ticket with code HT-1 in Sovereign with screenshot and description of issue" & ex.ToString)
                                    Exit Sub
                                End Try
                            Else
                                Try
                                    If hallticket.hallclass.reldate = global1.htreldate Then
                                        Dim prnthall As New hallticket.hallclass
                                        prnthall.printhallN(Trim(reg))
                                    Else
                                        MsgBox("Invalid Hallticket DLL")
                                    End If
                                Catch ex As Exception
                                    MsgBox("Support file error open a ticket with code HT-1 in Sovereign with screenshot and description of issue" & ex.ToString)
                                    Exit Sub
                                End Try
                            End If
                        End If


                    End If

                End If

            End If
        Else
            ' Shows the returned state, for example "Unable to print hallticket - NA" when the
            ' procedure returns no row.
            MsgBox("Unable to print hallticket - " + hltstate)


        End If


    End Sub

    Private Sub NewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem1.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        ' Marks the shared screen as "Enrollment" before showing Eform1. The Manager handler
        ' embeds the same form but marks it "Approval".
        global1.current_screen = "Enrollment"

        Eform1.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Eform1)
        Eform1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Eform1.Dock = DockStyle.Fill
        Eform1.Show()
    End Sub

    ''' <summary>
    ''' Reuses Eform1 as a frame for approval work. It embeds Eform1 in Panel7 as usual, clears four
    ''' of its panels through global1 helpers, then fills both halves of its SplitContainer with new
    ''' approval forms.
    ''' </summary>
    Private Sub ManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManagerToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        Eform1.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Eform1)
        Eform1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Eform1.Dock = DockStyle.Fill
        Eform1.Show()

        Call global1.clearpanel11()
        Call global1.clearpanel12()
        Call global1.clearpanel21()
        Call global1.clearpanel22()
        current_screen = "Approval"
        Dim screens() As Screen
        screens = Screen.AllScreens
        Dim height As Integer
        Dim width As Integer
        height = screens(0).Bounds.Height
        width = screens(0).Bounds.Width
        ' Widens Eform1's Panel7 to the full screen width and gives the left split four fifths of
        ' it, so a 1920-pixel screen puts the splitter at 1536.
        With Eform1
            .Panel7.Width = width
            .SplitContainer1.SplitterDistance = width * 4 / 5

        End With
        ' A new enrapp and a new enrapp1 are created on every click and added to the split panels.
        ' They are borderless because the split already frames them.
        Dim Approval As New enrapp

        Approval.TopLevel = False
        Eform1.SplitContainer1.Panel1.Controls.Add(Approval)
        Approval.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Approval.Dock = DockStyle.Fill
        Eform1.ltitle.Text = "Enrollment Approval Screen"
        Dim Status As New enrapp1

        Status.TopLevel = False
        Eform1.SplitContainer1.Panel2.Controls.Add(Status)
        Status.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Status.Dock = DockStyle.Fill

        ' Any exception from showing the two approval forms is reported in a message.
        Try
            Approval.Show()
            Status.Show()
        Catch ex As Exception
            MsgBox("Unable to load approval screen - " & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Embeds the registration count form in Panel7 with the same dispose, clear and dock steps.
    ''' </summary>
    Private Sub CountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try

        RegCount.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(RegCount)
        RegCount.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        RegCount.Dock = DockStyle.Fill
        RegCount.Show()
    End Sub

    ''' <summary>
    ''' The outer Try covers embedding and showing the collection form. Any failure there is
    ''' reported as a report-component installation problem rather than passed on.
    ''' </summary>
    Private Sub CollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionToolStripMenuItem.Click
        Try
            Try
                Panel7.Controls(0).Dispose()
            Catch ex As Exception

            End Try
            RegCollection.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(RegCollection)
            RegCollection.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            RegCollection.Dock = DockStyle.Fill
            RegCollection.Show()
        Catch ex As Exception
            MsgBox("Report Error / Not Installed. Please Install correct verion of Crystral Report from http://downloads.example/CRpt/Creport_32.rar")
        End Try
    End Sub

    ''' <summary>
    ''' Embeds NEFTCheck in Panel7 following the same pattern.
    ''' </summary>
    Private Sub StatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try

        NEFTCheck.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(NEFTCheck)
        NEFTCheck.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        NEFTCheck.Dock = DockStyle.Fill
        NEFTCheck.Show()
    End Sub

    ''' <summary>
    ''' Uses the Admin form for name change. Its Label1 caption is set to "Name Change" before Show.
    ''' </summary>
    Private Sub NameChangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameChangeToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try


        Admin.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Admin)
        Admin.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Admin.Dock = DockStyle.Fill
        Admin.Label1.Text = "Name Change"
        Admin.Show()
    End Sub

    Private Sub NEFTModifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Embeds the NameChange form in Panel7 following the shared pattern.
    ''' </summary>
    Private Sub NameChangeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameChangeToolStripMenuItem1.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try


        NameChange.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(NameChange)
        NameChange.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        NameChange.Dock = DockStyle.Fill
        NameChange.Show()
    End Sub

    ''' <summary>
    ''' Embeds the DepositSlip form in Panel7 following the shared pattern.
    ''' </summary>
    Private Sub DepositSlipToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepositSlipToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try


        DepositSlip.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(DepositSlip)
        DepositSlip.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        DepositSlip.Dock = DockStyle.Fill
        DepositSlip.Show()
    End Sub

    ''' <summary>
    ''' Embeds the registration follow-up form regfollow in Panel7.
    ''' </summary>
    Private Sub FollowupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FollowupsToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        regfollow.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(regfollow)
        regfollow.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        regfollow.Dock = DockStyle.Fill
        regfollow.Show()
    End Sub

    ''' <summary>
    ''' Embeds the NEFT follow-up form NEFTfollow in Panel7.
    ''' </summary>
    Private Sub FollowupsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FollowupsToolStripMenuItem1.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try


        NEFTfollow.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(NEFTfollow)
        NEFTfollow.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        NEFTfollow.Dock = DockStyle.Fill
        NEFTfollow.Show()
    End Sub

    Private Sub FinanceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinanceToolStripMenuItem1.Click


    End Sub
    ''' <summary>
    ''' Embeds ChkRegSchedule in Panel7 following the shared pattern.
    ''' </summary>
    Private Sub CheckScheduleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckScheduleToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try


        ChkRegSchedule.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(ChkRegSchedule)
        ChkRegSchedule.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ChkRegSchedule.Dock = DockStyle.Fill
        ChkRegSchedule.Show()
    End Sub
    ''' <summary>
    ''' Embeds the fee calculator form feecalc in Panel7, the last of the menu handlers.
    ''' </summary>
    Private Sub FeecalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeecalculatorToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try


        feecalc.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(feecalc)
        feecalc.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        feecalc.Dock = DockStyle.Fill
        feecalc.Show()
    End Sub

End Class
