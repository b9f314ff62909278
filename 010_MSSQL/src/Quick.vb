' Prints a hall ticket for one registration and handles a few form events. The PrintPage handler
' reads the form's text boxes and combo boxes, the form-level values bno, pc, tcc, rc, td, strno
' and REMARK, and three lookups through AssignTableServer. It draws each row at one of a few fixed
' x columns while a single running y value grows by 16 per row, so the whole ticket fits on one
' page. Load clears all nine tab pages and the session values before entry starts. Choosing a
' class refills three program lists, and the payment mode turns the instrument fields on or off.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Transactions
Imports System.Drawing
#If CompilerVersion <= 850 Then
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
#End If
Partial Public Class Quick
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lays out the whole ticket top to bottom in one pass: a two-column summary, a one-column
    ''' block of fee figures, a barcode, the candidate details, the schedule and the closing notes.
    ''' Rows that come from a lookup or a split can take more than one line, so every later row
    ''' shifts down with them.
    ''' </summary>
    Public Sub PrintHallTicket_printpage(ByVal sender As Object, ByVal ev As PrintPageEventArgs) Handles PrintHallTicket.PrintPage
        Dim linesPerPage As Single = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = 0
        Dim topMargin As Single = 0
        Dim line As String = Nothing
        Dim brush As New SolidBrush(Color.Black)
        Dim font As New Font("Tahoma", 10)
        Dim barFont As New Font("IDAutomationHC39M", 8)
        Dim bigFont As New Font("Tahoma", 12)
        Dim smallFont As New Font("Tahoma", 8)
        Dim boldFont As New Font("Tahoma", 8, FontStyle.Bold)
        Dim mystring As String = ""
        Dim mobnx As Integer
        leftMargin = ev.MarginBounds.Left
        topMargin = ev.MarginBounds.Top
        linesPerPage = ev.MarginBounds.Height / font.GetHeight(ev.Graphics)
        ' Despite the shared prefix, scol1 is the running y position, starting at 10, while scol2
        ' to scol5 are the x positions of the label and value columns.
        Dim scol1, scol2, scol3, scol4, scol5 As Integer
        scol1 = 10
        scol2 = 30
        scol3 = 220
        scol4 = 450
        scol5 = 610
        Dim testfee1 As Integer
        ev.Graphics.DrawString("Name of the Student", font, brush, scol2, scol1)
        ev.Graphics.DrawString(sname.Text, font, brush, scol3, scol1)
        ev.Graphics.DrawString("Reference Number ", font, brush, scol4, scol1)
        ev.Graphics.DrawString(bno, font, brush, scol5, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Registration No.", font, brush, scol2, scol1)
        ' Splits the registration number into groups of 4, 5, 6 and 4 characters, so txtRENO must
        ' hold at least 19 characters or Substring throws. The grouped text is drawn again in the
        ' large font further down.
        mystring = txtRENO.Text.Substring(0, 4) + " " + txtRENO.Text.Substring(4, 5) + " " + txtRENO.Text.Substring(9, 6) + " " + txtRENO.Text.Substring(15, 4)
        ev.Graphics.DrawString(mystring, font, brush, scol3, scol1)
        ev.Graphics.DrawString("Test Fee ", font, brush, scol4, scol1)
        ' Takes the tax out of the fee total. With fee 1124 and rate 12.36 this gives 1124 /
        ' 1.1236 = 1000.36, rounded to 1000. Math.Round on a Double rounds halves to even.
        testfee1 = Math.Round(Val(txtFee.Text) / (1 + Val(txtSTR.Text) / 100))
        ev.Graphics.DrawString(New Decimal(testfee1).ToString, font, brush, scol5, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Program", font, brush, scol2, scol1)
        ev.Graphics.DrawString(pc & "-" & Strings.Left(CmbProgram.Text, 25), font, brush, scol3, scol1)
        ev.Graphics.DrawString("Tax / Ed.Cess ", font, brush, scol4, scol1)
        ' The tax is the remainder after the base fee, so base plus tax always equals the fee; in
        ' the example above, 1124 - 1000 = 124.
        ev.Graphics.DrawString(Math.Round(Val(txtFee.Text) - testfee1).ToString, font, brush, scol5, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Test Date", font, brush, scol2, scol1)
        ev.Graphics.DrawString(Format(td, "dd-MMMM-yyyy"), font, brush, scol3, scol1)
        ev.Graphics.DrawString("Caution Deposit ", font, brush, scol4, scol1)
        ev.Graphics.DrawString(txtCD.Text.ToString, font, brush, scol5, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Test Centre", font, brush, scol2, scol1)
        ev.Graphics.DrawString(tcc & "-" & Strings.Left(CmbTestCentre.Text, 25), font, brush, scol3, scol1)
        ev.Graphics.DrawString("Amount Collected ", font, brush, scol4, scol1)
        ev.Graphics.DrawString(Trim(txtAmt.Text.ToString), font, brush, scol5, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Registration Centre", font, brush, scol2, scol1)
        ev.Graphics.DrawString(rc & "-" & Strings.Left(RegCentre.Text, 25), font, brush, scol3, scol1)
        ev.Graphics.DrawString("Mode of Payment ", font, brush, scol4, scol1)
        ev.Graphics.DrawString(CmbMode.Text.ToString, font, brush, scol5, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Date of Regn.", font, brush, scol2, scol1)
        ev.Graphics.DrawString(Convert.ToDateTime(txtRD.Text).ToString("dd-MMM-yyyy"), font, brush, scol3, scol1)
        ev.Graphics.DrawString("Registration Mode ", font, brush, scol4, scol1)
        ev.Graphics.DrawString("Normal", font, brush, scol5, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Service Tax Reg.No.", font, brush, scol2, scol1)
        ev.Graphics.DrawString(strno.ToString, font, brush, scol3, scol1)
        ev.Graphics.DrawString("Regby / Remark ", font, brush, scol4, scol1)
        ' Prints the remark when one is set; otherwise it falls back to the registering user's
        ' name taken from Form1.
        If REMARK <> "" Then
            ev.Graphics.DrawString(Trim(REMARK), font, brush, scol5, scol1)
        Else
            ev.Graphics.DrawString(Form1.regby.Text, font, brush, scol5, scol1)
        End If
        scol1 = scol1 + 16
        ev.Graphics.DrawString("Application No. ", font, brush, scol4, scol1)
        ev.Graphics.DrawString(Applicationno.Text.ToString, font, brush, scol5, scol1)

        Dim countryring As Object
        scol1 = scol1 + 16
        ' Wraps the raw registration number, without the group spaces, in ! markers at both ends
        ' and draws it in the font held in barFont. The same text is drawn again lower down.
        countryring = "!" & txtRENO.Text & "!"
        ev.Graphics.DrawString(countryring, barFont, brush, scol3, scol1)

        ' Adds 64 units on top of the usual row step, leaving room below the barcode line before
        ' the next block.
        scol1 = scol1 + 16 + 64

        ' Second block: the reference number and fee figures again, this time as label and value
        ' in the two left columns.
        ev.Graphics.DrawString("Reference Number ", font, brush, scol2, scol1)
        ev.Graphics.DrawString(bno, font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Test Fee ", font, brush, scol2, scol1)
        ev.Graphics.DrawString(New Decimal(testfee1).ToString, font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Tax / Ed.Cess ", font, brush, scol2, scol1)
        ev.Graphics.DrawString((Math.Round(Val(txtFee.Text) - testfee1)).ToString, font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Caution Deposit ", font, brush, scol2, scol1)
        ev.Graphics.DrawString(txtCD.Text.ToString, font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Amount Collected ", font, brush, scol2, scol1)
        ev.Graphics.DrawString(Trim(txtAmt.Text.ToString), font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Service Tax Reg.No.", font, brush, scol2, scol1)
        ev.Graphics.DrawString(strno.ToString, font, brush, scol3, scol1)

        scol1 = scol1 + 32

        ev.Graphics.DrawString(countryring, barFont, brush, scol2, scol1)

        ' Adds 48 units after the second barcode before the registration number is shown in the
        ' larger font.
        scol1 = scol1 + 48
        ev.Graphics.DrawString("Registration No.", font, brush, scol2, scol1)
        ev.Graphics.DrawString(mystring, bigFont, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("( NB:    Space provided in the Registration Number is only to ease readability )", smallFont, brush, scol2, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("( Web Access Code is  " & webcode(txtRENO.Text) & " )", smallFont, brush, scol2, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Program", font, brush, scol2, scol1)
        ev.Graphics.DrawString(CmbProgram.Text, font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Candidate Name", font, brush, scol2, scol1)
        ev.Graphics.DrawString(sname.Text, font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Contact Details", font, brush, scol2, scol1)
        ev.Graphics.DrawString(smailid.Text & "-" & smobile.Text, font, brush, scol3, scol1)
        scol1 = scol1 + 16
        ev.Graphics.DrawString(txtMadd1.Text, font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString(txtMadd2.Text, font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString(txtMcity.Text, font, brush, scol3, scol1)

        ' Shares its row with the city, shifted 100 units to the right.
        ev.Graphics.DrawString(txtMpin.Text, font, brush, scol3 + 100, scol1)


        scol1 = scol1 + 16
        ev.Graphics.DrawString("Type of Test", font, brush, scol2, scol1)
        ev.Graphics.DrawString(txtTYPE.Text, font, brush, scol3, scol1)


        scol1 = scol1 + 16
        ev.Graphics.DrawString("Test Centre", font, brush, scol2, scol1)
        ev.Graphics.DrawString(CmbTestCentre.Text, boldFont, brush, scol3, scol1)
        scol1 = scol1 + 16
        ev.Graphics.DrawString("Test Date", font, brush, scol2, scol1)
        ' Unlike the summary row, this format puts the full weekday name before the date.
        ev.Graphics.DrawString(Format(td, "dddd dd-MMMM-yyyy"), font, brush, scol3, scol1)

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Exam Schedule", font, brush, scol2, scol1)
        ' Fetches the schedule text for the test plan. Single quotes in the code are doubled so
        ' the value stays inside the SQL string literal.
        tps = AssignTableServer("Select TestPlanDetails from TestPlans where TestPlanCode='" & Replace(Trim(txtTP.Text), "'", "''") & "'", "TestPlans")
        Dim src As String = tps
        Dim testarray() As String
        Dim rawdata As String

        ' Each comma-separated part of the schedule gets its own row. Because y advances inside
        ' the loop, the Reporting Time row lands just below the last part.
        testarray = src.Split(","c)
        For Each rawdata In testarray
            ev.Graphics.DrawString(Trim(rawdata), font, brush, scol3, scol1)
            scol1 = scol1 + 16
        Next

        ev.Graphics.DrawString("Reporting Time ", font, brush, scol2, scol1)
        ev.Graphics.DrawString("45 Minutes before the start of first Exam.", font, brush, scol3, scol1)

        scol1 = scol1 + 16

        ev.Graphics.DrawString("Registration Date", font, brush, scol2, scol1)
        ev.Graphics.DrawString(Convert.ToDateTime(txtRD.Text).ToString("dd-MMM-yyyy"), font, brush, scol3, scol1)
        ' Two-step lookup that reuses cc: first the test centre's control centre code, then that
        ' code is used as a registration centre code to fetch the centre's name.
        cc = AssignTableServer("Select controlcentre from testcentres where testcentrecode = '" & Replace(tcc, "'", "''") & "'", "TestCentres")
        cc = AssignTableServer("Select regcentrename from Regaddresses where regcentrecode = '" & Replace(cc, "'", "''") & "'", "RegAddresses")

        scol1 = scol1 + 16
        ev.Graphics.DrawString("Registration Centre", font, brush, scol2, scol1)
        ev.Graphics.DrawString(rc & "-" & RegCentre.Text, boldFont, brush, scol3, scol1)
        scol1 = scol1 + 16
        ev.Graphics.DrawString("Controlling SOLRENOR Centre", font, brush, scol2, scol1)
        ' Wraps names longer than 70 characters. The loop walks back from character 70 (1-based
        ' Mid) to the nearest space. For example, with a space at position 65 the first line is
        ' Substring(0, 65), which ends with that space, and the second line starts at character
        ' 66. If no space is found after position 1, mobnx ends at 1 and the full name prints on
        ' one line.
        mobnx = 0
        If Len(cc) > 70 Then
            mobnx = 70
            Do While mobnx > 1
                If Mid(cc, mobnx, 1) <> " " Then
                    mobnx = mobnx - 1
                Else
                    Exit Do
                End If

            Loop
        Else
            mobnx = 1
        End If
        If mobnx = 1 Then
            ev.Graphics.DrawString(cc, boldFont, brush, scol3, scol1)
        Else
            ev.Graphics.DrawString(cc.Substring(0, mobnx), boldFont, brush, scol3, scol1)
            scol1 = scol1 + 16
            ev.Graphics.DrawString(cc.Substring(mobnx), boldFont, brush, scol3, scol1)
        End If
        ' cc is reused for the schedule remarks, matched by centre, program and test date. The
        ' date is formatted dd/MM/yyyy so it equals SQL Server's convert style 103 applied to the
        ' stored testdate.
        cc = AssignTableServer("Select remarks from schedules where testcentrecode = '" & Replace(tcc, "'", "''") & "' and programcode= '" & Replace(pc, "'", "''") & "' and convert(varchar(10),testdate,103)= '" & Convert.ToDateTime(CmbTestDate.Text).ToString("dd/MM/yyyy") & "'", "Schedules")
        If Trim(cc) <> "" Then

            ' Same word-break rule as the centre name, with an 85-character limit for the note.
            If Len(cc) > 85 Then
                mobnx = 85
                Do While mobnx > 1
                    If Mid(cc, mobnx, 1) <> " " Then
                        mobnx = mobnx - 1
                    Else
                        Exit Do
                    End If
                Loop
            Else
                mobnx = 1
            End If
            If mobnx = 1 Then
                ' The note starts 80 units lower, with the same extra gap used after the first
                ' barcode.
                scol1 = scol1 + 16 + 64
                ev.Graphics.DrawString("NOTE - : " & cc, font, brush, scol2, scol1)
            Else
                scol1 = scol1 + 16 + 64
                ev.Graphics.DrawString("NOTE - : " & cc.Substring(0, mobnx), font, brush, scol2, scol1)
                scol1 = scol1 + 16
                ev.Graphics.DrawString(cc.Substring(mobnx), font, brush, scol2, scol1)
            End If
        End If
        ' Adds two rows of space before the closing message, whether or not a note was printed.
        scol1 = scol1 + 16 * 2
        ev.Graphics.DrawString("We Recommend you to update your contact details online at our website http://www.solrenor.com/regupdate.htm", font, brush, scol2, scol1)
        scol1 = scol1 + 16

        ev.Graphics.DrawString(" to ensure easy decleration of results / smooth enrollment process.", font, brush, scol2, scol1)

        ' The ticket always ends on this page; nothing is carried over to another page.
        ev.HasMorePages = False

        ' Frees the brush and fonts created at the top of this handler; they are made again on
        ' each print.
        brush.Dispose()
        font.Dispose()
        barFont.Dispose()
        bigFont.Dispose()
        smallFont.Dispose()
        boldFont.Dispose()
    End Sub


    Public Sub PrintHallTicketimage_printpage(ByVal sender As Object, ByVal ev As PrintPageEventArgs) Handles PrintHallTicket.PrintPage

    End Sub
    ''' <summary>
    ''' Prints the image file named by filetoprint at half its pixel size, near the top-left corner,
    ''' as a single page. The image is disposed so the file is not held open afterwards.
    ''' </summary>
    Public Sub GraphicPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim img As Image = Image.FromFile(filetoprint)
        e.Graphics.DrawImage(img, 0.1F, 0.1F, img.Width * 0.5F, img.Height * 0.5F)
        img.Dispose()
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Clicking empty space on the first tab moves the cursor to the test date box.
    ''' </summary>
    Private Sub TabPage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.Click
        CmbTestDate.Focus()
    End Sub

    Private Sub Quick_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub Quick_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Mono enters each page it selects as the pages are taken down: none is selected first.
        TabControl1.SelectedIndex = -1
        ' Removes the pages only after the selection has been cleared, and then disposes the form.
        TabControl1.TabPages.Clear()
        Dispose()
    End Sub

    Private Sub Quick_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    ''' <summary>
    ''' Resets everything before entry starts: the screen scaling, the error counter, the
    ''' found-student flag, every control on the nine tab pages, and the student id together with
    ''' its text box.
    ''' </summary>
    Private Sub Quick_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ErrorNUM = 0
        foundsid = False
        ClearAll(TabPage1)
        ClearAll(TabPage2)
        ClearAll(TabPage3)
        ClearAll(TabPage4)
        ClearAll(TabPage5)
        ClearAll(TabPage6)
        ClearAll(TabPage7)
        ClearAll(TabPage8)
        ClearAll(TabPage9)
        SID = ""
        sidtext.Text = ""

    End Sub

    Private Sub CmbClass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbClass.GotFocus
        ' Shows help for the current step and the next one in the side panel while the class box
        ' has focus.
        help1.Text = " Current Step:" & vbNewLine & "Please Enter the Class in which Student is eligible for seeking admission in SOLRENOR." & vbNewLine & vbNewLine & " Next Step:" & vbNewLine & " Use TAB key or mouse to select Board"

    End Sub

    ''' <summary>
    ''' Runs both when focus leaves the box and when the selection changes. The same query fills all
    ''' three program lists: programs whose eligibility matches the chosen class and that have at
    ''' least one schedule dated after the server's current time, sorted by name.
    ''' </summary>
    Private Sub CmbClass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbClass.LostFocus, CmbClass.SelectedIndexChanged
        help1.Text = ""
        LoadTableServer("Select ProgramName from Programs where Eligibility= '" & Replace(CStr(CmbClass.SelectedItem), "'", "''") & "' and Programs.ProgramCode in (Select Schedules.ProgramCode from Schedules where Schedules.TestDate >getdate() ) order by Programs.ProgramName ASC", "Programs", CmbProgram)
        LoadTableServer("Select ProgramName from Programs where Eligibility= '" & Replace(CStr(CmbClass.SelectedItem), "'", "''") & "' and Programs.ProgramCode in (Select Schedules.ProgramCode from Schedules where Schedules.TestDate >getdate()  ) order by Programs.ProgramName ASC", "Programs", CmbProgram2)
        LoadTableServer("Select ProgramName from Programs where Eligibility= '" & Replace(CStr(CmbClass.SelectedItem), "'", "''") & "' and Programs.ProgramCode in (Select Schedules.ProgramCode from Schedules where Schedules.TestDate >getdate()  ) order by Programs.ProgramName ASC", "Programs", cmbProgram3)

    End Sub

    Private Sub CmbMode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMode.LostFocus
        ' The comparison ignores case. Cash turns off the instrument number, date and drawn-on
        ' fields. D.D turns them on and moves the cursor to the first one. Any other text leaves
        ' them as they were.
        If UCase(CmbMode.Text) = "CASH" Then
            txtINS.Enabled = False
            txtINSDT.Enabled = False
            txtDRAWN.Enabled = False

        ElseIf UCase(CmbMode.Text) = "D.D" Then
            txtINS.Enabled = True
            txtINSDT.Enabled = True
            txtDRAWN.Enabled = True
            txtINS.Focus()
        End If
    End Sub



    Private Sub CmbMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMode.SelectedIndexChanged

    End Sub

    Private Sub TabPage4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Click

    End Sub
End Class
