Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' Reg15's Save (then its Print Hallticket and Email Hallticket), the print of a hall ticket through
' printview to the machine's printer (cups-pdf: each print a PDF) with the SMS after it, and
' Quick's date lists, each from Form1's menu after the login.
Public Class Reg15QuickTests

    ' The work tree (tests/MSSQL.Tests/bin/Debug/net48 is five folders below it).
    Private Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))

    ' Where the PDF printer writes its prints: the Out folder of cups-pdf's own settings.
    Private Shared Function PrintFolder() As String
        ' The first line starting with "Out " gives the folder, with the keyword and its space cut
        ' off and the rest trimmed. Nothing comes back when there is no such line, which the print
        ' test asserts against.
        For Each l As String In File.ReadAllLines("/etc/cups/cups-pdf.conf")
            If l.StartsWith("Out ") Then Return l.Substring(4).Trim()
        Next
        Return Nothing
    End Function

    ' Answers the print dialog the way a user presses its Print (OK) button.
    Private Shared Sub AcceptPrintDialogs()
        ' A WinForms timer ticks on the UI thread's message loop, so its ticks keep arriving while
        ' a modal dialog runs its own loop inside PerformClick. That is the moment the dialog can
        ' be answered.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' The open forms are copied to a list first, because closing a
                                   ' dialog changes Application.OpenForms during the loop.
                                   For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       ' Message boxes are left alone, so their texts still reach
                                       ' the test, and only other modal forms, such as the print
                                       ' dialog, are answered.
                                       If d.Modal AndAlso d.GetType().Name <> "MessageBoxForm" Then
                                           Dim ok = d.AcceptButton
                                           ' A dialog with an AcceptButton gets it clicked, so its
                                           ' own OK handler runs. One without gets DialogResult
                                           ' OK, which closes a modal form with that result.
                                           If ok IsNot Nothing Then ok.PerformClick() Else d.DialogResult = DialogResult.OK
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub HallTicketPrintedFromThePreviewLandsAsAPdfAndTextsTheCandidate()
        ' The test date is put both into the schedule row and, digit by digit, into the form.
        Dim td As Date = Today.AddDays(21)
        Sql("sovereign", "delete from schedules where programcode='7015'")
        Sql("sovereign", "delete from registration where regno like '7015%'")
        ' With sequence 0, the first registration of this schedule is numbered 0001, as the
        ' expected regno below shows. The fee of 400 matches the amount typed into the form.
        Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7015', '715', @p0, 0, 400, 0)", td)
        Dim folder = PrintFolder()
        Assert.False(folder Is Nothing, "no cups-pdf Out folder")
        ' Counting the PDFs beforehand lets the check find a new file without knowing its name. A
        ' folder that does not exist yet counts as zero.
        Dim before = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").Length, 0)
        Dim smslog = Path.Combine(Root, ".services", "gateways", "sms.log")
        ' The log's length is remembered so the check reads only what was appended after this
        ' point.
        Dim smsBefore = If(File.Exists(smslog), File.ReadAllText(smslog).Length, 0)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationApplicationForm.PerformClick()
                                         Dim f = MSSQL.My.MyProject.Forms.regform
                                         ' p1 to p4 take programme 7015 one digit per box, and t1
                                         ' to t3 take test centre 715.
                                         f.p1.Text = "7" : f.p2.Text = "0" : f.p3.Text = "1" : f.p4.Text = "5"
                                         f.t1.Text = "7" : f.t2.Text = "1" : f.t3.Text = "5"
                                         Dim d() As TextBox = {f.d1, f.d2, f.m1, f.m2, f.y1, f.y2, f.y3, f.y4}
                                         For i = 0 To 7
                                             ' The ddMMyyyy form always has eight digits, so index
                                             ' i feeds box i: two for the day, two for the month
                                             ' and four for the year.
                                             d(i).Text = td.ToString("ddMMyyyy").Substring(i, 1)
                                         Next
                                         f.s1.Text = "1" : f.s2.Text = "1"
                                         f.cname.Text = "tara sen"
                                         f.famount.Text = "400"
                                         f.Button1.PerformClick()
                                         ' The expected number is 7015, then 04, then 715, then
                                         ' the date as ddMMyy, then 0001, one past the schedule's
                                         ' sequence of 0.
                                         Dim regno = "7015" & "04" & "715" & td.ToString("ddMMyy") & "0001"
                                         ' No mobile was typed on the form, so it is written into
                                         ' the saved row before printing. The SMS check looks for
                                         ' this number.
                                         Sql("sovereign", "update registration set candidatemobile='9811115015' where regno=@p0", regno)
                                         ' The dialog answerer starts before Button4, because the
                                         ' print dialog it opens would otherwise wait for a user.
                                         AcceptPrintDialogs()
                                         MSSQL.My.MyProject.Forms.printview.Button4.PerformClick()
                                     End Sub)
        ' Any message box fails the test, with the box texts in the failure message.
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Dim waited = 0
        ' The PDF appears after the job has left the program, so the check polls every half
        ' second, for at most 30 seconds, until the folder holds more PDFs than before.
        While (Not Directory.Exists(folder) OrElse Directory.GetFiles(folder, "*.pdf").Length = before) AndAlso waited < 30000
            Threading.Thread.Sleep(500) : waited += 500
        End While
        Assert.True(Directory.GetFiles(folder, "*.pdf").Length > before, "no new PDF in " & folder)
        Assert.Contains("9811115015", File.ReadAllText(smslog).Substring(smsBefore))
    End Sub

    ' A schedule of a programme at a test centre in 22 days on both sides: Agent's testschedules
    ' (Reg15's check and fee) and sovereign's schedules (the numbering), whose last number is 4.
    Private Shared Function Schedule(ByVal pc As String, ByVal tc As String, ByVal id As Integer) As Date
        ' The date is returned so each caller puts the same one into the form and into the
        ' expected regno.
        Dim td As Date = Today.AddDays(22)
        Sql("sovereign", "delete from schedules where programcode=@p0", pc)
        Sql("sovereign", "delete from registration where regno like @p0", pc & "%")
        ' Sequence 4 means the next registration of this schedule is numbered 0005, and a
        ' successful save should leave the sequence at 5.
        Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values (@p0, @p1, @p2, 4, 500, 0)", pc, tc, td)
        ' The agent row is keyed by the given scheduleid. Both sides carry a fee of 500 on the
        ' same date and centre.
        Sql("agent", "delete from testschedules where scheduleid=@p0", id)
        Sql("agent", "insert into testschedules (scheduleid, programcode, testcentrecode, testdate, testfee) values (@p0, @p1, @p2, @p3, 500)", id, pc, tc, td)
        Return td
    End Function

    ' Registration Type (new candidate) opens Reg15, filled as the user types it, paid in cash.
    Private Shared Function Fill(ByVal pc As String, ByVal tc As String, ByVal td As Date) As MSSQL.Reg15
        MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationType.PerformClick()
        Dim r = MSSQL.My.MyProject.Forms.reg1
        r.rbnew.Checked = True
        ' With rbnew checked, reg1's Button1 opens Reg15 for a new candidate.
        r.Button1.PerformClick()
        Dim f = MSSQL.My.MyProject.Forms.Reg15
        f.sname1.Text = "neha" : f.sname3.Text = "gupta" : f.rbfemale.Checked = True
        f.tdob.Text = "01022010"
        f.sprogram.Text = pc : f.stestcentre.Text = tc : f.stestdate.Text = td.ToString("ddMMyyyy")
        f.sstudycentre.Text = "11"
        f.cmobile.Text = "9811116016" : f.rbpmob1.Checked = True
        f.cmail.Text = "neha@example.org" : f.rbpmail1.Checked = True
        ' Paying in cash needs no instrument details. The refusal test switches to rbdd to reach
        ' that check.
        f.rbcash.Checked = True
        ' The form is returned without saving, so each test decides what to press.
        Return f
    End Function

    <Fact>
    Public Sub RegistrationFormSavesThenPrintsAndMailsTheHallTicket()
        Dim td = Schedule("7016", "716", 97016)
        ' Sequence 4 from Schedule gives this number its ending 0005.
        Dim regno As String = "7016" & "04" & "716" & td.ToString("ddMMyy") & "0005"
        Sql("agent", "delete from emailhalltickets where regno=@p0", regno)
        Dim smslog = Path.Combine(Root, ".services", "gateways", "sms.log")
        Dim smsBefore = If(File.Exists(smslog), File.ReadAllText(smslog).Length, 0)
        ' f is declared outside RunUi so its boxes can still be read after the UI work is over.
        Dim f As MSSQL.Reg15 = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         f = Fill("7016", "716", td)
                                         f.Button1.PerformClick()
                                         ' The program's folder is its working folder, as start.sh runs it (the logo is read relative to it).
                                         Environment.CurrentDirectory = Path.Combine(Root, "010_MSSQL", "src", "bin", "Debug", "net48")
                                         ' Printing and mailing come after the save, which is what
                                         ' fills tregno with the new number. The checks expect a
                                         ' PDF beside the program assembly, a copy in the ftp
                                         ' folder's Halltickets, an emailhalltickets row and an
                                         ' SMS.
                                         f.Button2.PerformClick()
                                         f.Button3.PerformClick()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal(regno, f.tregno.Text)
        ' "neha" and "gupta" were typed, so the save is expected to capitalise each part and join
        ' them with one space.
        Assert.Equal("Neha Gupta", Sql("sovereign", "select candidatename from registration where regno=@p0", regno))
        Assert.Equal(5, CInt(Sql("sovereign", "select sequence from schedules where programcode='7016'")))
        Assert.Equal(f.tsid.Text, Sql("sovereign", "select sid from registration where regno=@p0", regno).ToString)
        ' CodeBase gives the assembly's location as a URI, and LocalPath turns it into a file
        ' path.
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(New Uri(GetType(MSSQL.Reg15).Assembly.CodeBase).LocalPath), regno & ".pdf")))
        Assert.True(File.Exists(Path.Combine(Root, ".services", "ftp", "Halltickets", regno & ".pdf")))
        Assert.Equal("neha@example.org", Sql("agent", "select sendto from emailhalltickets where regno=@p0", regno))
        Assert.Contains("9811116016", File.ReadAllText(smslog).Substring(smsBefore))
    End Sub

    <Fact>
    Public Sub RegistrationFormSaveRefusesAnEntryItsChecksStop()
        ' Only 7018 has a schedule. 7019's rows are removed on both sides, so the first save finds
        ' none.
        Dim td = Schedule("7018", "718", 97018)
        Sql("sovereign", "delete from schedules where programcode='7019'")
        Sql("agent", "delete from testschedules where programcode='7019'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim f = Fill("7019", "718", td)
                                         ' The first save, for programme 7019, stops at the
                                         ' schedule check.
                                         f.Button1.PerformClick()
                                         f.sprogram.Text = "7018"
                                         ' The second save has a valid programme but DD payment
                                         ' with no instrument details.
                                         f.rbdd.Checked = True
                                         f.Button1.PerformClick()
                                         f.rbcash.Checked = True
                                         ' The third save is back to cash, but with a fee of 300
                                         ' against the scheduled 500, which asks for a reason.
                                         f.testfee.Text = "300"
                                         f.Button1.PerformClick()
                                     End Sub)
        ' One message per save, in the order the saves were made.
        Assert.Equal({"Sorry! no valid test schedule found.",
                      "Please enter the instrument number, its date (ddmmyyyy) and the bank.",
                      "Please enter a valid reason"}, boxes.ToArray())
        Assert.Equal(0, CInt(Sql("sovereign", "select count(*) from registration where regno like '701%' and preference1 in ('7018', '7019')")))
        ' Sequence 4 is unchanged, so a refused save takes no number.
        Assert.Equal(4, CInt(Sql("sovereign", "select sequence from schedules where programcode='7018'")))
    End Sub

    <Fact>
    Public Sub RegistrationScreenListsTheBirthDateAndTakesThePickedDateOfBirth()
        Dim lists As Integer() = Nothing
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                             Dim q = MSSQL.My.MyProject.Forms.Quick
                             ' The user clicks into the day of birth (focus does not follow clicks under Xvfb).
                             q.ActiveControl = q.cmbDt
                             ' The lists are counted after the day box gets focus.
                             lists = {q.cmbDt.Items.Count, q.CmbMnth.Items.Count, q.CmbYr.Items.Count}
                             q.cmbDt.SelectedItem = "05"
                             q.CmbMnth.SelectedItem = "Mar"
                             q.CmbYr.SelectedItem = "2010"
                         End Sub)
        ' The expected counts are 31 days, 12 months and 36 years.
        Assert.Equal({31, 12, 36}, lists)
        ' dob is shared module state set by the three picks, and it is read after RunUi has
        ' finished.
        Assert.Equal(New Date(2010, 3, 5), MSSQL.QuickMod.dob)
    End Sub
End Class
