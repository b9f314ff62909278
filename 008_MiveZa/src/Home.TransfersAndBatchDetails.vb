' Menu handlers on Home swap the content of Panel7: they dispose the first control there, clear
' the panel, then re-parent a form as a non-top-level child docked to fill it. Some handlers first
' test the user's rights in ACTYPE or in substrings of SPLR, and show a message box instead when
' the test fails. The transfer and instrument-return handlers host Eform1 in Panel7, then place a
' newly created inner form in Eform1.SplitContainer1.Panel1 after the four clearpanel routines
' run. The count and strength exports call a stored procedure through enrcheck with CENTRES, stop
' on an "Error" row or an exception, then call prepareexcel and open a workbook from the temp
' folder. The logo handler shrinks a picked image into the temp folder and passes that copy to
' InsertImage.
Imports System.IO

Partial Public Class Home
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only an ACTYPE equal to "L3" opens the forward list. Any other value gets a message, and
    ''' Panel7 and Eform1 are left untouched.
    ''' </summary>
    Private Sub ForwardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardToolStripMenuItem.Click
        If ACTYPE = "L3" Then
            ' The four clearpanel routines run before Eform1 is re-hosted here. In
            ' InstrumentReturnToolStripMenuItem_Click they run after Eform1.Show instead.
            clearpanel11()

            clearpanel12()
            clearpanel21()
            clearpanel22()

            Try
                ' When Panel7 is empty, Controls(0) throws, and the empty Catch lets the first use
                ' go on. Only the first child is disposed. Controls.Clear below removes any others
                ' without disposing them.
                Panel7.Controls(0).Dispose()
            Catch ex As Exception
            End Try
            ' A Form must have TopLevel set to False before it can be added to another control's
            ' Controls collection. Adding a top-level form throws ArgumentException.
            Eform1.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(Eform1)
            Eform1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Eform1.Dock = DockStyle.Fill
            ' Panel3 is cut to one pixel high and Panel8 docked to fill, so Eform1's space goes to
            ' Panel8 while Panel3 stays in the layout.
            Eform1.Panel3.Height = 1
            Eform1.Panel8.Dock = DockStyle.Fill
            Eform1.Show()

            ' A new transfer10 is built on every click, while Eform1 is the same reused instance.
            ' This method removes nothing from SplitContainer1.Panel1 itself.
            Dim transferform As New transfer10

            transferform.TopLevel = False
            Eform1.ltitle.Text = "Transfer Request(S) - Waiting for Forward"
            Eform1.SplitContainer1.Panel1.Controls.Add(transferform)
            transferform.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            transferform.Dock = DockStyle.Fill
            transferform.Show()
        Else
            MsgBox("Sorry! You dont have L3 rights")
            Exit Sub
        End If
    End Sub

    Private Sub ApprovalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApprovalToolStripMenuItem.Click
        ' InStr returns the 1-based position of "FUP" in SPLR, or 0 when it is absent. So "L3"
        ' users, or anyone whose SPLR contains "FUP" anywhere, get through. VB's Or evaluates both
        ' sides, which is harmless here.
        If ACTYPE = "L3" Or InStr(SPLR, "FUP") > 0 Then
            clearpanel11()
            clearpanel12()
            clearpanel21()
            clearpanel22()
            Try
                Panel7.Controls(0).Dispose()
            Catch ex As Exception
            End Try
            Eform1.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(Eform1)
            Eform1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Eform1.Dock = DockStyle.Fill
            Eform1.Panel3.Height = 1
            Eform1.Panel8.Dock = DockStyle.Fill
            Eform1.Show()

            ' The same hosting steps as the forward handler, with a fresh transfer11 and a
            ' different title.
            Dim transferform As New transfer11

            transferform.TopLevel = False
            Eform1.ltitle.Text = "Transfer Request(S) - Waiting for Approval"
            Eform1.SplitContainer1.Panel1.Controls.Add(transferform)
            transferform.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            transferform.Dock = DockStyle.Fill
            transferform.Show()
        Else
            MsgBox("Sorry! You don't have L3/FUP rights.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' No rights check. The reused Admin form is retitled through Label1 on each click, so whatever
    ''' text it held before is replaced.
    ''' </summary>
    Private Sub CancelDuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelDuesToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        Admin.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Admin)
        Admin.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Admin.Dock = DockStyle.Fill
        Admin.Label1.Text = "Cancel Dues"
        Admin.Show()
    End Sub

    Private Sub TRansfersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRansfersToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' No rights check. The same testcentres instance is moved into Panel7 on each click, keeping
    ''' whatever state it had.
    ''' </summary>
    Private Sub TestCentresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestCentresToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        testcentres.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(testcentres)
        testcentres.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        testcentres.Dock = DockStyle.Fill
        testcentres.Show()
    End Sub

    Private Sub StudyCentresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudyCentresToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        Studycentres.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Studycentres)
        Studycentres.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Studycentres.Dock = DockStyle.Fill
        Studycentres.Show()
    End Sub

    Private Sub FPEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FPEToolStripMenuItem.Click
        Dim regno As String

        regno = InputBox("Enter the Registration number", "REGNO")
        ' Trim removes outer spaces before the length test, so only entries of exactly 19
        ' characters go on. Cancelling the InputBox yields an empty string (length 0), so nothing
        ' happens. The NVarChar size of 20 leaves room for the 19 characters.
        If Trim(regno).Length = 19 Then
            Dim dt As New DataTable
            Dim sqlpara(0) As SqlClient.SqlParameter
            sqlpara(0) = New SqlClient.SqlParameter("@regno", SqlDbType.NVarChar, 20)
            sqlpara(0).Direction = ParameterDirection.Input
            sqlpara(0).Value = Trim(regno)

            ' enrcheck takes a procedure name and a parameter array and returns a DataTable, as in
            ' the export handlers below.
            dt = enrcheck("sp_fpeerror", sqlpara)

            If dt.Rows.Count > 0 Then

            End If

        End If
    End Sub

    Private Sub SelectedNotJoinedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedNotJoinedToolStripMenuItem.Click
        ' Access depends only on "XED" appearing somewhere in SPLR. ACTYPE is not consulted here.
        If InStr(SPLR, "XED") > 0 Then
            Try
                Panel7.Controls(0).Dispose()
            Catch ex As Exception
            End Try
            expSNJ.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(expSNJ)
            expSNJ.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            expSNJ.Dock = DockStyle.Fill
            expSNJ.Show()
        Else
            MsgBox("Sorry! You are no authorised to access this option, please request your centre head for rights.")
            Exit Sub
        End If
    End Sub

    Private Sub CountToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountToolStripMenuItem1.Click
        Try
            Try

                Dim sqlpara(0) As SqlClient.SqlParameter
                sqlpara(0) = New SqlClient.SqlParameter("@centres", SqlDbType.VarChar, 200)
                sqlpara(0).Direction = ParameterDirection.Input
                ' CENTRES is sent as one VarChar value of up to 200 characters, not as a list of
                ' parameters.
                sqlpara(0).Value = CENTRES

                Dim dttable As New DataTable
                dttable = enrcheck("sp_getecount", sqlpara)
                ' A failed call comes back as a row whose first cell holds "Error ...".
                If dttable.Rows.Count > 0 AndAlso InStr(dttable.Rows(0).Item(0).ToString, "Error") > 0 Then
                    MsgBox(dttable.Rows(0).Item(0).ToString)
                    Exit Sub
                End If
            Catch exdata As Exception
                MsgBox(exdata.ToString)
                Exit Sub
            End Try
        Catch ex As Exception
            MsgBox("Fill Table Error")
            Exit Sub
        End Try
        Try
            ' The workbook is built only after the count query returned no "Error" row and threw
            ' nothing. Both failure paths exit before this point.
            prepareexcel("Sovereign", "t_ecountv", "F:\sovereignFTP\enocount.xls", "[sp_exportasrar]", "enocount.rar")

            ' Blocks the UI thread for 300 ms between building the workbook and opening it.
            System.Threading.Thread.Sleep(300)
            Try
                Dim strName As String = Path.GetTempPath()
                Dim openFile As String

                ' GetTempPath returns a plain directory ending in a separator, so the "file:\"
                ' replacement normally changes nothing. For example, "C:\Temp\" gives openFile
                ' "C:\Temp\" followed by the subfolder and enocount.xls.
                strName = Replace(strName, "file:\", "")

                openFile = strName + "SovereignFTP\enocount.xls"
                Try
                    ' Process.Start on a document path opens it with the file type's associated
                    ' program. A missing file or a missing association is reported with the full
                    ' exception text.
                    Process.Start(openFile)
                Catch ex As Exception
                    MsgBox(ex.ToString())
                End Try

            Catch ex As Exception

            End Try

        Catch ex As Exception
            MsgBox("File create Error")
        End Try
    End Sub

    ''' <summary>
    ''' No rights check. The expfullcor instance is reused, not rebuilt.
    ''' </summary>
    Private Sub ExportFullDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportFullDetailsToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        expfullcor.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(expfullcor)
        expfullcor.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        expfullcor.Dock = DockStyle.Fill
        expfullcor.Show()
    End Sub

    Private Sub DetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsToolStripMenuItem.Click
        ' Access depends on "BAX" in SPLR. Without it, a message appears and Panel7 keeps its
        ' current content.
        If InStr(SPLR, "BAX") > 0 Then
            Try
                Panel7.Controls(0).Dispose()
            Catch ex As Exception
            End Try
            batchdet.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(batchdet)
            batchdet.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            batchdet.Dock = DockStyle.Fill
            batchdet.Show()
        Else
            MsgBox("Sorry! you are not having this right")
        End If
    End Sub

    Private Sub StrengthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrengthToolStripMenuItem.Click
        Try
            Try

                Dim sqlpara(0) As SqlClient.SqlParameter
                sqlpara(0) = New SqlClient.SqlParameter("@centres", SqlDbType.VarChar, 200)
                sqlpara(0).Direction = ParameterDirection.Input
                sqlpara(0).Value = CENTRES

                Dim dttable As New DataTable
                ' The same pattern as the count export: one CENTRES parameter, and a first cell
                ' containing "Error" ends the handler before any file work.
                dttable = enrcheck("sp_getbatchstrength", sqlpara)
                ' A failed call comes back as a row whose first cell holds "Error ...".
                If dttable.Rows.Count > 0 AndAlso InStr(dttable.Rows(0).Item(0).ToString, "Error") > 0 Then
                    MsgBox(dttable.Rows(0).Item(0).ToString)
                    Exit Sub
                End If
            Catch exdata As Exception
                MsgBox(exdata.ToString)
                Exit Sub
            End Try
        Catch ex As Exception
            MsgBox("Fill Table Error")
            Exit Sub
        End Try
        Try
            ' The arguments differ from the count export only in the table name, the target
            ' workbook name and the archive name.
            prepareexcel("Sovereign", "batchtv", "F:\sovereignFTP\batchstrength.xls", "[sp_exportasrar]", "batchstrength.rar")

            System.Threading.Thread.Sleep(300)
            Try
                Dim strName As String = Path.GetTempPath()
                Dim openFile As String

                ' As in the count export, the "file:\" replacement leaves a normal temp path
                ' unchanged, and batchstrength.xls is opened from the subfolder under it.
                strName = Replace(strName, "file:\", "")

                openFile = strName + "SovereignFTP\batchstrength.xls"
                Try
                    Process.Start(openFile)
                Catch ex As Exception
                    MsgBox(ex.ToString())
                End Try

            Catch ex As Exception

            End Try

        Catch ex As Exception
            MsgBox("File create Error")
        End Try
    End Sub

    Private Sub DetailsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsToolStripMenuItem1.Click
        ' The same "BAX" test as DetailsToolStripMenuItem_Click, but it shows batchdet1 rather
        ' than batchdet.
        If InStr(SPLR, "BAX") > 0 Then
            Try
                Panel7.Controls(0).Dispose()
            Catch ex As Exception
            End Try
            batchdet1.TopLevel = False
            Panel7.Controls.Clear()
            Panel7.Controls.Add(batchdet1)
            batchdet1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            batchdet1.Dock = DockStyle.Fill
            batchdet1.Show()
        Else
            MsgBox("Sorry! you are not having this right")
        End If
    End Sub

    Private Sub InstrumentReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstrumentReturnToolStripMenuItem.Click
        ' An ACTYPE of "L2A" or "L3" is accepted. Any other value gets a message and leaves the
        ' screen as it was.
        If ACTYPE = "L2A" Or ACTYPE = "L3" Then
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
            ' Here the clearpanel routines run after Eform1 is already shown in Panel7, the
            ' reverse of the transfer handlers.
            clearpanel11()
            clearpanel12()
            clearpanel21()
            clearpanel22()

            retfollow.TopLevel = False

            ' A new retfollow instance is the one placed in SplitContainer1.Panel1 and shown.
            Dim returnfollowup As New retfollow

            returnfollowup.TopLevel = False
            Eform1.ltitle.Text = "Instrument Return Followup"
            Eform1.SplitContainer1.Panel1.Controls.Add(returnfollowup)
            returnfollowup.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            returnfollowup.Dock = DockStyle.Fill
            returnfollowup.Show()
        Else
            MsgBox("Sorry! You need L2A/L3 level access to view this")
            Exit Sub
        End If
    End Sub

    Private Sub STDifferenceDemandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STDifferenceDemandToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        ' No rights check. The strdprint instance is reused.
        strdprint.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(strdprint)
        strdprint.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        strdprint.Dock = DockStyle.Fill
        strdprint.Show()
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LogoUploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoUploadToolStripMenuItem.Click
        Dim fileName As String
        Using ofd As New OpenFileDialog()
            ' Any result other than OK, including closing the dialog, ends the handler before any
            ' file is read.
            If ofd.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            fileName = ofd.FileName
        End Using
        Try

            ' Image.FromFile keeps the source file open until the image is disposed. The Using
            ' block releases it once the resized copy is saved.
            Using img As Image = Image.FromFile(fileName)
                ' The Bitmap constructor stretches the image to exactly 110 by 140 pixels,
                ' whatever its aspect ratio. A 220 by 140 source is squeezed to half its width.
                Dim smallImg As Bitmap = New Bitmap(img, 110, 140)
                ' The resized copy goes to the temp folder under the picked file's name (the name
                ' is the key uploaded), so the picked file, still open in img, is left as it was.
                fileName = Path.Combine(Path.GetTempPath(), Path.GetFileName(fileName))
                ' The copy is always written as JPEG, whatever the source format or extension, and
                ' it overwrites any temp file of the same name.
                smallImg.Save(fileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                smallImg.Dispose()
            End Using

            Dim procName As String = "uspInsertImage"
            ' InsertImage receives the temp copy's full path and the procedure name, so the
            ' uploaded name is the one the user picked.
            InsertImage(fileName, procName)

        Catch exlogo As Exception
            ' Error text is capped at 120 characters. Substring(0, 120) is reached only when the
            ' text is longer, so it cannot run past the end.
            If exlogo.ToString.Length <= 120 Then
                MsgBox(exlogo.ToString())
            Else
                MsgBox(exlogo.ToString().Substring(0, 120))
            End If
        End Try

    End Sub

    Private Sub BlacklistToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ScholarshipsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScholarshipsToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        ' No rights check. The feecalc2 instance is reused.
        feecalc2.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(feecalc2)
        feecalc2.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        feecalc2.Dock = DockStyle.Fill
        ' This handler hides Button3 and Button4 on the reused feecalc2 each time it shows the
        ' form.
        feecalc2.Button3.Visible = False
        feecalc2.Button4.Visible = False
        feecalc2.Show()
    End Sub

    Private Sub BouncingInstrumentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BouncingInstrumentsToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        ' No rights check. The same exportbounce instance is re-hosted on each click.
        exportbounce.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(exportbounce)
        exportbounce.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        exportbounce.Dock = DockStyle.Fill
        exportbounce.Show()
    End Sub

    Private Sub CommunicationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommunicationsToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        ' No rights check. Communications is reused, so it keeps its state between visits.
        Communications.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Communications)
        Communications.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Communications.Dock = DockStyle.Fill
        Communications.Show()
    End Sub


    Private Sub FeeplanCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeeplanCodeToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        ' No rights check. The v_feeplan instance is re-hosted as is.
        v_feeplan.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(v_feeplan)
        v_feeplan.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        v_feeplan.Dock = DockStyle.Fill
        v_feeplan.Show()
    End Sub

    Private Sub BankCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankCollectionToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        ' No rights check. Bcollect is reused, not recreated.
        Bcollect.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Bcollect)
        Bcollect.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Bcollect.Dock = DockStyle.Fill
        Bcollect.Show()
    End Sub

    Private Sub ExportTransferDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportTransferDetailsToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        ' No rights check. The same expupgd instance is docked into Panel7 on each click.
        expupgd.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(expupgd)
        expupgd.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        expupgd.Dock = DockStyle.Fill
        expupgd.Show()
    End Sub

End Class
