' Home's menu handlers either swap a child form into Panel7 or produce a document from a
' registration or slip number the user types in. The swapping handlers share one sequence: they
' dispose whatever Panel7 holds, turn the target form into a non-top-level control, add it, and
' dock it to fill. Several handlers build into the shared Eform1 container, and first reset the
' other areas through the clearpanel routines. The report handlers point a Crystal report at the
' server in IP, DB1, USER1 and PASS1, then either export it as a PDF to the temp folder and open
' it, or bind it to a viewer. The spreadsheet handlers fill data through stored procedures via
' enrcheck, then open a spreadsheet from the temp folder.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Partial Public Class Home
    Inherits System.Windows.Forms.Form

    Private Sub STDifferenceDemandToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles STDifferenceDemandToolStripMenuItem1.Click
        Try
            ' Controls(0) throws when Panel7 is empty, as on the first selection, and the empty
            ' Catch lets the swap go on in that case.
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try
        ' A Form must have TopLevel set to False before it can be added to another control's
        ' Controls collection, so this line has to come before the Add.
        expstr.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(expstr)
        expstr.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        expstr.Dock = DockStyle.Fill
        expstr.Show()
    End Sub

    Private Sub SchoolDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchoolDetailsToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try

        expIITJEE.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(expIITJEE)
        expIITJEE.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        expIITJEE.Dock = DockStyle.Fill
        expIITJEE.Show()

    End Sub

    Private Sub STRCollectionToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles STRCollectionToolStripMenuItem1.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try

        expstrc.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(expstrc)
        expstrc.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        expstrc.Dock = DockStyle.Fill
        expstrc.Show()

    End Sub

    Private Sub CreateWalletToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateWalletToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try

        ' Admin is the same instance for Create Wallet and Registration Cancel, and only the
        ' caption set on Label1 tells the two modes apart.
        Admin.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Admin)
        Admin.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Admin.Dock = DockStyle.Fill
        Admin.Label1.Text = "Create Wallet"
        Admin.Show()

    End Sub

    Private Sub ModifyTestScheduleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModifyTestScheduleToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try

        Schedule.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Schedule)
        Schedule.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Schedule.Dock = DockStyle.Fill
        Schedule.Show()
    End Sub

    Private Sub CancelRegToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelRegToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try

        Admin.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Admin)
        Admin.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Admin.Dock = DockStyle.Fill
        Admin.Label1.Text = "Registration Cancel"
        Admin.Show()
    End Sub

    Private Sub SMSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SMSToolStripMenuItem.Click

    End Sub

    Private Sub MregCashCollectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MregCashCollectionToolStripMenuItem.Click
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try

        mreg.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(mreg)
        mreg.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        mreg.Dock = DockStyle.Fill
        mreg.Show()

    End Sub

    Private Sub STRFollowupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles STRFollowupToolStripMenuItem.Click

        ' Only users whose SPLR contains "XAO" get past this check; everyone else sees the refusal
        ' below.
        If InStr(SPLR, "XAO") > 0 Then
            Dim params = New SqlParameter(0) {New SqlParameter("@centre", SqlDbType.VarChar, 200)}
            params(0).Direction = ParameterDirection.Input
            params(0).Value = CENTRES

            Dim dt As New DataTable
            ' The stored procedure is run with the user's centre before prepareexcel, which then
            ' produces the spreadsheet that is opened afterwards.
            dt = enrcheck("sp_strfollow", params)
            System.Threading.Thread.Sleep(50)
            prepareexcel("Sovereign", "strfollowv", "F:\sovereignFTP\strfollow.xls", "[sp_exportasrare]", "strfollow.rar")

            System.Threading.Thread.Sleep(300)
            Dim tempo As String
            tempo = System.IO.Path.GetTempPath
            ' Removes any "file:\" prefix so the temp path can be joined with a relative file name
            ' as a plain folder path.
            tempo = Replace(tempo, "file:\", "")
            Dim strpath As String
            strpath = tempo & "SovereignFTP\strfollow.xls"
            Try
                ' Opens the spreadsheet with the application associated with .xls, and any
                ' failure, such as a missing file, is shown in full as a message.
                System.Diagnostics.Process.Start(strpath)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Sorry! You are no authorised to access this option, please request your centre head for rights.")
        End If
    End Sub

    Private Sub TestResultToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestResultToolStripMenuItem.Click
        Dim regnum As String
        regnum = InputBox("Please enter the Registration Number")
        regnum = Trim(regnum)
        ' A registration number is accepted only at exactly 19 characters after trimming, and any
        ' other length gets the "Invalid length" message.
        If Len(regnum) = 19 Then
            ' The six characters at indexes 9 through 14 hold the test date as two-digit day,
            ' month and year, and a failed parse stops before any report is built.
            Dim dateString = regnum.Substring(9, 6)
            Dim dtDOJ1 As Date
            If Not DateTime.TryParseExact(dateString, "ddMMyy", CultureInfo.InvariantCulture, DateTimeStyles.None, dtDOJ1) Then
                MsgBox("Invalid test date in Registration Number")
                Exit Sub
            End If
            Dim st, mydate As String
            mydate = dtDOJ1.ToString("yyyy-MM-dd")
            ' Both sides are yyyy-MM-dd strings, so an ordinal string comparison orders them the
            ' same way as the dates, year first, then month, then day.
            If mydate >= "2015-12-27" Then
                Dim rpt As New TestResultReport ' Your own crystal report
                rpt.Refresh()

                ' Points the report's first data source at the configured server and database
                ' before any data is read, so the export uses those credentials instead of the
                ' ones saved in the report file.
                rpt.DataSourceConnections.Item(0).SetConnection(IP, DB1, USER1, PASS1)
                ' Doubling each single quote keeps the registration number inside the Crystal
                ' string literal, so a quote in the input cannot end the formula early.
                rpt.RecordSelectionFormula = "{TestResultsNew.regno} = '" & Replace(regnum, "'", "''") & "'"
                Cursor = Cursors.WaitCursor
                Dim DiskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions()
                Dim PDF_RTF_XLS_Word_Opts As New CrystalDecisions.Shared.PdfRtfWordFormatOptions()
                Dim tempo As String
                tempo = System.IO.Path.GetTempPath
                tempo = Replace(tempo, "file:\", "")
                Dim stpath As String
                stpath = tempo & "TestResult.pdf"
                ' The file name is fixed, so each export overwrites the previous TestResult.pdf in
                ' the temp folder.
                DiskOpts.DiskFileName = stpath

                With rpt.ExportOptions
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat

                    .DestinationOptions = DiskOpts
                    .FormatOptions = PDF_RTF_XLS_Word_Opts

                End With

                rpt.Export()
                ' The report is closed and disposed before the PDF is opened, so the viewer opens
                ' a file that has been fully written.
                rpt.Close()
                rpt.Dispose()
                Dim myProcess As New System.Diagnostics.Process()
                myProcess.StartInfo.FileName = stpath
                myProcess.StartInfo.CreateNoWindow = True
                ' Starting a process on the PDF path opens it in the default PDF application.
                myProcess.Start()
                Cursor = Cursors.Default
            Else
                MsgBox("This utility is available for the testdates beyond Sept 2016 only ")
            End If
        Else
            MsgBox("Invalid length")
        End If
    End Sub

    Private Sub PrintFeecalcSheetToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintFeecalcSheetToolStripMenuItem.Click
        Dim regnum As String
        regnum = InputBox("Please enter the Registration Number")
        regnum = Trim(regnum)
        ' Unlike the test-result handler, there is no date check here, and a number that is not 19
        ' characters is ignored with no message.
        If Len(regnum) = 19 Then
            Dim rpt As New Fcalcr ' Your own crystal report
            rpt.Refresh()

            rpt.DataSourceConnections.Item(0).SetConnection(IP, DB1, USER1, PASS1)
            ' Filters the fee calculation table to this one registration, with quotes doubled as
            ' in the test-result report.
            rpt.RecordSelectionFormula = "{feecalct.regno} = '" & Replace(regnum, "'", "''") & "'"
            Cursor = Cursors.WaitCursor
            Dim DiskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            Dim PDF_RTF_XLS_Word_Opts As New CrystalDecisions.Shared.PdfRtfWordFormatOptions()
            Dim tempo As String
            tempo = System.IO.Path.GetTempPath
            tempo = Replace(tempo, "file:\", "")
            Dim stpath As String
            stpath = tempo & "FeeCalc.pdf"
            DiskOpts.DiskFileName = stpath

            With rpt.ExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat

                .DestinationOptions = DiskOpts
                .FormatOptions = PDF_RTF_XLS_Word_Opts
            End With

            rpt.Export()
            rpt.Close()
            rpt.Dispose()
            Dim myProcess As New System.Diagnostics.Process()
            myProcess.StartInfo.FileName = stpath
            myProcess.StartInfo.CreateNoWindow = True
            myProcess.Start()
            Cursor = Cursors.Default
        End If

    End Sub

    Private Sub Panel7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint

    End Sub

    Private Sub PreResultAnalysisToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreResultAnalysisToolStripMenuItem.Click
        Dim testdate As String
        ' The date is expected as eight digits, ddMMyyyy, and leaving it blank skips parsing so an
        ' empty string is passed to the procedure.
        testdate = InputBox("Enter Test Date to Analyse", "Registration Analysis")
        Dim AsOdt As String = ""

        If Trim(testdate) <> "" Then
            Try
                ' ParseExact throws on any other format, and the Catch reports the error and
                ' leaves before the procedure runs.
                Dim dtDOJ1 As Date = DateTime.ParseExact(Trim(testdate), "ddMMyyyy", CultureInfo.InvariantCulture)
                Dim st, mydate As String
                AsOdt = dtDOJ1.ToString("yyyy-MM-dd")
            Catch ex As Exception
                MsgBox("Test Date Conversion Error.")
                Exit Sub
            End Try
        End If
        Cursor = Cursors.WaitCursor
        Dim params = New SqlParameter(0) {New SqlParameter("@testdate", SqlDbType.VarChar, 10)}
        params(0).Direction = ParameterDirection.Input
        params(0).Value = AsOdt

        Dim dt As New DataTable
        ' The stored procedure runs before the archive is fetched, so the download below picks up
        ' what this call produced.
        dt = enrcheck("sp_fillpreresult3", params)
        Dim tempo As String
        tempo = System.IO.Path.GetTempPath
        tempo = Replace(tempo, "file:\", "")
        Dim strpath As String
        strpath = tempo & "preresult.rar"
        ' The old archive and the extracted SovereignFTP folder are removed first, so a failed
        ' download or extraction cannot leave a stale spreadsheet to be opened.
        If My.Computer.FileSystem.FileExists(strpath) Then
            My.Computer.FileSystem.DeleteFile(strpath)
        End If

        If My.Computer.FileSystem.DirectoryExists(tempo & "SovereignFTP") Then
            My.Computer.FileSystem.DeleteDirectory(tempo & "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        Try
            Download(tempo, "preresult.rar")
        Catch ex As Exception
            MsgBox("Download Error" & ex.ToString)
        End Try

        Try
            ' Extraction errors are swallowed, and if nothing was extracted the Process.Start
            ' below fails and shows that error instead.
            UnRar(tempo, "preresult.rar")
        Catch ex As Exception

        End Try
        strpath = tempo & "SovereignFTP\preresult.xls"
        Try
            System.Diagnostics.Process.Start(strpath)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub OTATCollectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FinanceToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinanceToolStripMenuItem2.Click
        ' Each of the four clearpanel routines runs before Eform1 is docked into Panel7 for this
        ' screen.
        clearpanel11()
        clearpanel12()
        clearpanel21()
        clearpanel22()
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception
        End Try

        ' current_screen records which screen is loaded, for whatever code reads that shared
        ' value.
        current_screen = "MISF"
        Eform1.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Eform1)
        Eform1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Eform1.Dock = DockStyle.Fill
        ' Setting Panel3 to one pixel high collapses it, so Panel8 can fill the space left in
        ' Eform1.
        Eform1.Panel3.Height = 1
        Eform1.Panel8.Dock = DockStyle.Fill
        Eform1.Show()

        ' A new MISF is created on each selection and hosted borderless in the left pane of
        ' Eform1's split container.
        Dim f2 = New MISF()
        f2.TopLevel = False
        Eform1.SplitContainer1.Panel1.Controls.Add(f2)
        f2.FormBorderStyle = FormBorderStyle.None
        f2.Dock = DockStyle.Fill
        f2.Show()
    End Sub

    Private Sub PrintFormAckToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintFormAckToolStripMenuItem.Click
        Dim regnum As String
        regnum = InputBox("Please enter the Registration Number")
        regnum = Trim(regnum)
        If Len(regnum) = 19 Then
            Dim params = New SqlParameter(0) {New SqlParameter("@regno", SqlDbType.NVarChar, 20)}
            params(0).Direction = ParameterDirection.Input
            params(0).Value = regnum

            Dim dt As New DataTable
            dt = enrcheck("sp_getpnr", params)
            If dt.Rows.Count > 0 Then
                escrren3.tprogram.Text = dt.Rows(0)(1).ToString()
                escrren3.tstudy.Text = dt.Rows(0)(0).ToString()
                escrren3.generateFormAck(regnum, dt.Rows(0)(2).ToString())
            Else
                MsgBox("No Entry found or Finalised")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds the same Eform1 and MISF layout as the Finance menu item, but hides four of MISF's
    ''' menu items for the New Reports entry point.
    ''' </summary>
    Private Sub loadMIS()
        clearpanel11()
        clearpanel12()
        clearpanel21()
        clearpanel22()
        Try
            Panel7.Controls(0).Dispose()
        Catch ex As Exception

        End Try

        current_screen = "MISF"
        Eform1.TopLevel = False
        Panel7.Controls.Clear()
        Panel7.Controls.Add(Eform1)
        Eform1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Eform1.Dock = DockStyle.Fill
        Eform1.Panel3.Height = 1
        Eform1.Panel8.Dock = DockStyle.Fill
        Eform1.Show()

        Dim f2 = New MISF()
        f2.TopLevel = False
        Eform1.SplitContainer1.Panel1.Controls.Add(f2)
        f2.FormBorderStyle = FormBorderStyle.None
        f2.Dock = DockStyle.Fill
        f2.RegistrationToolStripMenuItem.Visible = False
        f2.EnrollmentToolStripMenuItem.Visible = False
        f2.ZaldedorToolStripMenuItem.Visible = False
        f2.USAUQToolStripMenuItem.Visible = False
        f2.Show()
    End Sub
    Private Sub NewReportsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewReportsToolStripMenuItem.Click
        loadMIS()
    End Sub
    Private Sub CreateDirectInstToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateDirectInstToolStripMenuItem.Click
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
        Eform1.ltitle.Text = "Create Manual Deposit Slip"
        Eform1.Show()
        ' Index 0 is the first screen Screen.AllScreens returns, and its width is given both to
        ' Panel7 and to the splitter distance, so the left pane, which holds the form, takes the
        ' full width.
        Dim screens As Screen() = Screen.AllScreens
        Dim width As Integer
        Dim height As Integer
        Dim mf As Integer
        height = screens(0).Bounds.Height
        width = screens(0).Bounds.Width
        With Eform1
            .Panel7.Width = width
            .SplitContainer1.SplitterDistance = width
        End With

        Dim f2 = New ManualDeposit()
        f2.TopLevel = False
        Eform1.SplitContainer1.Panel1.Controls.Add(f2)
        f2.FormBorderStyle = FormBorderStyle.None
        f2.Dock = DockStyle.Fill
        f2.Show()
    End Sub


    Private Sub PrintManualDepositSlipToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintManualDepositSlipToolStripMenuItem.Click

        Dim regnum As String
        regnum = InputBox("Please enter the Manual Deposit Slip number", "MANUAL DEPOSIT SLIP - PRINT")

        ' A blank or cancelled input (InputBox returns an empty string on Cancel) exits before
        ' anything is cleared, so the current screen stays in place.
        If Trim(regnum) = "" Then
            Exit Sub
        End If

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
        Eform1.ltitle.Text = "Print Manual Deposit Slip"
        Eform1.Show()
        Dim screens As Screen() = Screen.AllScreens
        Dim width As Integer
        Dim height As Integer
        Dim mf As Integer
        height = screens(0).Bounds.Height
        width = screens(0).Bounds.Width
        With Eform1
            .Panel7.Width = width
            .SplitContainer1.SplitterDistance = width
            ' Unlike the deposit-slip creation screen, Panel8 and the second splitter are also
            ' widened, because the report viewer goes into Panel8.
            .Panel8.Width = width
            .SplitContainer2.SplitterDistance = width
        End With

        With Eform1
            ' The viewer is created fresh and replaces anything already in Panel8, so repeated
            ' prints do not stack viewers.
            Dim crv1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer
            .Panel8.Controls.Clear()
            .Panel8.Dock = DockStyle.Fill
            .Panel8.Controls.Add(crv1)
            crv1.Dock = DockStyle.Fill

            Dim rpt As New DepositslipMRpt()
            rpt.Refresh()

            rpt.DataSourceConnections.Item(0).SetConnection(IP, DB1, USER1, PASS1)
            ' Each parameter allows custom values and has its current values cleared before one is
            ' added, so the report gets exactly the slip number entered and the centre in
            ' DEFAULTRCCODE.
            rpt.ParameterFields("@slno").AllowCustomValues = True
            rpt.ParameterFields("@slno").CurrentValues.Clear()
            rpt.ParameterFields("@slno").CurrentValues.AddValue(regnum)

            rpt.ParameterFields("@centre").AllowCustomValues = True
            rpt.ParameterFields("@centre").CurrentValues.Clear()
            rpt.ParameterFields("@centre").CurrentValues.AddValue(DEFAULTRCCODE)

            ' The viewer renders the report inside the form instead of exporting a file, after the
            ' connection and both parameters are set.
            crv1.ReportSource = rpt
            crv1.Refresh()
            crv1.Show()
        End With

    End Sub

End Class
