' Builds a hall ticket PDF for one registration number and then opens it. The method reads the
' first row returned by f_hallticket and adds online account details from sp_getonlineac1. It lays
' out each section as a nested PdfPTable inside one outer single-column table, which is added to
' the document in a single call only after every section is built. After that, a box of photo
' instructions is drawn directly on the page through the writer's DirectContent, and the document
' is closed before the file is handed to the shell. Any lookup that comes back empty jumps to the
' end label, so nothing is added to the document.
Imports System
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Partial Public Class hallclass

    ''' <summary>
    ''' regno selects the row from f_hallticket and names the output file; after the lookup, the
    ''' printed registration number and the stored-procedure key come from the returned row, not
    ''' from this argument.
    ''' </summary>
    Public Sub printhalle(ByVal regno As String)
        Dim msg As String = ""
        Dim pdfPath As String
        ' CodeBase is a file URI: its LocalPath is a plain file path. The PDF is written next to
        ' the running assembly.
        pdfPath = System.IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly().CodeBase).LocalPath)
        ' Adds the trailing separator so the registration number can be appended directly as the
        ' file name, e.g. folder\ plus regno plus ".pdf".
        pdfPath = Replace(pdfPath, "file:\", "") + "\"
        Dim finalpdf As String
        finalpdf = pdfPath + regno + ".pdf"
        ' A previous PDF for the same registration number is removed before the new one is
        ' created.
        If My.Computer.FileSystem.FileExists(finalpdf) Then
            My.Computer.FileSystem.DeleteFile(finalpdf)
        End If
        ' A4 page with left, right, top and bottom margins of 5, 5, 25 and 5 points.
        Dim doc As New Document(PageSize.A4, 5, 5, 25, 5)
        Dim myfilestream As FileStream
        Dim writer As Object
        ' PdfWriter binds to doc here, but nothing is written until doc.Open; if the file cannot
        ' be opened, msg is set and the method returns before any query runs.
        Try
            myfilestream = New FileStream(finalpdf, FileMode.Create, FileAccess.Write)
            writer = PdfWriter.GetInstance(doc, myfilestream)
        Catch ex As Exception
            msg = "Error in opening file for writing. Please close pdf file if it is already open."
            Exit Sub
        End Try


        Dim con As SqlConnection
        ' CNS is used as the connection string; this connection is opened and closed at once, and
        ' the queries below use their own connections.
        con = New SqlConnection(CNS)
        con.Open()
        con.Close()

        Dim dt As New DataTable
        Dim ds As New DataSet

        Dim qry As String
        Dim da As SqlDataAdapter

        ' The table-valued function takes regno as a parameter; only the first returned row is
        ' read below.
        qry = "select * from f_hallticket (@regno)"
        da = New SqlDataAdapter(qry, CNS)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.CommandTimeout = 500
        ' A Nothing regno is sent as an empty string, so the parameter always carries a value.
        da.SelectCommand.Parameters.AddWithValue("@regno", If(regno, ""))
        da.Fill(dt)
        ' With no row there is nothing to print; the jump skips doc.Open, so no page is written.
        If dt.Rows.Count = 0 Then
            msg = "Details not available."
            GoTo x
        End If
        Dim headingdoc As New Document(PageSize.A4, 10, 10, 5, 5)

        Dim p1width As Single = 90
        ' Outer one-column table; each section below is a nested table added as one of its cells,
        ' in page order.
        Dim table As New PdfPTable(1)
        table.WidthPercentage = 100
        table.DefaultCell.BorderWidth = 0.2
        table.DefaultCell.Border = 15 + 15
        ' Addimagefl receives the outer table before any section cell, so anything it adds to the
        ' table comes before the heading.
        Addimagefl(table)
        Dim tab1, tab2, tab3, tab4, tab5, tab7 As PdfPTable
        tab1 = New PdfPTable(1)

        Dim ph1 As Phrase
        Dim c7, c1, c2, c3, c4, c8 As PdfPCell
        Dim testdesc() As String
        ph1 = New Phrase("Tax Invoice (Original)", FontFactory.GetFont("calibri", 11, Font.BOLD, New Color(196, 23, 27)))
        c1 = New PdfPCell(ph1)
        c1.Border = 1
        c1.BorderWidthBottom = 0.2
        c1.BorderWidthLeft = 0.2
        c1.BorderWidthRight = 0.2
        c1.BorderWidth = 0.2
        c1.HorizontalAlignment = Element.ALIGN_CENTER
        table.AddCell(c1)

        Dim arr As String()
        Dim arr1 As String()

        ' Two-column label and value table for the fee section, with column widths in a 20 to 80
        ' proportion.
        tab7 = New iTextSharp.text.pdf.PdfPTable(2)
        tab7.SetTotalWidth(New Single() {20, 80})
        ' clm and arr are parallel: label i goes in the left column and arr(i) in the right, so
        ' both must keep the same length and order.
        Dim clm() As String = {"Test fee ", "Service tax & cess", "Amount collected", "GSTIN", "Registration centre", "Mode of payment", "Registration number"}
        ReDim arr(clm.Length - 1)
        arr(0) = "INR " + dt.Rows(0)("feepart").ToString + " /-"
        arr(1) = "INR " + dt.Rows(0)("taxpart").ToString + " /-"
        arr(2) = "INR " + dt.Rows(0)("testfee").ToString + " /-"
        arr(3) = dt.Rows(0)("strno").ToString
        arr(4) = dt.Rows(0)("rcname").ToString
        arr(5) = dt.Rows(0)("mode").ToString
        ' Splits the registration number into groups of 4, 5, 6 and 4 characters, e.g.
        ' 1234567890123456789 becomes 1234 56789 012345 6789; Substring throws if the value is
        ' shorter than 19 characters, and characters beyond the 19th are dropped.
        arr(6) = dt.Rows(0)("regno").ToString.Substring(0, 4) + " " + dt.Rows(0)("regno").ToString.Substring(4, 5) + " " + dt.Rows(0)("regno").ToString.Substring(9, 6) + " " + dt.Rows(0)("regno").ToString.Substring(15, 4)
        Dim p7, phx As Phrase
        Dim p2 As PdfPCell
        Dim i As Integer
        Dim j As Integer
        Dim fontsize As Integer = 8
        For i = 0 To clm.Length - 1
            phx = New Phrase(clm(i), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK))
            c2 = New PdfPCell(phx)
            c2.Border = 0
            c2.HorizontalAlignment = Element.ALIGN_LEFT
            tab7.AddCell(c2)
            p7 = New Phrase()
            ' Index 6 is the registration number, printed bold at size 11 (fontsize + 3) so it
            ' stands out from the size-8 rows.
            If i = 6 Then
                p7 = New Phrase(arr(i), FontFactory.GetFont("calibri", fontsize + 3, Font.BOLD, iTextSharp.text.Color.BLACK))
            Else
                p7 = New Phrase(arr(i), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK))
            End If

            c1 = New PdfPCell(p7)
            c1.HorizontalAlignment = Element.ALIGN_LEFT
            c1.Border = 0
            tab7.AddCell(c1)
        Next
        table.AddCell(tab7)


        ' Parallel with arr1 by index: 23 labels, where indexes 18 to 21 are blank labels and
        ' index 22 is Remarks.
        clm = {"Name of the Student", "SID", "UserName", "Password", "Profile Status", "Address", "E-Mail ID", "Program Opted for", "Test Centre", "Studycentre Opted", _
                   "Test Date", "Exam Schedule", "Reporting Time", "Type of Test", "Registration Time", "Controlling SOLRENOR Centre", "Sample Papers ", "OMR sheet numbers", "", "", "", "", "Remarks"}

        ReDim arr1(clm.Length - 1)
        arr1(0) = dt.Rows(0)("cname").ToString
        arr1(1) = dt.Rows(0)("tsid").ToString
        Dim dt2 As New DataTable
        Dim cmd As SqlCommand
        ' The stored procedure is keyed by the regno column of the fetched row; its first three
        ' columns, read by position, fill UserName, Password and Profile Status.
        cmd = New SqlCommand("sp_getonlineac1")
        cmd.CommandType = CommandType.StoredProcedure

        cmd.Parameters.Clear()

        Dim param As SqlParameter
        param = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
        param.Direction = ParameterDirection.Input
        param.Value = dt.Rows(0)("regno").ToString
        cmd.Parameters.Add(param)
        da = New SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection4()
        da.Fill(dt2)
        ' Missing account details abort the whole ticket through the same end label, so no PDF
        ' content is produced.
        If dt2.Rows.Count > 0 Then
            arr1(2) = dt2.Rows(0)(0).ToString
            arr1(3) = dt2.Rows(0)(1).ToString
            arr1(4) = dt2.Rows(0)(2).ToString
        Else
            arr1(2) = ""
            arr1(3) = ""
            arr1(4) = ""
            msg = "Online A/C details Error"
            GoTo x
        End If
        arr1(5) = dt.Rows(0)("taddress").ToString
        arr1(6) = dt.Rows(0)("mailid").ToString
        arr1(7) = dt.Rows(0)("pname").ToString
        arr1(8) = dt.Rows(0)("tcname").ToString
        arr1(9) = dt.Rows(0)("sscentre").ToString
        arr1(10) = dt.Rows(0)("tdate").ToString
        arr1(11) = dt.Rows(0)("testplan").ToString
        ' Fixed text, not taken from the row.
        arr1(12) = "45 Minutes Before The First Examination"
        arr1(13) = dt.Rows(0)("testtype").ToString
        arr1(14) = dt.Rows(0)("dateregd").ToString
        arr1(15) = dt.Rows(0)("ccname").ToString
        arr1(16) = dt.Rows(0)("samplelink").ToString
        arr1(17) = "Please make a note of your OMR number(s) given to you during the test"

        ' Spaces position the two session headings across the value column; rows 19 to 21 stay
        ' empty to leave room for writing the OMR numbers.
        arr1(18) = " Session 1                                        Session 2"

        arr1(19) = ""
        arr1(20) = ""
        arr1(21) = ""
        arr1(22) = dt.Rows(0)("hmessage").ToString

        tab2 = New iTextSharp.text.pdf.PdfPTable(2)
        tab2.SetTotalWidth(New Single() {20, 80})
        Dim c9 As PdfPCell
        Dim ph9, phw As Phrase
        Dim bbs As Integer = 0
        ' bbs is the last index shown: 22 when hmessage has text, else 21, so the Remarks row is
        ' left out when there is no message.
        If dt.Rows(0)("hmessage").ToString <> "" Then
            bbs = arr1.Length - 1
        Else
            bbs = arr1.Length - 2
        End If

        For i = 0 To bbs
            phw = New Phrase(clm(i), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK))
            c2 = New PdfPCell(phw)
            c2.Border = 0
            c2.HorizontalAlignment = Element.ALIGN_LEFT
            tab2.AddCell(c2)
            c9 = New iTextSharp.text.pdf.PdfPCell(New Phrase(arr1(i), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK)))
            c9.HorizontalAlignment = Element.ALIGN_LEFT
            c9.Border = 0
            tab2.AddCell(c9)
        Next


        table.AddCell(tab2)

        ' Four-column payment table: one full-width heading cell, then clm fills three rows of
        ' four cells (headings, account numbers, beneficiary names), then two label rows whose
        ' text spans three columns.
        tab3 = New iTextSharp.text.pdf.PdfPTable(4)
        tab3.SetTotalWidth(New Single() {19, 27, 27, 27})


        c1 = New iTextSharp.text.pdf.PdfPCell(New Phrase("Details for making the fee payment through NEFT for Enrollment in SOLRENOR ( After the Test Result is declared)", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.Colspan = 4
        c1.Border = 0
        tab3.AddCell(c1)
        ' The third account number is derived from fcd by replacing every "1001" with "1010", e.g.
        ' a value ending in 1001 ends in 1010; if fcd has no "1001" it is shown unchanged.
        clm = {"", "Course Fee", "Books and Study Material Price", "MyPAT Online Test Series Fee", "A/C Number", dt.Rows(0)("fcd").ToString, dt.Rows(0)("bcd").ToString, Replace(dt.Rows(0)("fcd").ToString, "1001", "1010"), _
               "Name of the Beneficiary", "SOLRENOR LTD Fee Collection AC", "SOLRENOR LTD Books Collection AC", "Zaldedor Infotech Pvt. Ltd."}
        Dim p133 As Phrase
        Dim c133 As PdfPCell
        For i = 0 To clm.Length - 1
            p133 = New Phrase(clm(i).ToString, FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK))
            c133 = New PdfPCell(p133)
            c133.Border = 1
            c133.BorderWidthLeft = 0.2
            c133.BorderWidthBottom = 0.2
            c133.BorderWidthRight = 0.2
            c133.BorderWidthTop = 0.2
            c133.HorizontalAlignment = Element.ALIGN_LEFT
            tab3.AddCell(c133)
        Next

        c1 = New iTextSharp.text.pdf.PdfPCell(New Phrase("IFSC Code and Bank Details", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK)))
        tab3.AddCell(c1)
        ' Colspan 3 beside the one-column label cell makes the row fill all four columns;
        ' PdfPTable leaves out rows that are not complete.
        c1 = New iTextSharp.text.pdf.PdfPCell(New Phrase("UTIB0CCH274 (Axis Bank, Centralized collection Hub, Mumbai). The alphabet in the  IFSC code after UTIB is number zero and not the English alphabet - O", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.Colspan = 3
        tab3.AddCell(c1)
        c1 = New iTextSharp.text.pdf.PdfPCell(New Phrase("Note", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK)))
        tab3.AddCell(c1)
        c1 = New iTextSharp.text.pdf.PdfPCell(New Phrase("If you are executing this NEFT from Axis Bank portal / App, still choose Funds Transfer to other Bank A/C | Never use IMPS/Cash Deposit or RTGS in place of NEFT | If you do not have online / Mobile banking facility for your Bank AC, you can request your Bank Branch (any Bank) to execute NEFT | For more queries on Fee payment through NEFT visit www.solrenor.com/neft", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.Colspan = 3
        tab3.AddCell(c1)

        table.AddCell(tab3)

        tab4 = New iTextSharp.text.pdf.PdfPTable(1)

        Dim p1 As New Phrase("Important Instructions", FontFactory.GetFont("calibri", 8, Font.NORMAL, iTextSharp.text.Color.BLACK))
        Dim co As New PdfPCell(p1)
        co.HorizontalAlignment = Element.ALIGN_LEFT
        co.HorizontalAlignment = Element.ALIGN_LEFT
        co.Border = 0
        tab4.AddCell(co)
        table.AddCell(tab4)

        Dim arrm As String()
        Dim arrn As String()
        ' arrm holds the item letters and arrn the texts, both 10 long; the tenth pair is empty,
        ' giving a blank last row.
        clm = {"a)", "b)", "c)", "d)", "e)", "f)", "g)", "h)", "i)", ""}
        ' arrm and arrn take the array clm points to at that moment; clm is then pointed at a new
        ' array, so the two stay separate.
        arrm = clm
        clm = {"", "", "", "", "", "", "", "", "", ""}
        arrn = clm
        arrn(0) = "Please keep this validated Hall Ticket safe and produce it at the time of taking admission / claiming scholarship. If this Hall Ticket is lost / stolen / damaged, you will not be able to claim any of the benefits attached with the test."
        arrn(1) = "Test Dates, Examination centre etc. cannot be changed after the registration."
        arrn(2) = "Students will not be allowed to enter the examination hall after 15 min of the starting of the exam and will not be allowed to leave the examination hall before the completion of the exam."
        arrn(3) = "During the examination you will be given an OMR (Optical Mark Recognition) sheet having bubbles to be darkened. Please carry multiple HB pencils, good quality eraser and sharpener. Please also carry a blue / black pen to fill other information during the examination. Download an Introduction to OMR sheets from http://www.solrenor.com/fillomr.pdf"
        arrn(4) = "This Hall ticket is Non refundable, Non Transferable, and Non Renewable and is to be presented in each test for verification."
        arrn(5) = "Calculator in any form / slide rule / long sheets etc. will not be permitted during the examination."
        arrn(6) = "Mobile Phones are not allowed inside the examination hall."
        arrn(7) = "Adoption of any unfair means will render the applicant liable for cancellation of his/ her candidature."
        arrn(8) = "The validity of this hall ticket is subject to realisation of payment."

        tab5 = New iTextSharp.text.pdf.PdfPTable(2)
        ' Narrow letter column beside a wide text column, in a 5 to 95 proportion.
        tab5.SetTotalWidth(New Single() {5, 95})
        Dim c11 As iTextSharp.text.pdf.PdfPCell
        Dim ph11 As iTextSharp.text.Phrase
        Dim c10 As iTextSharp.text.pdf.PdfPCell
        Dim ph10 As iTextSharp.text.Phrase
        For i = 0 To arrn.Length - 1
            ph11 = New iTextSharp.text.Phrase(arrm(i), FontFactory.GetFont("calibri", 8I, iTextSharp.text.Font.ITALIC, iTextSharp.text.Color.BLACK))
            c11 = New iTextSharp.text.pdf.PdfPCell(ph11)
            c11.Border = 0
            ' Centres the item letter.
            c11.HorizontalAlignment = Element.ALIGN_CENTER
            tab5.AddCell(c11)

            ph10 = New iTextSharp.text.Phrase(arrn(i), FontFactory.GetFont("calibri", 8I, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
            c10 = New iTextSharp.text.pdf.PdfPCell(ph10)
            c10.HorizontalAlignment = Element.ALIGN_LEFT
            ' Justifies the text, replacing the value set on the line above.
            c10.HorizontalAlignment = Element.ALIGN_JUSTIFIED
            c10.Border = 0
            tab5.AddCell(c10)
        Next



        tab7 = New iTextSharp.text.pdf.PdfPTable(1)
        ' The Chr(13) carriage returns add blank space after the paragraph.
        Dim ph4 As New iTextSharp.text.Phrase("By writing this test you agree to the terms and conditions of the online / offline registration available on SOLRENOR website and brochure. The registered office of SOLRENOR is in New Delhi and all disputes, if any, would be vested in the courts of Delhi / New Delhi only." & Chr(13) & Chr(13), FontFactory.GetFont("calibri", 8I, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        Dim c17 As iTextSharp.text.pdf.PdfPCell
        c17 = New iTextSharp.text.pdf.PdfPCell(ph4)
        c17.HorizontalAlignment = Element.ALIGN_LEFT
        c17.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        c17.Border = 0
        tab7.AddCell(c17)

        ' Spaces spread the four captions along one line, leaving gaps for handwriting.
        ph4 = New iTextSharp.text.Phrase(Chr(13) & "Date                          Place                                        Signature of the Student                                                Signature of the Parent/Guardian" & Chr(13) & Chr(13), FontFactory.GetFont("calibri", 8I, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        c17 = New iTextSharp.text.pdf.PdfPCell(ph4)
        c17.HorizontalAlignment = Element.ALIGN_LEFT
        c17.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        c17.Border = 0
        tab7.AddCell(c17)

        table.AddCell(tab5)

        ' Addimagef gets the outer table after all sections, just before it is added to the
        ' document.
        Addimagef(table)
        ' Opening starts the first page; the whole outer table is added in one call, and content
        ' drawn below goes on the page that is current after the table is placed.
        doc.Open()
        doc.Add(table)

        ' Declared as Object, so the calls below are late-bound and resolve at run time against
        ' the writer's PdfContentByte.
        Dim cb As Object = writer.DirectContent

        ' Traces a rectangle from x 470 to 585 and y 610 to 759 points, measured from the
        ' bottom-left of the page; it is only painted by Stroke after the text block.
        cb.MoveTo(470, 759)
        cb.LineTo(585, 759)
        cb.LineTo(585, 610)
        cb.LineTo(470, 610)
        cb.ClosePath()

        Dim pos, posx, posy As Integer
        ' SetTextMatrix takes x then y, so posy (475) is the horizontal start and posx (710) is
        ' the first baseline.
        posy = 475
        posx = 710
        Dim mtr() As String = {"Paste (Do not staple) a recent", "passport size  colored photograph", "of the  student here. Do not use a", "pre used photograph. Student will", "not be allowed to write the exam", "without photograph pasted here.", "Please get this hall ticket validated", "during the exam by Invigilator."}
        ' CreateFont with no arguments gives the built-in Helvetica.
        Dim helv As BaseFont = BaseFont.CreateFont()
        cb.BeginText()
        cb.SetFontAndSize(helv, 7)

        cb.SetTextMatrix(posy, posx)

        cb.ShowText(mtr(0))
        ' Each line moves 10 points down, giving baselines at 710, 700 and so on down to 640 for
        ' the eight lines, all within the box's 610 to 759 range and right of its left edge at
        ' 470.
        pos = posx - 10

        cb.SetTextMatrix(posy, pos)
        cb.ShowText(mtr(1))
        pos = pos - 10
        cb.SetTextMatrix(posy, pos)
        cb.ShowText(mtr(2))
        pos = pos - 10
        cb.SetTextMatrix(posy, pos)
        cb.ShowText(mtr(3))
        pos = pos - 10
        cb.SetTextMatrix(posy, pos)
        cb.ShowText(mtr(4))
        pos = pos - 10
        cb.SetTextMatrix(posy, pos)
        cb.ShowText(mtr(5))
        pos = pos - 10
        cb.SetTextMatrix(posy, pos)
        cb.ShowText(mtr(6))
        pos = pos - 10
        cb.SetTextMatrix(posy, pos)
        cb.ShowText(mtr(7))
        cb.EndText()
        ' Stroke paints the rectangle path begun before BeginText.
        cb.Stroke()
        ' Close writes the finished PDF to the file, so it must come before the file is opened
        ' below.
        doc.Close()
        ' Starting the PDF path lets the shell open it in the associated viewer.
        Dim proc1 As New System.Diagnostics.Process
        proc1.StartInfo.FileName = finalpdf
        proc1.StartInfo.CreateNoWindow = True
        proc1.Start()
' Target of every early GoTo; those paths skip doc.Open, the drawing and the launch.
x:
    End Sub

End Class
