Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Printing
Imports It = iTextSharp.text
Imports Ip = iTextSharp.text.pdf
Imports System.io
Partial Public Class Home
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu and link handlers on the main Home form either look up student account data through
    ''' stored procedures and show it in message boxes, or swap a screen into Panel7. A lookup reads
    ''' an input box, trims the entry, passes it as one SqlParameter to helpers such as enrcheck,
    ''' enrcheck2 or enrcheck14J, and reads the first result row by column position. Most screen
    ''' switches follow one pattern: dispose whatever Panel7 holds, make the target form
    ''' non-top-level, clear the panel, add the form docked to fill, and show it. The SMS and
    ''' reversal screens also place new SMS3, SMS4, SMSN or cancelreg forms inside the panes of the
    ''' shared Eform1, and they are gated by substring checks on DEFAULTUSER.
    ''' </summary>
    Private Sub OnlineAcStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineAcStatusToolStripMenuItem.Click
        Dim eno As String = ""
        ' InputBox returns an empty string on Cancel, so a cancelled prompt fails the blank test
        ' below and nothing happens.
        eno = InputBox("Please enter Eno/Regno/Sid", "Find Online Ac Details")
        If Trim(eno) <> "" Then
            Dim pms(0) As SqlParameter
            pms(0) = New SqlParameter("@searchtext", SqlDbType.VarChar, 250)
            pms(0).Direction = ParameterDirection.Input
            pms(0).Value = Trim(eno)
            Dim dt As New DataTable
            ' sp_findsource1 resolves whichever identifier was typed, and only the first cell of
            ' its first row is used as the sid for the next query.
            dt = enrcheck("sp_findsource1", pms)
            ' An empty first cell ends the lookup with no message.
            If dt.Rows(0).Item(0).ToString <> "" Then
                Dim dtt As New DataTable
                Dim cmd As New SqlCommand("sp_getonlineac")
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Clear()
                Dim sid As SqlParameter = New SqlParameter("@sid", SqlDbType.NVarChar, 20)
                sid.Direction = ParameterDirection.Input
                sid.Value = dt.Rows(0).Item(0).ToString
                cmd.Parameters.Add(sid)
                Dim sda = New SqlDataAdapter(cmd)
                ' The connection from OpenConnection4 is attached after the adapter is built, and
                ' Fill uses whatever connection the command holds when it runs.
                cmd.Connection = OpenConnection4()
                Try
                    sda.Fill(dtt)
                    If dtt.Rows.Count > 0 Then
                        ' Columns are read by position: 0 is the user name, 1 the password, and 2
                        ' is added after it. If the procedure returns no rows, no message appears.
                        MsgBox("Online A/c details : UserName " & dtt.Rows(0).Item(0).ToString & " and Password " & dtt.Rows(0).Item(1).ToString & " " & dtt.Rows(0).Item(2).ToString)
                    End If
                Catch ex As Exception
                    dtt.Columns.Add("desc", Type.GetType("System.String"))
                    dtt.Rows.Add("Error " & ex.ToString())
                    MsgBox("Error " & ex.Message)
                End Try
                ' The close sits after the Try, so it runs after a successful fill and also after
                ' a caught error.
                CloseConnection(cmd.Connection)
            End If
        End If


    End Sub

    Private Sub CorporateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorporateToolStripMenuItem.Click

    End Sub

    Private Sub GetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetToolStripMenuItem.Click
        ' The A/c number is trimmed and must not be empty, so a blank or cancelled entry does
        ' nothing.
        Dim acno As String = InputBox("Enter the A/c Number", "A/c Number2Eno")
        If Trim(acno).Length > 0 Then
            Dim pms(0) As SqlParameter
            pms(0) = New SqlParameter("@AcNo", SqlDbType.VarChar, 100)
            pms(0).Direction = ParameterDirection.Input
            pms(0).Value = Trim(acno)
            Dim dt As New DataTable
            ' The bracketed procedure name goes to enrcheck2 as written. Its first row must carry
            ' at least five columns to fill the five text boxes below.
            dt = enrcheck2("[sp_AcNotoEno]", pms)
            If dt.Rows.Count > 0 Then
                ' AcEno is shown first and then filled, so it opens as a normal centred window
                ' with the first row's five values in t1 to t5.
                AcEno.WindowState = FormWindowState.Normal
                AcEno.StartPosition = FormStartPosition.CenterScreen
                AcEno.Show()
                With AcEno
                    .t1.Text = dt.Rows(0).Item(0).ToString
                    .t2.Text = dt.Rows(0).Item(1).ToString
                    .t3.Text = dt.Rows(0).Item(2).ToString
                    .t4.Text = dt.Rows(0).Item(3).ToString
                    .t5.Text = dt.Rows(0).Item(4).ToString
                End With
            Else
                MsgBox("No Data Found")
            End If
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim error_msg As String = ""
        Try
            ' The address comes from application settings. Process.Start hands it to the shell,
            ' which opens it in the default handler. A launch failure is caught, and nothing is
            ' shown to the user.
            Dim sUrl As String = My.Settings.TutorialsUrl
            System.Diagnostics.Process.Start(sUrl)
        Catch ex As Exception
            error_msg = "Error"
        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim error_msg As String = ""
        Try
            ' This works like the tutorials link but reads the QsUrl setting.
            Dim sUrl As String = My.Settings.QsUrl
            System.Diagnostics.Process.Start(sUrl)
        Catch ex As Exception
            error_msg = "Error"
        End Try
    End Sub

    Private Sub PaytmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaytmToolStripMenuItem.Click
        Try
            ' If Panel7 holds no control, Controls(0) throws and the empty Catch absorbs it.
            ' Otherwise the current screen is disposed before the panel is cleared.
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try

        ' current_screen records which screen Eform1 is acting as. The Paytm path sets it together
        ' with the title and adds no child forms to Eform1 here.
        current_screen = "Paytm"
        Eform1.ltitle.Text = "Paytm"
        ' Eform1 has to stop being top-level before Panel7 will accept it as a child control.
        Eform1.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Eform1)
        Eform1.FormBorderStyle = FormBorderStyle.FixedSingle
        Eform1.Dock = DockStyle.Fill
        Eform1.Show()
    End Sub

    Private Sub TransactionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionalToolStripMenuItem.Click
        ' Access is a substring test. InStr returns a position above zero when DEFAULTUSER
        ' contains any of the three codes, so a longer user string that embeds one of them also
        ' passes.
        If InStr(DEFAULTUSER, "13087") > 0 Or InStr(DEFAULTUSER, "13983") > 0 Or InStr(DEFAULTUSER, "14031") > 0 Then
            Try
                Panel7.Controls(0).Dispose()
            Catch ex As Exception

            End Try
            Eform1.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(Eform1)
            Eform1.FormBorderStyle = FormBorderStyle.FixedSingle
            Eform1.Dock = DockStyle.Fill
            Eform1.Show()
            ' These four clearpanel calls run after Eform1 is shown and before the SMS forms are
            ' added to its panes.
            clearpanel11()
            clearpanel12()
            clearpanel21()
            clearpanel22()
            ' A new SMS3 is created on every click and hosted without a border in the first pane
            ' of SplitContainer1.
            Dim st3 As SMS3 = New SMS3()

            st3.TopLevel = False
            Eform1.ltitle.Text = "Send BULK SMS - Transactional Route"
            Eform1.SplitContainer1.Panel1.Controls.Add(st3)
            st3.FormBorderStyle = FormBorderStyle.None
            st3.Dock = DockStyle.Fill
            st3.Show()
            ' A new SMSN fills the second pane of SplitContainer2, next to the sending form.
            Dim sn3 As SMSN = New SMSN()

            sn3.TopLevel = False
            Eform1.SplitContainer2.Panel2.Controls.Add(sn3)
            sn3.FormBorderStyle = FormBorderStyle.None
            sn3.Dock = DockStyle.Fill
            sn3.Show()

        Else
            MsgBox("Sorry! You are not authorised")
        End If
    End Sub

    Private Sub PromotionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PromotionalToolStripMenuItem.Click
        ' This uses the same three-code substring gate as the transactional route.
        If InStr(DEFAULTUSER, "13087") > 0 Or InStr(DEFAULTUSER, "13983") > 0 Or InStr(DEFAULTUSER, "14031") > 0 Then
            Try
                Panel7.Controls(0).Dispose()
            Catch ex As Exception

            End Try
            Eform1.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(Eform1)
            Eform1.FormBorderStyle = FormBorderStyle.FixedSingle
            Eform1.Dock = DockStyle.Fill
            Eform1.Show()
            clearpanel11()
            clearpanel12()
            clearpanel21()
            clearpanel22()

            ' The promotional screen differs from the transactional one only in hosting SMS4 and
            ' in its title.
            Dim st4 As SMS4 = New SMS4()

            st4.TopLevel = False
            Eform1.ltitle.Text = "Send BULK SMS - Promotional Route"
            Eform1.SplitContainer1.Panel1.Controls.Add(st4)
            st4.FormBorderStyle = FormBorderStyle.None
            st4.Dock = DockStyle.Fill
            st4.Show()
            Dim sn4 As SMSN = New SMSN()

            sn4.TopLevel = False
            Eform1.SplitContainer2.Panel2.Controls.Add(sn4)
            sn4.FormBorderStyle = FormBorderStyle.None
            sn4.Dock = DockStyle.Fill
            sn4.Show()
        Else
            MsgBox("Sorry! You are not authorised")
        End If
    End Sub

    Private Sub EnrollmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnrollmentToolStripMenuItem.Click

    End Sub


    Private Sub CancelRegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RegistrationReversalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RegistrationReversalToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationReversalToolStripMenuItem1.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        Eform1.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Eform1)
        Eform1.FormBorderStyle = FormBorderStyle.FixedSingle
        Eform1.Dock = DockStyle.Fill
        Eform1.Show()
        clearpanel11()
        clearpanel12()
        clearpanel21()
        clearpanel22()
        ' Eform1 is installed and its panels cleared before this rights check, so a refused user
        ' still sees the empty Eform1 host behind the message. The codes allowed here differ from
        ' those on the SMS screens.
        If InStr(DEFAULTUSER, "14031") > 0 Or InStr(DEFAULTUSER, "13983") > 0 Or InStr(DEFAULTUSER, "13674") > 0 Then
            ' A new cancelreg form goes into the first pane of SplitContainer1.
            Dim cr As New cancelreg
            cr.TopLevel = False
            Eform1.ltitle.text = "Reversal Invoice"
            Eform1.SplitContainer1.Panel1.Controls.Add(cr)
            cr.FormBorderStyle = FormBorderStyle.None
            cr.Dock = DockStyle.Fill
            cr.Show()

        Else
            MsgBox("Sorry! You don't have enough rights")
        End If

    End Sub

    Private Sub ReportOnExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportOnExitToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        REPORTNUMBER = 11
        expdues.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(expdues)
        expdues.FormBorderStyle = FormBorderStyle.FixedSingle
        expdues.Dock = DockStyle.Fill
        expdues.Show()
    End Sub

    Private Sub NEFTACDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEFTACDetailsToolStripMenuItem.Click
        Dim regno As String = InputBox("Please enter the Registration Number", "Enter Registration Number")
        ' Len returns an Integer, and VB converts the string "19" for the comparison, so the test
        ' needs exactly 19 characters after trimming.
        If Trim(regno) <> "" And Len(Trim(regno)) = "19" Then
            regno = Trim(regno)
            ' The number passes if it starts with "3000" or if its fifth and sixth characters are
            ' "04". Any other 19-character number ends with no message.
            If regno.Substring(0, 4) = "3000" Or regno.Substring(4, 2) = "04" Then
                Dim pms(0) As SqlParameter
                pms(0) = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
                pms(0).Direction = ParameterDirection.Input
                pms(0).Value = regno
                Dim dt As New DataTable
                ' Columns 1 to 4 of the first row are shown, and column 0 is not used here.
                dt = enrcheck("sp_getdirectdetails", pms)
                If dt.Rows.Count > 0 Then
                    MsgBox("Name " & dt.Rows(0).Item(1).ToString & ", Course Fee A/c No " & dt.Rows(0).Item(2).ToString & ", Zaldedor Fee A/c No " & dt.Rows(0).Item(3).ToString & ", Online UserName " & dt.Rows(0).Item(4).ToString)
                Else
                    MsgBox("Unable to display")
                End If
            End If
        End If

    End Sub

    Private Sub FinanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinanceToolStripMenuItem.Click

    End Sub

    Private Sub TestCentresToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestCentresToolStripMenuItem1.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        testcentres.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(testcentres)
        testcentres.FormBorderStyle = FormBorderStyle.FixedSingle
        testcentres.Dock = DockStyle.Fill
        testcentres.Show()
    End Sub

    Private Sub StudyCentresToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudyCentresToolStripMenuItem1.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        Studycentres.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Studycentres)
        Studycentres.FormBorderStyle = FormBorderStyle.FixedSingle
        Studycentres.Dock = DockStyle.Fill
        Studycentres.Show()
    End Sub

    Private Sub FeePlansToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeePlansToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        v_feeplan.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(v_feeplan)
        v_feeplan.FormBorderStyle = FormBorderStyle.FixedSingle
        v_feeplan.Dock = DockStyle.Fill
        v_feeplan.Show()
    End Sub


    Private Sub ScholarshipsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScholarshipsToolStripMenuItem1.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        feecalc2.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(feecalc2)
        feecalc2.FormBorderStyle = FormBorderStyle.FixedSingle
        feecalc2.Dock = DockStyle.Fill
        ' Button3 and Button4 of feecalc2 are hidden every time the screen is opened from this
        ' menu.
        feecalc2.Button3.Visible = False
        feecalc2.Button4.Visible = False

        feecalc2.Show()
    End Sub

    Private Sub TestSchedulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestSchedulesToolStripMenuItem.Click

        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try

        ChkRegSchedule.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(ChkRegSchedule)
        ChkRegSchedule.FormBorderStyle = FormBorderStyle.FixedSingle
        ChkRegSchedule.Dock = DockStyle.Fill
        ChkRegSchedule.Show()
    End Sub

    ''' <summary>
    ''' This is the same lookup as OnlineAcStatusToolStripMenuItem_Click, bound to a second menu
    ''' item.
    ''' </summary>
    Private Sub OnlineAcStatusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineAcStatusToolStripMenuItem1.Click
        Dim eno As String = ""
        eno = InputBox("Please enter Eno/Regno/Sid", "Find Online Ac Details")
        If Trim(eno) <> "" Then
            Dim pms(0) As SqlParameter
            pms(0) = New SqlParameter("@searchtext", SqlDbType.VarChar, 250)
            pms(0).Direction = ParameterDirection.Input
            pms(0).Value = Trim(eno)
            Dim dt As New DataTable
            dt = enrcheck("sp_findsource1", pms)
            If dt.Rows(0).Item(0).ToString <> "" Then
                Dim dtt As New DataTable
                Dim cmd As New SqlCommand("sp_getonlineac")
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Clear()
                Dim sid As SqlParameter = New SqlParameter("@sid", SqlDbType.NVarChar, 20)
                sid.Direction = ParameterDirection.Input
                sid.Value = dt.Rows(0).Item(0).ToString
                cmd.Parameters.Add(sid)
                Dim sda = New SqlDataAdapter(cmd)
                cmd.Connection = OpenConnection4()
                Try
                    sda.Fill(dtt)
                    If dtt.Rows.Count > 0 Then
                        MsgBox("Online A/c details : UserName " & dtt.Rows(0).Item(0).ToString & " and Password " & dtt.Rows(0).Item(1).ToString & " " & dtt.Rows(0).Item(2).ToString)
                    End If
                Catch ex As Exception
                    dtt.Columns.Add("desc", Type.GetType("System.String"))
                    dtt.Rows.Add("Error " & ex.ToString())
                    MsgBox("Error " & ex.Message)
                End Try
                CloseConnection(cmd.Connection)
            End If
        End If

    End Sub

    Private Sub HallticketUserPassToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HallticketUserPassToolStripMenuItem.Click
        Dim regno As String = InputBox("Enter the Registration number", "REGNO")
        ' Anything other than exactly 19 characters after trimming, including a cancelled prompt,
        ' ends with no message.
        If Trim(regno).Length = 19 Then
            Dim dtf As New DataTable
            Dim pms(0) As SqlParameter
            pms(0) = New SqlParameter("@RegNo", SqlDbType.NVarChar, 20)
            pms(0).Direction = ParameterDirection.Input
            pms(0).Value = Trim(regno)
            ' The update runs through enrcheck14J. An empty result shows nothing.
            dtf = enrcheck14J("sp_ToUpdateHallticketUserNameAndPass", pms)
            If dtf.Rows.Count > 0 Then
                ' Only an exact, case-sensitive "Success" in the first cell counts as updated, and
                ' any other text shows the failure message.
                If dtf.Rows(0).Item(0).ToString = "Success" Then
                    MsgBox("Successfully Updated")
                Else
                    MsgBox("Unable to update")
                End If
            End If
        End If

    End Sub

    Private Sub NameCorrectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameCorrectionToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        NameChange.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(NameChange)
        NameChange.FormBorderStyle = FormBorderStyle.FixedSingle
        NameChange.Dock = DockStyle.Fill
        NameChange.Show()
    End Sub

    Private Sub DemandNoteMegacosmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DemandNoteMegacosmToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try
        FinanceDNoteMega.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(FinanceDNoteMega)
        FinanceDNoteMega.FormBorderStyle = FormBorderStyle.FixedSingle
        FinanceDNoteMega.Dock = DockStyle.Fill
        FinanceDNoteMega.Show()
    End Sub
End Class
