' Builds the enrolment report section of a PDF with iTextSharp. It adds a title band, then a
' details grid for the student and program with the student's photo beside it, then draws
' fixed-position blocks for notes, a printed-at line and a company address. The details come from
' a stored procedure keyed on current_regno, and two more lookups turn the study centre and
' program codes into "code-name" strings. The header and details flow into doc1 through Add, while
' the lower blocks are drawn at absolute coordinates through writer.DirectContent, so they do not
' move with the flow. One single-column table object is reused for several bands by flushing its
' rows between them.
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text
Imports System.Drawing
Imports System.IO
Imports System
Imports System.Web
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class str15_each
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' doc1 and writer are late-bound Objects and must be an open iTextSharp document and its
    ''' writer. ccode only selects the company address at the end, and every student lookup is
    ''' driven by current_regno instead.
    ''' </summary>
    Private Sub printenrollmentdetails(ByRef doc1 As Object, ByRef writer As Object, ByVal ccode As Object)
        Dim comaddress As Object
        Dim ctable, ptable, pctable As DataTable
        Dim spara() As SqlParameter
        Dim werdprint As Object
        ' A single column locked at 540 points, so its width does not depend on the page margins.
        ' The same instance is flushed and refilled for each later band.
        Dim table As Object = New PdfPTable(1)
        table.SetTotalWidth(New Single(0) {540})
        table.LockedWidth = True
        table.DefaultCell.Border = 0
        table.DefaultCell.BorderWidth = 0
        ' The title cell is built by wrapping a text cell in a second cell, and alignment 1
        ' centres it.
        Dim c1 As Object = New PdfPCell(New PdfPCell(New Phrase("ENROLMENT  REPORT", FontFactory.GetFont("calibri", 11, iTextSharp.text.Font.BOLD, New iTextSharp.text.Color(196, 23, 27))))) 'CMYK 11, 96, 79, 5 --> RGB 196 23 27
        c1.BorderWidth = 0.0F
        c1.BorderWidthLeft = 0
        c1.BorderWidthRight = 0
        c1.BorderWidthTop = 0
        c1.BorderWidthBottom = 0
        c1.Border = 0
        c1.Colspan = 4
        c1.HorizontalAlignment = 1
        table.AddCell(c1)
        c1 = New PdfPCell(New Phrase("Student & Program Details", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.HorizontalAlignment = 3
        c1.Border = 0
        c1.PaddingBottom = 5
        c1.VerticalAlignment = 1
        c1.BackgroundColor = New iTextSharp.text.Color(System.Drawing.Color.PapayaWhip)
        table.AddCell(c1)
        doc1.Add(table)

        'comests from here
        Dim comtable As Object = New PdfPTable(New Single(1) {450, 80})
        comtable.TotalWidth = 530
        comtable.LockedWidth = True
        ' Four columns in the order label, value, label, value. The 85/120/85/160 ratio is scaled
        ' to 450 points, which matches the left column of comtable.
        Dim comtable1 As Object = New PdfPTable(New Single(3) {85, 120, 85, 160})
        comtable1.TotalWidth = 450
        comtable1.LockedWidth = True
        comtable1.DefaultCell.Border = 1
        comtable1.DefaultCell.BorderWidth = 1

        '........start filling the fields
        Dim fields() As String = {"Enrollment No.", "Registration No.", "Student ID", "Enrollment Date", "Name of the Student", "Enrolled by", _
                                  "Date of Birth", "Sex", "Mobile Number", "Email ID", "Father Name", "Mother Name", "Program", "Studycentre", "Feeplan", _
                                  "Admission Batch", "Induction Prog.", "Course Commen.", "Mailing Address"}

        ' Parallel to fields by index. Entries stay Nothing if the procedure returns no rows.
        Dim values(fields.Length - 1) As String
        Dim DT As DateTime

        '.......parametrs to be passed

        ReDim spara(0)
        ' The one-element spara array is reused for every later procedure call, and slot 0 is
        ' replaced each time.
        spara(0) = New SqlParameter("@eno", SqlDbType.NVarChar, 25)
        spara(0).Direction = ParameterDirection.Input
        spara(0).Value = current_regno
        ctable = New DataTable
        ctable = enrcheck("sp_getenoreport", spara)
        If (ctable.Rows.Count > 0) Then

            ' The procedure reports failure as text containing "Error" in the first column. The
            ' message is shown and the method returns, so only the title band has reached doc1.
            If InStr(ctable.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox(ctable.Rows(0)(0).ToString)
                Exit Sub
            End If
            ' The column order differs from the field order. For example, fields index 3
            ' (enrolment date) reads column 12 and index 4 (name) reads column 13, so changing
            ' either list means remapping these indexes.
            values(0) = ctable.Rows(0)(0).ToString
            values(1) = ctable.Rows(0)(1).ToString
            values(2) = ctable.Rows(0)(2).ToString
            ' Any date that fails to convert leaves the value blank instead of stopping the
            ' report. A parsed date prints as two-digit day, short month name and four-digit year.
            Try
                DT = Convert.ToDateTime(ctable.Rows(0)(12).ToString)
                values(3) = DT.ToString("dd-MMM-yyyy")
            Catch ex As Exception
                values(3) = ""
            End Try
            values(4) = ctable.Rows(0)(13).ToString
            values(5) = ctable.Rows(0)(5).ToString
            Try
                DT = Convert.ToDateTime(ctable.Rows(0)(17).ToString)
                values(6) = DT.ToString("dd-MMM-yyyy")
            Catch ex As Exception
                values(6) = ""
            End Try
            values(7) = ctable.Rows(0)(18).ToString
            values(8) = ctable.Rows(0)(19).ToString
            values(9) = ctable.Rows(0)(20).ToString
            values(10) = ctable.Rows(0)(14).ToString
            values(11) = ctable.Rows(0)(15).ToString
            values(12) = ctable.Rows(0)(7).ToString
            ' Column 6 holds the study centre code. The code is shown on its own unless the name
            ' lookup below returns a row.
            values(13) = ctable.Rows(0)(6).ToString
            values(14) = ctable.Rows(0)(3).ToString
            values(15) = ctable.Rows(0)(8).ToString
            values(16) = ctable.Rows(0)(9).ToString
            values(17) = ctable.Rows(0)(10).ToString
            values(18) = ctable.Rows(0)(16).ToString
            spara(0) = New SqlParameter()
            spara(0) = New SqlParameter("@sc", SqlDbType.NVarChar, 20)
            spara(0).Direction = ParameterDirection.Input
            ' The centre code from the enrolment row becomes @sc for the name lookup.
            spara(0).Value = ctable.Rows(0)(6).ToString
            ptable = New DataTable
            ptable = enrcheck("sp_getscnamef", spara)
            werdprint = ""
            If (ptable.Rows.Count > 0) Then
                ' A code "C01" with a returned name "X" displays as "C01-X".
                values(13) = ctable.Rows(0)(6).ToString & "-" & ptable.Rows(0)(0).ToString
            End If
            spara(0) = New SqlParameter("@pc", SqlDbType.NVarChar, 20)
            spara(0).Direction = ParameterDirection.Input
            spara(0).Value = ctable.Rows(0)(7).ToString
            pctable = New DataTable
            pctable = enrcheck("sp_getpcnamef", spara)
            If (pctable.Rows.Count > 0) Then
                ' The program value is replaced the same way, as code, dash and the first column
                ' of the lookup.
                values(12) = ctable.Rows(0)(7).ToString & "-" & pctable.Rows(0)(0)
            End If
        End If

        '............cell sizes 
        For i As Int16 = 0 To 11 Step 2
            c1 = New PdfPCell(New Phrase(fields(i), FontFactory.GetFont("calibri", 7, FontStyle.Regular, iTextSharp.text.Color.DARK_GRAY)))
            c1.Border = 0
            c1.BorderWidth = 0
            c1.BorderWidthLeft = 0
            c1.BorderWidthRight = 0
            c1.BorderWidthTop = 0
            c1.BorderWidthBottom = 0
            comtable1.AddCell(c1)
            c1 = New PdfPCell(New Phrase(values(i), FontFactory.GetFont("calibri", 7, FontStyle.Regular, iTextSharp.text.Color.BLUE)))
            c1.Border = 0
            c1.BorderWidth = 0
            c1.BorderWidthLeft = 0
            c1.BorderWidthRight = 0
            c1.BorderWidthTop = 0
            c1.BorderWidthBottom = 0
            comtable1.AddCell(c1)
            c1 = New PdfPCell(New Phrase(fields(i + 1), FontFactory.GetFont("calibri", 7, FontStyle.Regular, iTextSharp.text.Color.DARK_GRAY)))
            c1.Border = 0
            c1.BorderWidth = 0
            c1.BorderWidthLeft = 0
            c1.BorderWidthRight = 0
            c1.BorderWidthTop = 0
            c1.BorderWidthBottom = 0
            comtable1.AddCell(c1)
            c1 = New PdfPCell(New Phrase(values(i + 1), FontFactory.GetFont("calibri", 7, FontStyle.Regular, iTextSharp.text.Color.BLUE)))
            c1.Border = 0
            c1.BorderWidth = 0
            c1.BorderWidthLeft = 0
            c1.BorderWidthRight = 0
            c1.BorderWidthTop = 0
            c1.BorderWidthBottom = 0
            comtable1.AddCell(c1)
        Next

        ' Fields 12 to 18 get one row each. The value cell spans the three remaining columns
        ' (120+85+160 of the 450 ratio), so long program names and addresses have room. The value
        ' font is one size smaller.
        For i As Int16 = 12 To 18 Step 1
            c1 = New PdfPCell(New Phrase(fields(i), FontFactory.GetFont("calibri", 7, FontStyle.Regular, iTextSharp.text.Color.DARK_GRAY)))
            c1.Border = 0
            c1.BorderWidth = 0
            c1.BorderWidthLeft = 0
            c1.BorderWidthRight = 0
            c1.BorderWidthTop = 0
            c1.BorderWidthBottom = 0
            comtable1.AddCell(c1)
            c1 = New PdfPCell(New Phrase(values(i), FontFactory.GetFont("calibri", 6, FontStyle.Regular, iTextSharp.text.Color.BLUE)))
            c1.Colspan = 3
            c1.Border = 0
            c1.BorderWidth = 0
            c1.BorderWidthLeft = 0
            c1.BorderWidthRight = 0
            c1.BorderWidthTop = 0
            c1.BorderWidthBottom = 0
            comtable1.AddCell(c1)
        Next

        ' A single-column table, 76 points wide and right-aligned, that holds only the photo cell.
        Dim comtable2 As Object = New PdfPTable(1)
        comtable2.TotalWidth = 76.0F
        comtable2.LockedWidth = True
        comtable2.HorizontalAlignment = 2
        ' The cache file is the temp folder plus the registration number plus ".jpg". Any "file:\"
        ' prefix is stripped first.
        Dim imageurl As String = System.IO.Path.GetTempPath()
        imageurl = Replace(imageurl, "file:\", "")
        Dim path As Object = imageurl + current_regno + ".jpg"
        ' The database is queried only when no cached file exists. Later prints for the same
        ' number reuse the file, even if the stored photo changes.
        If Not File.Exists(path) Then
            Dim connection As New SqlConnection(My.Settings.sovereignConnectionString)
            ' Parameterised lookup from regno to sid to username to photo, across the sovereign
            ' and solrenor_com databases.
            Dim command As Object = New SqlCommand("select photo from [solrenor_com].[dbo].userpersonaldetails where  username in (select username from [solrenor_com].[dbo].usermaster where  sid in (select sid from sovereign.dbo.registration where regno=@regno))", connection)
            command.Parameters.AddWithValue("@regno", current_regno)
            command.Connection = openconnection()
            Dim imgByte() As Byte = Nothing
            Try
                ' ExecuteScalar returns the first column of the first row. A missing row or any
                ' exception leaves imgByte as Nothing, which sends control to the placeholder
                ' branch.
                imgByte = command.ExecuteScalar()
            Catch ex As Exception
            End Try
            If (Not (imgByte Is Nothing)) Then
                ' The bytes are decoded with System.Drawing and saved to the cache path.
                ' iTextSharp then reloads the image from that file.
                Using a1 As New MemoryStream(imgByte, 0, imgByte.Length)
                    a1.Write(imgByte, 0, imgByte.Length)
                    Dim returnImage As Object = System.Drawing.Image.FromStream(a1, True)
                    Dim path1 As String = System.IO.Path.GetTempPath()
                    path1 = Replace(path1, "file:\", "")
                    Dim path2 As Object = path1 + current_regno + ".jpg"
                    returnImage.Save(path2)
                    Dim im As Object = iTextSharp.text.Image.GetInstance(path2)
                    ' Passing True makes the image scale to fit the cell width.
                    Dim stuphoto As Object = New PdfPCell(im, True)
                    stuphoto.Padding = 2
                    stuphoto.Colspan = 8
                    stuphoto.Border = 0
                    stuphoto.BorderWidth = 0
                    stuphoto.BorderWidthLeft = 0
                    stuphoto.BorderWidthRight = 0
                    stuphoto.BorderWidthTop = 0
                    stuphoto.BorderWidthBottom = 0
                    stuphoto.HorizontalAlignment = 2
                    stuphoto.VerticalAlignment = 4
                    comtable2.AddCell(stuphoto)
                    ' comtable is filled only inside these branches, with the details grid in the
                    ' left column and the photo in the right.
                    comtable.DefaultCell.Border = 0
                    comtable.DefaultCell.BorderWidth = 0
                    comtable.AddCell(comtable1)
                    comtable.AddCell(comtable2)
                End Using
            Else
                ' The fallback fetches the photo of the user named 'dummy' and saves it under this
                ' student's registration number, so later runs read the placeholder from the
                ' cache. If this step throws, the error is swallowed and comtable gets no cells,
                ' so the details grid is not printed either.
                command = New SqlCommand("select photo from [solrenor_com].[dbo].userpersonaldetails where  username='dummy'", connection)
                command.Connection = openconnection()
                imgByte = Nothing
                Try
                    imgByte = command.ExecuteScalar()
                    Using a1 As New MemoryStream(imgByte, 0, imgByte.Length)
                        a1.Write(imgByte, 0, imgByte.Length)
                        Dim returnImage As Object = System.Drawing.Image.FromStream(a1, True)
                        Dim path1 As String = System.IO.Path.GetTempPath()
                        path1 = Replace(path1, "file:\", "")
                        Dim path2 As Object = path1 + current_regno + ".jpg"
                        returnImage.Save(path2)
                        Dim im As Object = iTextSharp.text.Image.GetInstance(path2)

                        Dim stuphoto As Object = New PdfPCell(im, True)
                        stuphoto.Padding = 2
                        stuphoto.Colspan = 10
                        stuphoto.Border = 0
                        stuphoto.BorderWidth = 0
                        stuphoto.BorderWidthLeft = 0
                        stuphoto.BorderWidthRight = 0
                        stuphoto.BorderWidthTop = 0
                        stuphoto.BorderWidthBottom = 0
                        stuphoto.HorizontalAlignment = 2
                        stuphoto.VerticalAlignment = 4
                        comtable2.AddCell(stuphoto)
                        comtable.DefaultCell.Border = 0
                        comtable.DefaultCell.BorderWidth = 0
                        comtable.AddCell(comtable1)
                        comtable.AddCell(comtable2)
                    End Using
                Catch ex As Exception
                End Try
            End If
        Else
            ' Cache hit: the photo is loaded straight from the temp file.
            Dim im As Object = iTextSharp.text.Image.GetInstance(path)
            Dim stuphoto As Object = New PdfPCell(im, True)
            stuphoto.Padding = 2
            stuphoto.Colspan = 8
            stuphoto.Border = 0
            stuphoto.BorderWidth = 0
            stuphoto.BorderWidthLeft = 0
            stuphoto.BorderWidthRight = 0
            stuphoto.BorderWidthTop = 0
            stuphoto.BorderWidthBottom = 0
            stuphoto.HorizontalAlignment = 2
            stuphoto.VerticalAlignment = 4
            comtable2.AddCell(stuphoto)
            comtable.DefaultCell.Border = 0
            comtable.DefaultCell.BorderWidth = 0
            comtable.AddCell(comtable1)
            comtable.AddCell(comtable2)
        End If
        ' Everything from here to the heading below flows into the document. The blocks after it
        ' are placed at fixed positions instead.
        doc1.Add(comtable)
        table.FlushContent() 'delete the content of the first table so that the same table can be used again
        ' This heading band is added to the document flow like the first one. The rows written
        ' under it are not produced by this method.
        c1 = New PdfPCell(New Phrase("Details of Dues and Collections", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.HorizontalAlignment = 3
        c1.Border = 0
        c1.PaddingBottom = 5
        c1.VerticalAlignment = 1
        c1.BackgroundColor = New iTextSharp.text.Color(System.Drawing.Color.PapayaWhip)
        table.AddCell(c1)
        doc1.Add(table)


        'detaild first table first table below
        table.FlushContent() 'delete the content of the first table so that the same table can be used again

        ' The "Important" band is drawn absolutely, not added to the flow, so its place on the
        ' page does not depend on how much content came before it.
        c1 = New PdfPCell(New Phrase("Important ", FontFactory.GetFont("calibri", 8, FontStyle.Regular, iTextSharp.text.Color.BLACK)))
        c1.HorizontalAlignment = 3
        c1.Border = 0
        c1.PaddingTop = 2
        c1.PaddingBottom = 4
        c1.VerticalAlignment = 1
        c1.BackgroundColor = New iTextSharp.text.Color(System.Drawing.Color.PapayaWhip)
        table.AddCell(c1)
        table.SpacingAfter = 5
        table.SpacingBefore = 5

        'put the table to the cb direct contant
        Try
            ' The band's top-left corner is placed at x=30, y=140 in points from the bottom of the
            ' page. The later blocks go at 125, 50 and 35, so each sits lower down the page.
            ' Drawing errors are ignored.
            table.WriteSelectedRows(0, -1, 30, 140, writer.DirectContent)
        Catch ex As Exception
        End Try
        '................important below the table
        Dim table1 As Object = New PdfPTable(New Single(1) {10, 520})
        table1.TotalWidth = 530
        table1.LockedWidth = True
        table1.DefaultCell.Border = 0
        table1.DefaultCell.BorderWidth = 0
        table1.WidthPercentage = 100

        Dim bullets() As String = {"*", "*", "*", "*", "*"}
        Dim span(fields.Length - 1) As String
        span(0) = "Visit www.studentportal.example and create an online student / parent account. Use add enrollment link on the web page and add your enrollment number mentioned here with the help of web access code. Once you are done with this, update your user profile online. If you already have an account at www.studentportal.example, you need to only add your enrollment number. Parents can add registration / enrollment numbers of more than one child in the same account."
        span(1) = "Your invoice / payment receipt will be issued online within 14 days of payment realisation. You can download the same from www.studentportal.example."
        span(2) = "All communications will be sent to the above mentioned email address / mobile / mailing address or on email ID as updated by you online."
        span(3) = "Cheques / DDs subject to realisation."
        span(4) = "This is a computer-generated document and does not require a signature."

        ' Pairs bullets(i) with span(i), so the number of notes printed follows the length of
        ' bullets.
        For i As Int16 = 0 To bullets.Length - 1 Step 1
            Dim t1 As Object = New PdfPTable(1)
            t1.TotalWidth = 8.0F
            t1.LockedWidth = True
            t1.DefaultCell.Border = 1
            t1.DefaultCell.BorderWidth = 0.25F
            c1 = New PdfPCell(New Phrase(bullets(i), FontFactory.GetFont("calibri", 8, FontStyle.Bold, iTextSharp.text.Color.BLACK)))
            c1.Border = 0
            c1.BorderWidth = 0
            c1.BorderWidthLeft = 0
            c1.BorderWidthRight = 0
            c1.BorderWidthTop = 0
            c1.BorderWidthBottom = 0
            table1.AddCell(c1)
            c1 = New PdfPCell(New Phrase(span(i), FontFactory.GetFont("calibri", 7, FontStyle.Regular, iTextSharp.text.Color.BLACK)))
            c1.Border = 0
            c1.BorderWidth = 0
            c1.BorderWidthLeft = 0
            c1.BorderWidthRight = 0
            c1.BorderWidthTop = 0
            c1.BorderWidthBottom = 0
            table1.AddCell(c1)
        Next i


        'Put the table1 to the cb direct contant
        table1.WriteSelectedRows(0, -1, 30, 125, writer.DirectContent)

        '................ordered by
        If (DEFAULTRCCODE <> "") Then

            ' With a default centre code set, the footer names that centre through sp_getscname.
            ' If no row comes back, werdprint stays empty and the band prints blank.
            spara(0) = New SqlParameter()
            spara(0) = New SqlParameter("@sc", SqlDbType.NVarChar, 20)
            spara(0).Direction = ParameterDirection.Input
            spara(0).Value = DEFAULTRCCODE
            ptable = New DataTable
            ptable = enrcheck("sp_getscname", spara)
            werdprint = ""
            If (ptable.Rows.Count > 0) Then
                werdprint = "Printed at " & DEFAULTRCCODE & " - " & ptable.Rows(0)(0).ToString & " on " & Convert.ToDateTime(Now()).ToString("dd-MMM-yyyy HH:mm")
            End If
        Else
            ' With no centre code, the footer says the report was generated at the server. The
            ' time uses a 24-hour clock.
            werdprint = "Generated at server on " & Convert.ToDateTime(Now()).ToString("dd-MMM-yyyy HH:mm")

        End If
        table.FlushContent() 'delete the content of the first table so that the same table can be used again

        ' The footer uses the same red as the title. Alignment is set twice, and the later value 2
        ' applies, so the text is right-aligned.
        c1 = New PdfPCell(New Phrase(werdprint, FontFactory.GetFont("calibri", 7, FontStyle.Regular, New iTextSharp.text.Color(196, 23, 27))))
        c1.HorizontalAlignment = 3
        c1.Border = 0
        c1.PaddingTop = 2
        c1.PaddingBottom = 4
        c1.VerticalAlignment = 1
        c1.HorizontalAlignment = 2
        c1.BackgroundColor = New iTextSharp.text.Color(System.Drawing.Color.PapayaWhip)
        table.AddCell(c1)
        table.SpacingAfter = 1
        table.SpacingBefore = 5
        'Put the text to the cb direct contant
        Try
            ' The footer is drawn at y=50, between the notes and the address line.
            table.WriteSelectedRows(0, -1, 30, 50, writer.DirectContent)
        Catch ex As Exception
        End Try

        '.....comaddress printing
        spara(0) = New SqlParameter()
        ' ccode selects the company address. The first column of the first row is used, and the
        ' address is left empty when no row is returned.
        spara(0) = New SqlParameter("@ccode", SqlDbType.NVarChar, 20)
        spara(0).Direction = ParameterDirection.Input
        spara(0).Value = ccode
        ptable = New DataTable
        ptable = enrcheck("sp_getcompanyaddress", spara)
        comaddress = ""
        If (ptable.Rows.Count > 0) Then
            comaddress = ptable.Rows(0)(0).ToString
        End If
        table.FlushContent() 'delete the content of the first table so that the same table can be used again

        ' Alignment is set twice here too, and the later value 1 centres the address.
        c1 = New PdfPCell(New Phrase(comaddress, FontFactory.GetFont("calibri", 7, FontStyle.Regular, New iTextSharp.text.Color(165, 42, 42))))
        c1.HorizontalAlignment = 3
        c1.Border = 0
        c1.PaddingTop = 0
        c1.PaddingBottom = 0
        c1.VerticalAlignment = 1
        c1.HorizontalAlignment = 1
        table.AddCell(c1)
        table.SpacingAfter = 0
        table.SpacingBefore = 0

        'put the table to the cb direct contant
        Try
            ' The address is drawn at y=35, the lowest of the fixed blocks.
            table.WriteSelectedRows(0, -1, 30, 35, writer.DirectContent)
        Catch ex As Exception
        End Try

    End Sub

End Class
