' Shows and prints single-page documents built from the fields of other forms, using GDI+ drawing
' in PrintPage handlers. Printscr_PrintPage renders the text of users.RichTextBox1 for
' Printscrdoc, and Printscr1_PrintPage lays out a registration slip for Printscrdoc1 from the
' testcentre form plus a remark read through AssignTableServer. On load, the preview control is
' bound to Printscrdoc, and Button2 sends that same document to the printer chosen in Form1's
' dialog. GraphicPrint draws an image file at half size.
Imports System.Drawing.Printing
Public Class printscr
    ''' <summary>
    ''' Draws the whole rich text in one DrawString call at the page origin (0,0), not inside the
    ''' margins, and always sets HasMorePages to False, so text longer than one page is cut off
    ''' rather than continued.
    ''' </summary>
    Sub Printscr_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs) Handles Printscrdoc.PrintPage

        Dim linesPerPage As Single = 0
        Dim topMargin As Single = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = 0
        Dim TabStop As Single = 0
        Dim StrToPrint As String
        linesPerPage = 0
        count = 0
        leftMargin = 0
        TabStop = 0
        StrToPrint = "THIS IS ONLY SAMPLE PRINTING FROM VB.NET"
        StrToPrint = users.RichTextBox1.Text

        Dim printFont As New Font("Tahoma", 10)
        Dim brush As New SolidBrush(Drawing.Color.Black)

        linesPerPage = (ev.MarginBounds.Height) / printFont.GetHeight(ev.Graphics)

        ev.Graphics.DrawString(StrToPrint, printFont, brush, leftMargin, topMargin, New StringFormat())
        count += 1

        ev.HasMorePages = False

        ' The font and brush are created on every call to this handler, so they are disposed here
        ' each time.
        brush.Dispose()
        printFont.Dispose()

    End Sub


    ''' <summary>
    ''' Lays out the slip as a two-column summary at the top, a receipt block, then a details block.
    ''' The x positions p1 to p4 are fixed page coordinates, independent of MarginBounds, and each
    ''' row moves y down by 16 units.
    ''' </summary>
    Sub Printscr1_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs) Handles Printscrdoc1.PrintPage

        Dim linesPerPage As Single = 0
        Dim topMargin As Single = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = 0
        Dim TabStop As Single = 0
        Dim q, msg, tf As String
        Dim p, sp, ss, pq As Object
        Dim ppq As Integer
        Dim left As Single = 0
        Dim top As Single = 0
        Dim StrToPrint As String
        linesPerPage = 0
        count = 0
        msg = ""
        left = ev.MarginBounds.Left
        top = ev.MarginBounds.Top
        StrToPrint = Nothing

        Dim printFont As New Font("Tahoma", 10)
        Dim brush As New SolidBrush(Drawing.Color.Black)

        linesPerPage = (ev.MarginBounds.Height) / printFont.GetHeight(ev.Graphics)
        Dim y As Integer = 10
        Dim p1 As Integer = 30
        Dim p2 As Integer = 220
        Dim p3 As Integer = 450
        Dim p4 As Integer = 610

        ev.Graphics.DrawString("Reference Number ", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.rno, printFont, brush, p2, y)
        ev.Graphics.DrawString("Name of the Student", printFont, brush, p3, y)

        y = y + 16
        ev.Graphics.DrawString("Registration No.", printFont, brush, p1, y)
        msg = testcentre.regno
        ' Splits the registration number into groups of 4, 5, 6 and 4 characters. For example,
        ' "ABCDEFGHIJKLMNOPQRS" becomes "ABCD EFGHI JKLMNO PQRS". A number shorter than 19
        ' characters makes Substring throw, and characters after the 19th are dropped; msg is
        ' drawn again later in a larger font.
        msg = testcentre.regno.Substring(0, 4) & " " & testcentre.regno.Substring(4, 5) & " " & testcentre.regno.Substring(9, 6) & " " & testcentre.regno.Substring(15, 4)
        ev.Graphics.DrawString(msg, printFont, brush, p2, y)
        ev.Graphics.DrawString("Test Fee ", printFont, brush, p3, y)
        ' Recovers the pre-tax fee from the tax-inclusive total: 1124 with a rate of 12.4 gives
        ' 1124 / 1.124 = 1000. Val yields 0 for non-numeric text, so a blank rate leaves the full
        ' total. Storing into an Integer already rounds the Double, so the later Math.Round calls
        ' change nothing.
        Dim tff As Integer = Val(testcentre.ttf.Text) / (1 + (Val(testcentre.tst.Text) / 100))
        ev.Graphics.DrawString(Math.Round(tff).ToString, printFont, brush, p4, y)

        y = y + 16
        ev.Graphics.DrawString("Program", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.tpc.Text & "-" & (Microsoft.VisualBasic.Left(testcentre.cmbprog.Text, 25)), printFont, brush, p2, y)
        ev.Graphics.DrawString("Tax / Ed.Cess ", printFont, brush, p3, y)
        ' Tax is the total minus the whole-number base, e.g. 1124 - 1000 = 124, so base plus tax
        ' adds back to a whole-number total.
        ev.Graphics.DrawString(Math.Round(Val(testcentre.ttf.Text) - tff).ToString, printFont, brush, p4, y)

        y = y + 16
        ev.Graphics.DrawString("Test Date", printFont, brush, p1, y)
        ' Convert.ToDateTime parses the combo text with the current culture and throws
        ' FormatException if it is not a date; the same parse is repeated in the details block.
        ev.Graphics.DrawString(Convert.ToDateTime(testcentre.cmbtd.Text).ToLongDateString, printFont, brush, p2, y)
        ev.Graphics.DrawString("Caution Deposit ", printFont, brush, p3, y)
        ev.Graphics.DrawString(testcentre.tcd.Text.ToString, printFont, brush, p4, y)

        y = y + 16
        ev.Graphics.DrawString("Test Centre", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.ttcc.Text & "-" & (Microsoft.VisualBasic.Left(testcentre.cmbtcn.Text, 25)), printFont, brush, p2, y)
        ev.Graphics.DrawString("Amount Collected ", printFont, brush, p3, y)
        ' Amount collected is the total fee plus the caution deposit, e.g. 1124 + 500 gives
        ' "1624"; both pass through Val, so a blank field counts as 0.
        ev.Graphics.DrawString((Trim((Val(testcentre.ttf.Text) + Val(testcentre.tcd.Text)).ToString)), printFont, brush, p4, y)

        y = y + 16
        ev.Graphics.DrawString("Controlling Centre", printFont, brush, p1, y)
        ' The first two characters of the test centre code serve as the controlling centre prefix;
        ' a code shorter than two characters makes Substring throw.
        ev.Graphics.DrawString(testcentre.ttcc.Text.Substring(0, 2) & "-" & (Microsoft.VisualBasic.Left(testcentre.tcontrol.Text, 25)), printFont, brush, p2, y)
        ev.Graphics.DrawString("Mode of Payment ", printFont, brush, p3, y)

        y = y + 16
        ev.Graphics.DrawString("Registration Mode ", printFont, brush, p1, y)
        ev.Graphics.DrawString("TEST CENTRE", printFont, brush, p2, y)
        ev.Graphics.DrawString("Date of Regn.", printFont, brush, p3, y)

        y = y + 16
        ev.Graphics.DrawString("Service Tax Reg.No.", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.tsrno.Text.ToString, printFont, brush, p2, y)
        ev.Graphics.DrawString("Application No. ", printFont, brush, p3, y)

        y = y + 16
        'barcode
        p = "!" + testcentre.regno + "!"
        ' If this font is not installed, the Font constructor falls back to a default face and the
        ' characters print as plain text.
        Using barFont As New Font("IDAutomationHC39M", 8)
            ev.Graphics.DrawString(p, barFont, brush, p2, y)
        End Using

        ' A gap of five rows separates the top summary from the receipt block.
        y = y + (16 * 5)
        ev.Graphics.DrawString("Reference Number ", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.rno, printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Test Fee ", printFont, brush, p1, y)
        ev.Graphics.DrawString(Math.Round(tff).ToString, printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Tax / Ed.Cess ", printFont, brush, p1, y)
        ev.Graphics.DrawString(Math.Round(Val(testcentre.ttf.Text) - tff).ToString, printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Caution Deposit ", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.tcd.Text.ToString, printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Amount Collected ", printFont, brush, p1, y)
        ev.Graphics.DrawString((Trim((Val(testcentre.ttf.Text) + Val(testcentre.tcd.Text)).ToString)), printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Service Tax Reg.No.", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.tsrno.Text.ToString, printFont, brush, p2, y)

        'barcode
        y = y + 16
        Using barFont As New Font("IDAutomationHC39M", 8)
            ev.Graphics.DrawString(p, barFont, brush, p1, y)
        End Using

        ' The registration number is repeated in 12-point type, using the spaced form built
        ' earlier.
        y = y + (16 * 4)
        ev.Graphics.DrawString("Registration No.", printFont, brush, p1, y)
        Using regFont As New Font("Tahoma", 12)
            ev.Graphics.DrawString(msg, regFont, brush, p2, y)
        End Using
        y = y + 16
        Using smallFont As New Font("Tahoma", 8)
            ev.Graphics.DrawString("( NB:    Space provided in the Registration Number is only to ease readability )", smallFont, brush, p1, y)
        End Using
        y = y + 16
        Using smallFont As New Font("Tahoma", 8)
            ev.Graphics.DrawString("( Web Access Code is  " & webcode(testcentre.regno) & " )", smallFont, brush, p1, y)
        End Using
        y = y + 16
        ev.Graphics.DrawString("Name of the Student", printFont, brush, p1, y)
        y = y + 16
        ev.Graphics.DrawString("Address ", printFont, brush, p1, y)

        y = y + (16 * 4)
        ev.Graphics.DrawString("Program", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.cmbprog.Text, printFont, brush, p2, y)
        y = y + 16
        ev.Graphics.DrawString("Test Centre", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.cmbtcn.Text, printFont, brush, p2, y)
        y = y + 16
        ev.Graphics.DrawString("Test Date", printFont, brush, p1, y)
        ev.Graphics.DrawString(Convert.ToDateTime(testcentre.cmbtd.Text).ToLongDateString, printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Type of Test", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.ttype.Text, printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Exam Schedule", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.tsched.Text, printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Reporting Time ", printFont, brush, p1, y)
        ev.Graphics.DrawString("45 Minutes before the start of first Exam.", printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Registration Date", printFont, brush, p1, y)
        y = y + 16

        ev.Graphics.DrawString("Registration Centre", printFont, brush, p1, y)
        ev.Graphics.DrawString(Form1.RegCentre.Text, printFont, brush, p2, y)

        y = y + 16
        ev.Graphics.DrawString("Controlling SOLRENOR Centre", printFont, brush, p1, y)
        ev.Graphics.DrawString(testcentre.tcontrol.Text, printFont, brush, p2, y)
        y = y + 16
        ev.Graphics.DrawString("Stamp of Issuing Office", printFont, brush, p1, y)

        ' Looks up the schedule remark for this centre, program and test date. Single quotes in
        ' the fields are doubled so they stay inside the SQL literals. SQL Server style 103
        ' renders testdate as dd/mm/yyyy, and InvariantCulture keeps "/" as the separator on the
        ' client side whatever the locale.
        q = "Select remarks from schedules where testcentrecode = '" & Replace(testcentre.ttcc.Text, "'", "''") & "' and programcode= '" & Replace(testcentre.tpc.Text, "'", "''") & "' and convert(varchar(10),testdate,103)= '" & Convert.ToDateTime(testcentre.cmbtd.Text).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "'"
        cc = AssignTableServer(q, "Schedules")
        Dim spxxxx As Integer
        If Trim(cc) <> "" Then
            ' Splits a remark longer than 85 characters at the last space at or before position 85
            ' (1-based Mid). For a space at position 80, line one is Substring(0, 80) including
            ' the space, and line two starts at the next character. Remarks of 85 characters or
            ' fewer, or with no space found, leave spxxxx at 1 and print on one line. The second
            ' line is not split again.
            If Len(cc) > 85 Then
                spxxxx = 85
                Do Until Mid(cc, spxxxx, 1) = " "
                    spxxxx = spxxxx - 1
                    If spxxxx <= 1 Then Exit Do
                Loop
            Else
                spxxxx = 1
            End If
            If spxxxx = 1 Then
                y = y + (16 * 5)
                ev.Graphics.DrawString("NOTE - : " & cc, printFont, brush, p1, y)
            Else
                y = y + (16 * 5)
                ev.Graphics.DrawString("NOTE - : " & cc.Substring(0, spxxxx), printFont, brush, p1, y)
                y = y + 16
                ev.Graphics.DrawString(cc.Substring(spxxxx), printFont, brush, p1, y)
            End If
        End If
        ' Matching is case-insensitive through UCase; any one of the three markers in the test
        ' type selects the sample-papers notice.
        If InStr(UCase(Trim(testcentre.ttype.Text)), "FTRE") > 0 Or InStr(UCase(testcentre.ttype.Text), "ELBEVO TALENT REWARD") > 0 Or InStr(UCase(testcentre.ttype.Text), "F.T.R.E") > 0 Then
            Dim tem As Object = "To download Free Sample Papers Log on to www.solrenor.com/regupdate.htm with your Registration Number and Web Access Code as printed here. Please ensure that you enter your correct details on the website.          "
            y = y + (16 * 2)
            Using boldFont As New Font("Tahoma", 8, FontStyle.Bold)
                ev.Graphics.DrawString("FTRE Sample Papers :", boldFont, brush, p1, y)
            End Using
            y = y + 16
            ' The message is cut at the space at index 101: characters 0 to 100, then 104 characters
            ' starting at index 102. Editing the message means keeping it at least 206 characters
            ' long, or Substring throws.
            ev.Graphics.DrawString(tem.ToString().Substring(0, 101), printFont, brush, p1, y)
            y = y + 16
            ev.Graphics.DrawString(tem.ToString().Substring(102, 104), printFont, brush, p1, y)
        Else

            ' Any other test type gets a two-line notice, split by hand into two strings because
            ' DrawString is not given a width to wrap within.
            y = y + (16 * 2)
            ev.Graphics.DrawString("We Recommend you to update your contact details online at our website http://www.solrenor.com/regupdate.htm ", printFont, brush, p1, y)
            y = y + 16
            ev.Graphics.DrawString(" to ensure easy declaration of results / smooth enrollment process.", printFont, brush, p1, y)
        End If
        ' The whole slip is one page, so no further PrintPage call is requested.
        ev.HasMorePages = False


        brush.Dispose()
        printFont.Dispose()

    End Sub
    ''' <summary>
    ''' Loads filetoprint on each call and draws it near the top-left corner at half its pixel size;
    ''' a missing or unreadable file makes Image.FromFile throw.
    ''' </summary>
    Sub GraphicPrint(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Create an image
        Dim Img As Image = Image.FromFile(filetoprint)

        ' Draw image in graphic area of PrintPage 
        ' Adjust the size of image using 0.5f factor
        e.Graphics.DrawImage(Img, 0.1F, 0.1F, Img.Width * 0.5F, Img.Height * 0.5F)
        ' Image.FromFile holds the file open until the image is disposed, so it is released right
        ' after drawing.
        Img.Dispose()

        e.HasMorePages = False
    End Sub

    Private Sub printscr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The preview is bound to Printscrdoc, so it shows the rich-text page from
        ' Printscr_PrintPage. InvalidatePreview regenerates the pages, which runs that handler
        ' again.
        Change_Resolution(Me, True)
        PrintPreviewControl1.Document = Printscrdoc
        PrintPreviewControl1.AutoZoom = True
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The first click makes the preview visible and rebinds it. Later clicks set Zoom to 1.5,
        ' which also switches AutoZoom off, so the page no longer fits the control.
        If PrintPreviewControl1.Visible = False Then
            PrintPreviewControl1.Visible = True
            PrintPreviewControl1.Document = Printscrdoc
        Else
            PrintPreviewControl1.Zoom = 1.5
        End If
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Printer choices made in Form1's PrintDialog go into Printscrdoc's PrinterSettings before
        ' printing. StandardPrintController prints without the status dialog that the default
        ' controller shows.
        Form1.PrintDialog1.Document = Printscrdoc
        If Form1.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Printscrdoc.PrintController = New Printing.StandardPrintController
            Printscrdoc.Print()
        End If
    End Sub

    Private Sub printscr_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Custom background painting is delegated to formback on every repaint.
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
