' Renders a one-page offline registration slip from the first row of offdsMaster1's first table,
' plus form-level fields such as regno, bno, pname, plan and the centre names.
' PrintDocument1_PrintPage draws each line at fixed coordinates: x2 to x5 are column offsets and
' x1 is the running vertical position, usually moved down 16 units per row. The page shows a
' two-column fee summary, a barcode, a repeated single-column fee block, a second barcode, and
' then candidate, test and centre details. Registration numbers that start with one of four listed
' prefixes get "Course Fee" and no test rows. A query on the schedules table can add a note.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System
Imports MySql.Data.MySqlClient

Partial Public Class offreg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the PrintPage event. It reads only row 0 of offdsMaster1 and dsMaster2, so both data
    ''' sets must already hold a row before printing starts.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        ' These shared form fields are reset to empty each time the page is drawn.
        type1 = ""
        regno1 = ""
        wc1 = ""

        Dim idx As Integer, numpb As Integer
        Dim tpc As Single, spos As String
        Dim currentAmountRow As Single = 0F
        Dim myBrush As SolidBrush
        Dim fFont As Font
        Dim w0 As String
        Dim ch As Object
        Dim ni As Integer
        Dim range As Single
        Dim vc As Single

        idx = 0
        w0 = ""
        tpc = ev.MarginBounds.Left
        vc = ev.MarginBounds.Top
        spos = Nothing
        ' The fonts and the brush are created on every call and disposed at the end of the method,
        ' so nothing carries over between print runs.
        fFont = New Font("Tahoma", 10)
        Dim bcFont As New Font("IDAutomationHC39M", 8)
        Dim lgFont As New Font("Tahoma", 12)
        Dim smFont As New Font("Tahoma", 8)
        Dim sbFont As New Font("Tahoma", 8, FontStyle.Bold)
        myBrush = New System.Drawing.SolidBrush(Color.Black)
        currentAmountRow = ev.MarginBounds.Height / fFont.GetHeight(ev.Graphics)

        ' x1 is the vertical position. x2 and x3 are the left label and value columns, and x4 and
        ' x5 are the right label and value columns.
        Dim x1, x2, x3, x4, x5 As Integer
        x1 = 10
        x2 = 30
        x3 = 220
        x4 = 450
        x5 = 610

        ev.Graphics.DrawString("Name of the Student", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(4).ToString, fFont, myBrush, x3, x1)

        ev.Graphics.DrawString("Reference Number ", fFont, myBrush, x4, x1)
        ev.Graphics.DrawString(bno, fFont, myBrush, x5, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Registration No.", fFont, myBrush, x2, x1)
        ' Splits regno into groups of 4, 5, 6 and 4 characters, so regno needs at least 19
        ' characters or Substring throws. w0 is reused later for every prefix test and for the
        ' large-print number.
        w0 = regno.Substring(0, 4) & " " & regno.Substring(4, 5) & " " & regno.Substring(9, 6) & " " & regno.Substring(15, 4)
        ev.Graphics.DrawString(w0, fFont, myBrush, x3, x1)

        ' The first four characters of w0 are the first four of regno, because the first group is
        ' not split. Any other prefix selects the test-fee wording and the test rows below.
        If (w0.Substring(0, 4) <> "6081") And (w0.Substring(0, 4) <> "7081") And (w0.Substring(0, 4) <> "8081") And (w0.Substring(0, 4) <> "9081") Then
            ev.Graphics.DrawString("Test Fee ", fFont, myBrush, x4, x1)
        Else
            ev.Graphics.DrawString("Course Fee ", fFont, myBrush, x4, x1)

        End If

        ' numpb is an Integer, so the Double quotient is converted to a whole number. For example,
        ' an Item(83) of 1103 gives 1103 / 1.103 = 1000.
        numpb = offdsMaster1.Tables(0).Rows(0).Item(83) / 1.103
        ev.Graphics.DrawString(Math.Round(numpb).ToString, fFont, myBrush, x5, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Program", fFont, myBrush, x2, x1)
        ' Each centre or program name is cut to 25 characters by Left and prefixed with the code
        ' taken from the row.
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(45).ToString & "-" & Microsoft.VisualBasic.Left(pname, 25), fFont, myBrush, x3, x1)

        ev.Graphics.DrawString("Tax / Ed.Cess ", fFont, myBrush, x4, x1)
        ' The remainder of the amount after numpb goes under the tax label. With 1103 collected
        ' and numpb 1000, this prints 103.
        ev.Graphics.DrawString(Math.Round(offdsMaster1.Tables(0).Rows(0).Item(83) - numpb).ToString, fFont, myBrush, x5, x1)

        x1 = x1 + 16

        If (w0.Substring(0, 4) <> "6081") And (w0.Substring(0, 4) <> "7081") And (w0.Substring(0, 4) <> "8081") And (w0.Substring(0, 4) <> "9081") Then

            ev.Graphics.DrawString("Test Date", fFont, myBrush, x2, x1)
            ' Item(3) is the test date, written here with the full month name.
            ev.Graphics.DrawString(Format(offdsMaster1.Tables(0).Rows(0).Item(3), "dd-MMMM-yyyy"), fFont, myBrush, x3, x1)

        End If

        ev.Graphics.DrawString("Caution Deposit ", fFont, myBrush, x4, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(82).ToString, fFont, myBrush, x5, x1)
        x1 = x1 + 16

        If (w0.Substring(0, 4) <> "6081") And (w0.Substring(0, 4) <> "7081") And (w0.Substring(0, 4) <> "8081") And (w0.Substring(0, 4) <> "9081") Then

            ev.Graphics.DrawString("Test Centre", fFont, myBrush, x2, x1)
            ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(1).ToString & "-" & Microsoft.VisualBasic.Left(tcname, 25), fFont, myBrush, x3, x1)

        End If

        ev.Graphics.DrawString("Amount Collected ", fFont, myBrush, x4, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(83).ToString, fFont, myBrush, x5, x1)
        x1 = x1 + 16

        ev.Graphics.DrawString("Registration Centre", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(79).ToString & "-" & Microsoft.VisualBasic.Left(rcname, 25), fFont, myBrush, x3, x1)

        ev.Graphics.DrawString("Mode of Payment ", fFont, myBrush, x4, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(84).ToString, fFont, myBrush, x5, x1)
        x1 = x1 + 16

        Dim dt As New Date
        ev.Graphics.DrawString("Date of Regn.", fFont, myBrush, x2, x1)
        dt = Convert.ToDateTime(offdsMaster1.Tables(0).Rows(0).Item(75))
        ev.Graphics.DrawString(dt.ToString("dd-MMM-yyyy"), fFont, myBrush, x3, x1)
        ev.Graphics.DrawString("Registration Mode ", fFont, myBrush, x4, x1)
        ev.Graphics.DrawString("OFFLINE", fFont, myBrush, x5, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Service Tax Reg.No.", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(strno.ToString, fFont, myBrush, x3, x1)
        ev.Graphics.DrawString("Regby/Remark ", fFont, myBrush, x4, x1)
        ' The remark label is always drawn, but the trimmed reason is drawn only when reason is
        ' not empty.
        If reason <> "" Then ev.Graphics.DrawString(Trim(reason), fFont, myBrush, x5, x1)

        x1 = x1 + 16
        ' The registration number is wrapped in "!" and drawn in the barcode font. Item(103) goes
        ' on the same row at x5, and the 80-unit step afterwards leaves room for the barcode's
        ' height.
        ch = "!" & regno & "!"

        ev.Graphics.DrawString(ch, bcFont, myBrush, x3, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(103).ToString, fFont, myBrush, x5, x1)
        x1 = x1 + 80

        ev.Graphics.DrawString("Reference Number ", fFont, myBrush, x2, x1)
        ' In the second block the reference is bno joined to Item(103) with a hyphen.
        ev.Graphics.DrawString(bno & "-" & offdsMaster1.Tables(0).Rows(0).Item(103).ToString, fFont, myBrush, x3, x1)
        x1 = x1 + 16

        If (w0.Substring(0, 4) <> "6081") And (w0.Substring(0, 4) <> "7081") And (w0.Substring(0, 4) <> "8081") And (w0.Substring(0, 4) <> "9081") Then
            ev.Graphics.DrawString("Test Fee ", fFont, myBrush, x2, x1)
        Else
            ev.Graphics.DrawString("Course Fee ", fFont, myBrush, x2, x1)
        End If
        ev.Graphics.DrawString(Math.Round(numpb).ToString, fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Tax / Ed.Cess ", fFont, myBrush, x2, x1)
        ' Val(numpb) gives the same remainder as the right-column tax figure above.
        ev.Graphics.DrawString(Math.Round(offdsMaster1.Tables(0).Rows(0).Item(83) - Val(numpb)).ToString, fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Caution Deposit ", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(82).ToString, fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Amount Collected ", fFont, myBrush, x2, x1)
        ' Val parses the leading numeric part of the amount text, so the number is printed rather
        ' than the raw cell text.
        ev.Graphics.DrawString(Val(offdsMaster1.Tables(0).Rows(0).Item(83).ToString), fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Service Tax Reg.No.", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(strno.ToString, fFont, myBrush, x3, x1)

        x1 = x1 + 32
        ' The second barcode repeats ch at the left column, with 32 units of space above it and 48
        ' below.
        ev.Graphics.DrawString(ch, bcFont, myBrush, x2, x1)

        x1 = x1 + 48

        ev.Graphics.DrawString("Registration No.", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(w0, lgFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("( NB:    Space provided in the Registration Number is only to ease readability )", smFont, myBrush, x2, x1)
        x1 = x1 + 16
        ' The web access code comes from webcode applied to the unformatted regno.
        ev.Graphics.DrawString("( Web Access Code is  " & webcode(regno) & " )", smFont, myBrush, x2, x1)
        x1 = x1 + 16
        ev.Graphics.DrawString("Program", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(pnamef, fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Candidate Name", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(4).ToString, fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Contact Details", fFont, myBrush, x2, x1)
        ' This row mixes offdsMaster1's Item(11) with dsMaster2's Item(10), so dsMaster2 must also
        ' have a first row.
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(11).ToString & "-" & dsMaster2.Tables(0).Rows(0).Item(10).ToString, fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(19).ToString, fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(20).ToString, fFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString(dsMaster2.Tables(0).Rows(0).Item(21).ToString, fFont, myBrush, x3, x1)
        ' The second value sits 100 units right of x3 on the same row.
        ev.Graphics.DrawString("-" & offdsMaster1.Tables(0).Rows(0).Item(24).ToString, fFont, myBrush, x3 + 100, x1)
        x1 = x1 + 16

        If (w0.Substring(0, 4) <> "6081") And (w0.Substring(0, 4) <> "7081") And (w0.Substring(0, 4) <> "8081") And (w0.Substring(0, 4) <> "9081") Then

            ev.Graphics.DrawString("Type of Test", fFont, myBrush, x2, x1)
            ev.Graphics.DrawString(type, fFont, myBrush, x3, x1)
            x1 = x1 + 16
            ev.Graphics.DrawString("Test Centre", fFont, myBrush, x2, x1)
            ev.Graphics.DrawString(tcnamef, sbFont, myBrush, x3, x1)
            x1 = x1 + 16
            ev.Graphics.DrawString("Test Date", fFont, myBrush, x2, x1)
            ev.Graphics.DrawString(Format(offdsMaster1.Tables(0).Rows(0).Item(3), "dddd dd-MMMM-yyyy"), fFont, myBrush, x3, x1)
            x1 = x1 + 16
            ev.Graphics.DrawString("Exam Schedule", fFont, myBrush, x2, x1)

            ' The comma-separated plan is printed one trimmed entry per row, and x1 moves down
            ' after each entry, so the reporting-time row falls under the last entry. An empty
            ' plan still yields one blank row, because Split returns one empty string.
            tps = plan
            Dim ab2() As String
            ab2 = tps.Split(",")
            Dim puu As String
            For Each puu In ab2
                ev.Graphics.DrawString(Trim(puu), fFont, myBrush, x3, x1)
                x1 = x1 + 16
            Next
            ev.Graphics.DrawString("Reporting Time ", fFont, myBrush, x2, x1)
            ev.Graphics.DrawString("45 Minutes before the start of first Exam.", fFont, myBrush, x3, x1)

        End If

        x1 = x1 + 16
        ev.Graphics.DrawString("Registration Date", fFont, myBrush, x2, x1)
        dt = Convert.ToDateTime(offdsMaster1.Tables(0).Rows(0).Item(75))
        ev.Graphics.DrawString(dt.ToString("dd-MMM-yyyy"), fFont, myBrush, x3, x1)
        x1 = x1 + 16
        ev.Graphics.DrawString("Registration Centre", fFont, myBrush, x2, x1)
        ev.Graphics.DrawString(offdsMaster1.Tables(0).Rows(0).Item(79).ToString & "-" & rcnamef, sbFont, myBrush, x3, x1)

        x1 = x1 + 16
        ev.Graphics.DrawString("Controlling SOLRENOR Centre", fFont, myBrush, x2, x1)
        ni = 0

        ' Wraps names longer than 70 characters. The scan moves back from position 70 (1-based
        ' Mid) to the nearest space. For a 100-character name with a space at position 65, the
        ' first line is characters 1 to 65, space included, and the second line is the rest.
        cc = ccname
        range = 0

        If Len(cc) > 70 Then
            ni = 70
            While Mid(cc, ni, 1) <> " " And ni > 1
                ni = ni - 1
            End While
        Else
            ni = 1
        End If
        ' ni is 1 either when the name is 70 characters or fewer, or when no space was found at
        ' positions 2 to 70. In both cases the name is drawn on one line.
        If ni = 1 Then
            ev.Graphics.DrawString(cc, sbFont, myBrush, x3, x1)
        Else
            ev.Graphics.DrawString(cc.Substring(0, ni), sbFont, myBrush, x3, x1)
            x1 = x1 + 16
            ev.Graphics.DrawString(cc.Substring(ni), sbFont, myBrush, x3, x1)
        End If

        ' Quotes in tc and pc are doubled inside the SQL literals. tdate is formatted as
        ' dd/MM/yyyy with the invariant culture to match SQL Server convert style 103, so the
        ' comparison does not depend on the machine's locale.
        cc = AssignTableServer("Select remarks from schedules where testcentrecode = '" & Replace(tc, "'", "''") & "' and programcode= '" & Replace(pc, "'", "''") & "' and convert(varchar(10),testdate,103)= '" & tdate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "'", "Schedules")
        If Trim(cc) <> "" Then
            ' The note uses the same wrapping rule with an 85-character limit, and it is placed 80
            ' units below the centre rows.
            If Len(cc) > 85 Then
                ni = 85
                While Mid(cc, ni, 1) <> " " And ni > 1
                    ni = ni - 1
                End While
            Else
                ni = 1
            End If
            If ni = 1 Then
                x1 = x1 + 80
                ev.Graphics.DrawString("NOTE - : " & cc, fFont, myBrush, x2, x1)
            Else
                x1 = x1 + 80
                ev.Graphics.DrawString("NOTE - : " & cc.Substring(0, ni), fFont, myBrush, x2, x1)
                x1 = x1 + 16
                ev.Graphics.DrawString(cc.Substring(ni), fFont, myBrush, x2, x1)
            End If

        End If
        ' The samples flag picks one of two footers: the sample-paper notice or the request to
        ' update contact details.
        If samples = True Then
            Dim Stds
            Stds = "To download Free Sample Papers Log on to www.edu.example/regupdate.htm with your Registration Number and Web Access Code as printed here. Please ensure that you enter your correct details on the website.          "

            x1 = x1 + 32
            ev.Graphics.DrawString("Sample Papers :", sbFont, myBrush, x2, x1)
            x1 = x1 + 16
            ' Prints the first 100 characters, then 104 characters starting at index 101.
            ev.Graphics.DrawString(Stds.ToString.Substring(0, 100), fFont, myBrush, x2, x1)
            x1 = x1 + 16
            ev.Graphics.DrawString(Stds.ToString.Substring(101, 104), fFont, myBrush, x2, x1)
        Else
            x1 = x1 + 32
            ev.Graphics.DrawString("We Recommend you to update your contact details online at our website http://www.edu.example/regupdate.htm ", fFont, myBrush, x2, x1)
            x1 = x1 + 16
            ev.Graphics.DrawString(" to ensure easy declaration of results / smooth enrollment process.", fFont, myBrush, x2, x1)

        End If

        ' Only one page is produced. Clearing HasMorePages ends the print job after this call.
        ev.HasMorePages = False
        myBrush.Dispose()
        fFont.Dispose()
        bcFont.Dispose()
        lgFont.Dispose()
        smFont.Dispose()
        sbFont.Dispose()

    End Sub

End Class
