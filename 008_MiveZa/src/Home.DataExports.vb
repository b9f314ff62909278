' Swaps child forms into Panel7 of the main form, one at a time, in response to menu clicks. Each
' handler disposes whatever sits at Panel7.Controls index 0, clears the panel, then re-parents a
' form instance as a non-top-level child docked to fill the panel and shows it. Some handlers
' first check for permission codes in SPLR. The enrollment edit handler looks a record up through
' enrcheck, checks its centre against CENTRES, fills the shared current_* values and builds a
' nested editor inside Eform1. current_screen is set before ExportRegCor or Eform1 is shown, so
' the same form can be opened in different modes.
Imports hallticket
Imports System.Text.RegularExpressions
Partial Public Class Home
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens exportreg only when SPLR contains "XED" or "XAO". InStr returns a 1-based position, or
    ''' 0 when the text is absent, so for SPLR = "XAO,XID" InStr finds "XAO" at 1 and access is
    ''' granted; for "XID" alone both calls return 0 and the message box is shown instead.
    ''' </summary>
    Private Sub RegistrationDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationDataToolStripMenuItem.Click
        If InStr(SPLR, "XED") > 0 Or InStr(SPLR, "XAO") > 0 Then
            Try
                ' On the first open Panel7 is empty, so Item(0) throws
                ' ArgumentOutOfRangeException. The empty Catch lets the swap go on in that case.
                Panel7.Controls.Item(0).Dispose()
            Catch ex As Exception

            End Try
            ' A Form must have TopLevel set to False before it can be added to another control's
            ' Controls collection; otherwise Add throws.
            exportreg.TopLevel = False
            ' Clearing keeps the new form as Panel7's only child, so the next handler's Item(0)
            ' refers to it.
            Panel7.Controls.Clear()
            Panel7.Controls.Add(exportreg)
            exportreg.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            exportreg.Dock = DockStyle.Fill
            exportreg.Show()
        Else
            ' Denied users get only this message; Panel7 keeps whatever it was showing.
            MsgBox("Sorry! You are no authorised to access this option, please request your centre head for rights.")
        End If
    End Sub

    ''' <summary>
    ''' Shows eApplication with no permission check. Unlike the other handlers, the whole setup is
    ''' inside a Try, so any failure while hosting the form is ignored and the panel may be left
    ''' empty.
    ''' </summary>
    Private Sub EApplicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EApplicationToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        Try
            eApplication.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(eApplication)
            eApplication.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            eApplication.Dock = DockStyle.Fill
            eApplication.Show()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        Dim eno As String

        ' InputBox returns an empty string when the user cancels, which fails the length test
        ' below and shows "Invalid Enrollment Number".
        eno = InputBox("Please enter the enrollment number", "Enrollment Edit")
        ' Only the length of the trimmed text is checked (exactly 13 characters); its characters
        ' are not validated here, and the trimmed value is what gets sent to the database.
        If Trim$(eno).Length = 13 Then
            Dim myDataArray(0) As SqlClient.SqlParameter
            ' A single VarChar(25) input parameter carries the enrollment number to the stored
            ' procedure.
            myDataArray(0) = New SqlClient.SqlParameter("@eno", SqlDbType.VarChar, 25)
            myDataArray(0).Direction = ParameterDirection.Input
            myDataArray(0).Value = Trim$(eno)
            Dim dtr As New DataTable

            ' enrcheck runs sp_getenoreport with the parameter array; its returned table replaces
            ' the empty DataTable created above.
            dtr = enrcheck("sp_getenoreport", myDataArray)
            ' When no row comes back the handler ends with no message and the current panel is
            ' left as it is.
            If dtr.Rows.Count > 0 Then
                ' Columns are read by position: 1 becomes current_regno, 0 current_eno, 6
                ' current_centre and 7 current_program. A change in the procedure's column order
                ' would shift every one of these.
                current_regno = dtr.Rows(0).Item(1).ToString
                current_eno = dtr.Rows(0).Item(0).ToString
                ' Example for the check below: with current_centre "AB1", CENTRES "AB1,CD2"
                ' matches because ',' bounds the code, but "XAB12" does not, since both neighbours
                ' are alphanumeric. Regex.Escape makes codes with regex characters match
                ' literally, and CENTRES & "" turns Nothing into an empty string before IsMatch.
                current_centre = dtr.Rows(0).Item(6).ToString
                ' CENTRES = "*" grants every centre. Otherwise the record's centre must be non-empty
                ' and appear in CENTRES as a whole code, bounded by non-alphanumeric characters.
                If Not (CENTRES = "*") AndAlso (current_centre = "" OrElse Not Regex.IsMatch(CENTRES & "", "(^|[^A-Za-z0-9])" & Regex.Escape(current_centre) & "($|[^A-Za-z0-9])")) Then
                    ' When access is refused, current_regno, current_eno and current_centre
                    ' already hold this record's values, because they were assigned before the
                    ' check. current_program is left unchanged.
                    MsgBox("Sorry You can't edit this enrollment number.")
                    Exit Sub

                Else
                    ' current_program is set only once the centre check has passed.
                    current_program = dtr.Rows(0).Item(7).ToString
                    ' The four clearpanel calls run before the panel swap and before enrscr1 is
                    ' created, so whatever they reset is in place when the editor opens.
                    clearpanel11()
                    clearpanel12()
                    clearpanel21()
                    clearpanel22()
                    Try
                        Panel7.Controls.Item(0).Dispose()
                    Catch ex As Exception

                    End Try
                    ' current_screen is set to "EditEno" before Eform1 or enrscr1 is shown.
                    current_screen = "EditEno"
                    Eform1.TopLevel = False
                    Panel7.Controls.Clear()
                    Panel7.Controls.Add(Eform1)
                    Eform1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                    Eform1.Dock = DockStyle.Fill
                    ' Edit mode collapses Panel3 to 1 pixel and lets Panel8 fill Eform1. Eform1 is
                    ' a shared instance, so these layout changes stay on it after this handler.
                    Eform1.Panel3.Height = 1
                    Eform1.Panel8.Dock = DockStyle.Fill
                    Eform1.Show()
                    ' A new enrscr1 is created on each edit and hosted borderless inside Eform1's
                    ' SplitContainer1.Panel1. Eform1 itself stays the single child of Panel7.
                    Dim efrm As New enrscr1
                    efrm.TopLevel = False
                    ' The title shows the enrollment number returned by the lookup, not the typed
                    ' text.
                    Eform1.ltitle.Text = "Enrollment - Edit - " & current_eno
                    Eform1.SplitContainer1.Panel1.Controls.Add(efrm)
                    efrm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    efrm.Dock = DockStyle.Fill
                    efrm.Show()
                End If
            End If

        Else
            ' Reached for any trimmed input that is not 13 characters long, including a cancelled
            ' or empty InputBox.
            MsgBox("Invalid Enrollment Number")
            Exit Sub
        End If
    End Sub
    Private Sub ValidationDataToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub ConfirmationDataToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub ExportRegDataToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Same swap pattern with no permission check, hosting ExportValidation.
    ''' </summary>
    Private Sub ExportValidationDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportValidationDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        ExportValidation.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(ExportValidation)
        ExportValidation.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ExportValidation.Dock = DockStyle.Fill
        ExportValidation.Show()
    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting ExportConfirmation.
    ''' </summary>
    Private Sub ExportConfirmationDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportConfirmationDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        ExportConfirmation.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(ExportConfirmation)
        ExportConfirmation.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ExportConfirmation.Dock = DockStyle.Fill
        ExportConfirmation.Show()
    End Sub

    ''' <summary>
    ''' Shows ExportRegCor with current_screen "A". ExportRegistrationDataToolStripMenuItem shows
    ''' the same instance with "F", so the value must be set before Show for the form to see the
    ''' right mode.
    ''' </summary>
    Private Sub ExportRegDataToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportRegDataToolStripMenuItem1.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        current_screen = "A"
        ExportRegCor.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(ExportRegCor)
        ExportRegCor.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ExportRegCor.Dock = DockStyle.Fill
        ExportRegCor.Show()
    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting NEFTAdmin with no permission check.
    ''' </summary>
    Private Sub NEFTApprovalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEFTApprovalToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        NEFTAdmin.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(NEFTAdmin)
        NEFTAdmin.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        NEFTAdmin.Dock = DockStyle.Fill
        NEFTAdmin.Show()
    End Sub

    ''' <summary>
    ''' Shows ExportEnrCor. ExportEnrDataToolStripMenuItem does exactly the same, so both menu items
    ''' reach one shared form.
    ''' </summary>
    Private Sub ExportEnrollmentDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportEnrollmentDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        ExportEnrCor.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(ExportEnrCor)
        ExportEnrCor.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ExportEnrCor.Dock = DockStyle.Fill
        ExportEnrCor.Show()
    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting exportdues.
    ''' </summary>
    Private Sub ExportFeeduesDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportFeeduesDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        exportdues.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(exportdues)
        exportdues.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        exportdues.Dock = DockStyle.Fill
        exportdues.Show()

    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting exportpayments.
    ''' </summary>
    Private Sub ExportPaymentsDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportPaymentsDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        exportpayments.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(exportpayments)
        exportpayments.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        exportpayments.Dock = DockStyle.Fill
        exportpayments.Show()

    End Sub

    ''' <summary>
    ''' Second entry point to ExportRegCor; it differs from ExportRegDataToolStripMenuItem1 only in
    ''' setting current_screen to "F".
    ''' </summary>
    Private Sub ExportRegistrationDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportRegistrationDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        current_screen = "F"
        ExportRegCor.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(ExportRegCor)
        ExportRegCor.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ExportRegCor.Dock = DockStyle.Fill
        ExportRegCor.Show()
    End Sub

    ''' <summary>
    ''' Duplicate of the ExportEnrollmentData handler; any change to how ExportEnrCor is hosted has
    ''' to be made in both.
    ''' </summary>
    Private Sub ExportEnrDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportEnrDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        ExportEnrCor.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(ExportEnrCor)
        ExportEnrCor.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ExportEnrCor.Dock = DockStyle.Fill
        ExportEnrCor.Show()
    End Sub

    ''' <summary>
    ''' Shows exportresult. ExportResultDataToolStripMenuItem1 below repeats it line for line, so
    ''' the two menu items behave the same.
    ''' </summary>
    Private Sub ExportResultDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportResultDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        exportresult.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(exportresult)
        exportresult.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        exportresult.Dock = DockStyle.Fill
        exportresult.Show()
    End Sub

    ''' <summary>
    ''' Line-for-line copy of the handler above for a second menu item.
    ''' </summary>
    Private Sub ExportResultDataToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportResultDataToolStripMenuItem1.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        exportresult.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(exportresult)
        exportresult.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        exportresult.Dock = DockStyle.Fill
        exportresult.Show()
    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting exportaxisb.
    ''' </summary>
    Private Sub ExportAxisBankDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAxisBankDataToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        exportaxisb.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(exportaxisb)
        exportaxisb.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        exportaxisb.Dock = DockStyle.Fill
        exportaxisb.Show()
    End Sub

    ''' <summary>
    ''' This menu item hosts the uploadfeeplan form, not a separate export form.
    ''' </summary>
    Private Sub ExportFeedetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportFeedetailsToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        uploadfeeplan.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(uploadfeeplan)
        uploadfeeplan.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        uploadfeeplan.Dock = DockStyle.Fill
        uploadfeeplan.Show()
    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting testschedule.
    ''' </summary>
    Private Sub TestScheduleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestScheduleToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        testschedule.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(testschedule)
        testschedule.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        testschedule.Dock = DockStyle.Fill
        testschedule.Show()
    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting UploadResult.
    ''' </summary>
    Private Sub UploadTestResultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadTestResultToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        UploadResult.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(UploadResult)
        UploadResult.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        UploadResult.Dock = DockStyle.Fill
        UploadResult.Show()
    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting Uploadtestschedule.
    ''' </summary>
    Private Sub UploadTestscheduleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadTestscheduleToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        Uploadtestschedule.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Uploadtestschedule)
        Uploadtestschedule.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Uploadtestschedule.Dock = DockStyle.Fill
        Uploadtestschedule.Show()
    End Sub

    ''' <summary>
    ''' Same swap pattern, hosting VerifyBank.
    ''' </summary>
    Private Sub VerifyBankStmtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerifyBankStmtToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        VerifyBank.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(VerifyBank)
        VerifyBank.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        VerifyBank.Dock = DockStyle.Fill
        VerifyBank.Show()
    End Sub

    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Uses the same "XED"/"XAO" gate as the registration data handler, but hosts expenr.
    ''' </summary>
    Private Sub EnrollmentDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnrollmentDataToolStripMenuItem.Click
        If InStr(SPLR, "XED") > 0 Or InStr(SPLR, "XAO") > 0 Then
            Try
                Panel7.Controls.Item(0).Dispose()
            Catch ex As Exception

            End Try
            expenr.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(expenr)
            expenr.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            expenr.Dock = DockStyle.Fill
            expenr.Show()
        Else
            MsgBox("Sorry! You are no authorised to access this option, please request your centre head for rights.")
        End If
    End Sub

    ''' <summary>
    ''' Needs "XID" in SPLR; the XED and XAO codes do not grant this option. For example, SPLR =
    ''' "XED" is refused here but accepted by the enrollment data handler.
    ''' </summary>
    Private Sub FeeduesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeeduesToolStripMenuItem.Click
        If InStr(SPLR, "XID") > 0 Then
            Try
                Panel7.Controls.Item(0).Dispose()
            Catch ex As Exception

            End Try
            expdues.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(expdues)
            expdues.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            expdues.Dock = DockStyle.Fill
            expdues.Show()
        Else
            MsgBox("Sorry! You are no authorised to access this option, please request your centre head for rights.")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same single "XID" gate as the fee dues handler and hosts exppay.
    ''' </summary>
    Private Sub PaymentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentsToolStripMenuItem.Click
        If InStr(SPLR, "XID") > 0 Then
            Try
                Panel7.Controls.Item(0).Dispose()
            Catch ex As Exception

            End Try
            exppay.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(exppay)
            exppay.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            exppay.Dock = DockStyle.Fill
            exppay.Show()
        Else
            MsgBox("Sorry! You are no authorised to access this option, please request your centre head for rights.")
        End If


    End Sub

    ''' <summary>
    ''' This handler, not the one without a Handles clause, is wired to
    ''' SearchToolStripMenuItem.Click and hosts regsearch.
    ''' </summary>
    Private Sub SearchToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        regsearch.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(regsearch)
        regsearch.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        regsearch.Dock = DockStyle.Fill
        regsearch.Show()
    End Sub

    ''' <summary>
    ''' A second search menu item hosts enosearch through the same dispose, clear and add sequence.
    ''' </summary>
    Private Sub SearchToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem1.Click
        Try
            Panel7.Controls.Item(0).Dispose()
        Catch ex As Exception

        End Try
        enosearch.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(enosearch)
        enosearch.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        enosearch.Dock = DockStyle.Fill
        enosearch.Show()
    End Sub


End Class
