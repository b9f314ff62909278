Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' The application form of 010 (regform and its preview printview)
' and Reg15's hall ticket, each from Form1's menu after the login.
Public Class RegFormTests

    ' The work tree (tests/MSSQL.Tests/bin/Debug/net48 is five folders below it).
    Private Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))

    ' A schedule of programme 7002 at test centre 702 in twenty days, whose last number is 7.
    Private Shared Function Schedule() As Date
        Dim td As Date = Today.AddDays(20)
        Sql("sovereign", "delete from schedules where programcode='7002'")
        Sql("sovereign", "delete from registration where regno like '7002%'")
        ' Sequence 7 means the next registration of this schedule is numbered 0008.
        Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7002', '702', @p0, 7, 400, 0)", td)
        Return td
    End Function

    ' Fills the application form as the user types it.
    Private Shared Function Fill(ByVal td As Date) As MSSQL.regform
        MSSQL.My.MyProject.Forms.Form1.mnuRegistrationApplicationForm.PerformClick()
        Dim f = MSSQL.My.MyProject.Forms.regform
        ' The p boxes take programme 7002 and the t boxes take test centre 702, one digit each.
        f.p1.Text = "7" : f.p2.Text = "0" : f.p3.Text = "0" : f.p4.Text = "2"
        f.t1.Text = "7" : f.t2.Text = "0" : f.t3.Text = "2"
        Dim boxes() As TextBox = {f.d1, f.d2, f.m1, f.m2, f.y1, f.y2, f.y3, f.y4}
        For i = 0 To 7
            ' ddMMyyyy gives eight digits, one for each of the boxes in order.
            boxes(i).Text = td.ToString("ddMMyyyy").Substring(i, 1)
        Next
        f.s1.Text = "1" : f.s2.Text = "1"
        f.cname.Text = "meera nair"
        f.famount.Text = "400"
        Return f
    End Function

    ' Closes the print dialog the way a user cancels it.
    Friend Shared Sub CancelPrintDialogs()
        ' Unlike the accepting version, this closes each modal form that is not a message box,
        ' which a dialog takes as cancel. The timer ticks every 200 ms on the UI thread.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If d.Modal AndAlso d.GetType().Name <> "MessageBoxForm" Then d.Close()
                                   Next
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub ApplicationFormPrintNumbersAndSavesTheRegistration()
        Dim td = Schedule()
        Dim f As MSSQL.regform = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         f = Fill(td)
                                         ' The closer starts before Button12 so the print dialog
                                         ' is dismissed. The checks still expect the registration
                                         ' to be numbered and saved.
                                         CancelPrintDialogs()
                                         f.Button12.PerformClick()
                                     End Sub)
        ' The expected number is 7002, then 01, then 702, then the date as ddMMyy, then 0008, one
        ' past the schedule's sequence of 7.
        Dim regno As String = "7002" & "01" & "702" & td.ToString("ddMMyy") & "0008"
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        ' regno here is a member of the form itself, not a text box.
        Assert.Equal(regno, f.regno)
        Assert.Equal("Meera Nair", Sql("sovereign", "select candidatename from registration where regno=@p0", regno))
        Assert.NotNull(Sql("sovereign", "select sid from registration where regno=@p0", regno))
    End Sub

    <Fact>
    Public Sub RegistrationFormPrintsTheHallTicket()
        Const regno As String = "7003041010101260001"
        Sql("sovereign", "delete from registration where regno=@p0", regno)
        Sql("agent", "delete from emailhalltickets where regno=@p0", regno)
        ' The registration is inserted directly with SID 5, so the hall ticket prints for an
        ' existing row without any save on Reg15.
        Sql("sovereign", "insert into registration (regno, candidatename, testcentre, regcentre, testfee, amount, mode, testdate, dateregd, timeregd, sid, live) values (@p0, 'Kiran Das', '101', '11', 500, 590, 'CASH', '2026-01-01', '2025-12-01', '10:30', '5', 1)", regno)
        Dim pdf As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationType.PerformClick()
                                         Dim r = MSSQL.My.MyProject.Forms.reg1
                                         r.rbnew.Checked = True
                                         r.Button1.PerformClick()
                                         Dim f = MSSQL.My.MyProject.Forms.Reg15
                                         ' Only the number is typed, and Button2 prints from it.
                                         f.tregno.Text = regno
                                         ' The program's folder is its working folder, as start.sh runs it (the logo is read relative to it).
                                         Environment.CurrentDirectory = Path.Combine(Root, "010_MSSQL", "src", "bin", "Debug", "net48")
                                         Try
                                             f.Button2.PerformClick()
                                         Catch ex As System.ComponentModel.Win32Exception
                                             ' Mono has no viewer to hand the PDF to; the slip is written before that.
                                         End Try
                                         pdf = Path.Combine(Path.GetDirectoryName(New Uri(GetType(MSSQL.Reg15).Assembly.CodeBase).LocalPath), regno & ".pdf")
                                     End Sub)
        ' The box texts go into the failure message, to show why no PDF was written.
        Assert.True(File.Exists(pdf), pdf & ": " & String.Join(" | ", boxes))
        Assert.True(New FileInfo(pdf).Length > 0)
        ' Printing is also expected to put the candidate's name into agent's registrations under
        ' the same regno.
        Assert.Equal("Kiran Das", Sql("agent", "select cname from registrations where regno=@p0", regno))
    End Sub
End Class
