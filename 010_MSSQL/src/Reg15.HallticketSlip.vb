' Builds a candidate's hall ticket as a PDF with iTextSharp from a registration record read from
' SQL Server. It saves the PDF next to the running assembly, opens it with the shell and texts a
' confirmation to a mobile number. A separate routine uploads a saved PDF over FTP. generateslip1
' drives the flow: it reads the record, stacks four section tables into a one-column outer table,
' then calls printfooter to append the instructions block before writing the file. Both methods
' rely on form members kept elsewhere, such as newreg for stored-procedure calls, scheduleid,
' stregno, pmobile and fname, which generateslip1 sets to the output path.
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Public Class Reg15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one cell, a single-column table of instruction paragraphs, to the table passed in;
    ''' generateslip1 calls it last, so this block lands at the bottom of the ticket. stable1 is
    ''' untyped, so AddCell is bound at run time and the caller must pass a PdfPTable.
    ''' </summary>
    Private Sub printfooter(ByRef stable1)
        Dim tb2 As New PdfPTable(1)
        AddParagraph(tb2, "Important Instructions", 0, 2, 8, 0, 0)
        AddParagraph(tb2, "Please keep this validated Hall Ticket safe and produce it at the time of taking admission / claiming scholarship. If this Hall Ticket is lost / stolen / damaged, you will not be able to claim any of the benefits attached with the test. | Test Dates, Examination centre etc. cannot be changed after the registration. | Students will not be allowed to enter the examination hall after 15 min of the starting of the exam and will not be allowed to leave the examination hall before the completion of the exam. | During the examination you will be given an OMR (Optical Mark recognition) sheet having bubbles to be darkened. Please carry multiple HB pencils, good quality eraser and sharpener. Please also carry a blue / black pen to fill other information during the examination. Download an Introduction to OMR sheets from http://www.solrenor.com/fillomr.pdf | This Hall ticket is Non refundable, Non Transferable, and Non Renewable and is to be presented in each test for verification. | Calculator in any form / slide rule / long sheets etc. will not be permitted during the examination. | Mobile Phones are not allowed inside the examination hall. | Adoption of any of the unfair means will render the applicant liable for cancellation of his/ her candidature. | The validity of this hall ticket is subject to the realisation of the payment." & vbCr, 0, 2, 7, 0, 0)
        AddParagraph(tb2, "By writing this test you agree to the terms and conditions of the online / offline registration available on SOLRENOR website and brochure. The registered office of SOLRENOR is in New Delhi and all disputes if any would be vested in the courts of Delhi / New Delhi only." & vbCr & vbCr, 0, 2, 7, 0, 0)

        ' sp_getsamplestatus is queried with the form's scheduleid as a BigInt. The sample-paper
        ' line is added only when a row comes back and its first column is not the text "0"; an
        ' empty result or "0" leaves the footer without it.
        Dim paramss(0) As SqlParameter
        paramss(0) = New SqlParameter("@schedule", SqlDbType.BigInt)
        paramss(0).Direction = ParameterDirection.Input
        paramss(0).Value = scheduleid

        Dim stable As New DataTable
        stable = newreg.filldatatable("sp_getsamplestatus", paramss)

        If (stable.Rows.Count > 0) Then
            If (stable.Rows(0)(0).ToString() <> "0") Then

                AddParagraph(tb2, "You can download sample papers from www.solrenor.com/samplepapers.htm by logging in with your Registration Number and Web Access Code as printed here. Please ensure that you enter your correct details on the website.", 0, 2, 7, 0, 0)
            End If
        End If


        ' tb2 is added only after all its paragraphs, so the optional sample-paper line always
        ' follows the fixed instructions.
        stable1.AddCell(tb2)

    End Sub

    ''' <summary>
    ''' Builds the hall ticket for one registration number and does nothing further when the lookup
    ''' returns no rows. regno is later sent as a BigInt to sp_getregname, so it must be numeric
    ''' text.
    ''' </summary>
    Private Sub generateslip1(ByVal regno As String)
        Dim strportalconn As String = My.Settings.AgentConnectionString

        Dim sda As SqlDataAdapter
        Dim ds As DataSet
        Dim b2 As New SqlConnection(strportalconn)

        Dim stra(1, 5) As String
        Dim obj, obj1, obj2 As Object
        Dim objphrase, objphrase1 As Phrase
        Dim objtable, objtable1, objtable2, objtable3, objtable4, objtable6 As PdfPTable
        Dim objcell, objcell1, objcell2 As PdfPCell
        Dim a As Document
        Dim sparams(0) As SqlParameter
        ' If Open fails the exception is swallowed; Fill then tries to open the closed connection
        ' itself, and any failure is raised there.
        Try
            b2.Open()
        Catch ex As Exception
        End Try
        Dim sdt1 As New DataTable
        ds = New DataSet
        ' f_ehallcfoil is queried as a table-valued function with regno bound as a parameter, and
        ' the 500-second timeout allows for a slow call. The Finally disposes the connection
        ' whether or not Fill throws, so later lookups go through newreg instead.
        obj = "select * from f_ehallcfoil (@regno)"
        sda = New SqlDataAdapter(obj, b2)
        sda.SelectCommand.CommandType = CommandType.Text
        sda.SelectCommand.CommandTimeout = 500
        sda.SelectCommand.Parameters.AddWithValue("@regno", regno)
        Try
            sda.Fill(sdt1)
        Finally
            b2.Dispose()
        End Try
        If (sdt1.Rows.Count > 0) Then
            ' Only the first column of the first row is used; with no rows the name stays empty
            ' and the Registration Centre value prints blank.
            sparams(0) = New SqlParameter("@regcode", SqlDbType.BigInt)
            sparams(0).Direction = ParameterDirection.Input
            sparams(0).Value = regno

            Dim dtstudent As New DataTable
            dtstudent = newreg.filldatatable("sp_getregname", sparams)

            Dim studentname, sname As Object
            studentname = ""
            sname = ""
            If (dtstudent.Rows.Count > 0) Then
                studentname = dtstudent.Rows(0)(0).ToString()
                sname = dtstudent.Rows(0)(0).ToString()
            End If
            Dim examtype, tregno As Object
            examtype = "NORMAL"
            tregno = stregno
            a = New Document(PageSize.A4, 10, 10, 10, 0)
            ' objtable is the full-width, one-column outer table; each section below becomes one
            ' of its rows.
            objtable = New PdfPTable(1) With {.WidthPercentage = 100}
            objtable1 = New PdfPTable(4) With {.WidthPercentage = 100}
            AddText(objtable1, "", PdfPCell.ALIGN_CENTER, 0, 4, 10, 2, 0)
            objtable6 = New PdfPTable(4)
            Dim cellwidth() As Object = {20, 40, 20, 30}
            Dim i As Object = 0
            objphrase = New Phrase("Name of the Student", FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
            objcell = New PdfPCell(objphrase)
            objphrase1 = New Phrase()
            objcell1 = New PdfPCell(objphrase1)
            Addimage(objtable6, "Logo", 4, Element.ALIGN_LEFT)
            ' lhead and lheadinfo are parallel arrays of eight label/value pairs, and the loop
            ' below walks indexes 0 to 7, so both must keep eight entries. The last label is empty
            ' and its value is the registration number with spaces removed, e.g. "12 345" prints
            ' as "12345".
            Dim lhead() As String = {"Test Fee ", "Service Tax & Cess", "Amount Collected", "Service Tax Regn. No", "Registration Centre", "Mode Of Payment", "Registration Number", ""}
            Dim lheadinfo(lhead.Length - 1) As String
            ' Fee, tax and total are copied as text and wrapped as "INR value /-"; no arithmetic
            ' is done, so the total shown is whatever testfee holds.
            lheadinfo(0) = "INR " & sdt1.Rows(0).Item("feepart").ToString & " /-"
            lheadinfo(1) = "INR " & sdt1.Rows(0).Item("taxpart").ToString & " /-"
            lheadinfo(2) = "INR " & sdt1.Rows(0).Item("testfee").ToString & " /-"
            lheadinfo(3) = tregno
            lheadinfo(4) = (sname)
            ' An empty payment mode is shown as N/A.
            lheadinfo(5) = If(sdt1.Rows(0).Item("mode").ToString.Length = 0, "N/A", sdt1.Rows(0).Item("mode").ToString)
            lheadinfo(6) = sdt1.Rows(0).Item("regno").ToString
            lheadinfo(7) = Replace(sdt1.Rows(0).Item("regno").ToString, " ", "")
            objtable4 = New PdfPTable(2)
            AddNestedTable(objtable4, 2, True, lhead, 1, lheadinfo, 2, 3, 8, 0, 0)
            objtable1 = New PdfPTable(2)
            For i = 0 To 7
                objphrase = New Phrase(lhead(i), FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
                objcell = New PdfPCell(objphrase)
                objcell.Border = 0
                objcell.HorizontalAlignment = 0
                objcell.Colspan = 0
                objtable1.AddCell(objcell)
                objphrase1 = New Phrase()
                ' Index 6, the registration number, is set in 24-point bold blue Helvetica; every
                ' other value uses 9-point bold Arial.
                If (i = 6) Then
                    objphrase1 = New Phrase(lheadinfo(i), FontFactory.GetFont("helvetica", 24, Font.BOLD, Color.BLUE))
                Else
                    objphrase1 = New Phrase(lheadinfo(i), FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
                End If
                objcell1 = New PdfPCell(objphrase1)
                objcell1.HorizontalAlignment = 0
                objcell1.Border = 0
                objcell1.Colspan = 0
                objtable1.AddCell(objcell1)

            Next
            ' The label/value grid is wrapped in a borderless, unpadded cell and added to
            ' objtable4 after the AddNestedTable call.
            objcell = New PdfPCell(objtable1)
            objcell.Padding = 0
            objcell.Colspan = 0
            objcell.Border = 0
            objtable4.AddCell(objcell)
            ' The web access code comes from newreg and is reused in the SMS text at the end.
            obj2 = newreg.webAccesscode(regno)
            Dim column() As String = {"WebAccessCode", "Student ID"}
            Dim val(column.Length - 1) As String
            val(0) = obj2
            Dim studentid As String

            studentid = If((sdt1.Rows(0).Item("sid").ToString.Length > 0), sdt1.Rows(0).Item("sid").ToString, "N/A")
            ' The student ID is appended to the second label after five spaces and its value is
            ' left empty, so the ID prints on the label side; a missing sid leaves just the label.
            column(1) = column(1) & "     " & sdt1.Rows(0).Item("sid").ToString

            val(1) = ""
            objtable3 = New PdfPTable(2)
            AddNestedTable(objtable3, 4, False, column, 1, val, 1, 4, 8, 0, 0)

            objtable2 = New PdfPTable(2)
            For i = 0 To 1
                objphrase = New Phrase(column(i), FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
                objcell = New PdfPCell(objphrase)
                objcell.Border = 0
                objcell.HorizontalAlignment = 0
                objcell.Colspan = 0
                objtable2.AddCell(objcell)
                objphrase1 = New Phrase()
                If (i = 0) Then
                    objphrase1 = New Phrase(val(i), FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
                End If
                objphrase1 = New Phrase(val(i), FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
                objcell1 = New PdfPCell(objphrase1)
                objcell1.HorizontalAlignment = 0
                objcell1.Border = 0
                objcell1.Colspan = 0
                objtable2.AddCell(objcell1)

            Next
            objcell2 = New PdfPCell(objtable2)
            objcell2.Padding = 0
            objcell2.Colspan = 0
            objcell2.Border = 0
            objtable3.AddCell(objcell2)

            Dim lcolumn() As String = {"Name of the Student", "Address", "E-Mail ID", "Program Opted for", "Test Centre", "Test Date", "Exam Schedule", "Reporting Time", "Type of Test", "Registration Time", "Controlling SOLRENOR Centre"}
            Dim lvalue(lcolumn.Length - 1) As String
            lvalue(0) = sdt1.Rows(0).Item("cname").ToString
            lvalue(1) = sdt1.Rows(0).Item("address").ToString()
            ' An e-mail of one character or none counts as missing: "a" prints as N/A, while "a@b"
            ' prints as is.
            lvalue(2) = If(sdt1.Rows(0).Item("mailid").ToString.Length > 1, sdt1.Rows(0).Item("mailid").ToString, "N/A")
            lvalue(3) = sdt1.Rows(0).Item("pname").ToString
            ' Only the first three characters of tcshortname go to gettcfull, so the column must
            ' hold at least three characters or Substring throws and no slip is produced.
            lvalue(4) = gettcfull(sdt1.Rows(0).Item("tcshortname").ToString.Substring(0, 3))
            lvalue(5) = sdt1.Rows(0).Item("tdate").ToString
            lvalue(6) = sdt1.Rows(0).Item("testplan").ToString
            lvalue(7) = "45 Minutes Before The First Examination"
            lvalue(8) = sdt1.Rows(0).Item("testtype").ToString
            ' Registration time is looked up by the registration number with spaces stripped, the
            ' same form used for the file name.
            lvalue(9) = getregtime(Replace(sdt1.Rows(0).Item("regno").ToString, " ", ""))
            lvalue(10) = getccfull(sdt1.Rows(0).Item("cc").ToString)
            Dim objtable5 As New PdfPTable(2)
            AddNestedTable(objtable5, 2, False, lcolumn, 1, lvalue, 1, 4, 8, 0, 0)
            objtable2 = New PdfPTable(2)
            ' Only indexes 0 and 1, name and address, are laid out in this two-column grid; the
            ' remaining pairs are not used by this loop.
            For i = 0 To 1
                objphrase = New Phrase(lcolumn(i), FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
                objcell = New PdfPCell(objphrase)
                objcell.Border = 0
                objcell.HorizontalAlignment = 0
                objcell.Colspan = 0
                objtable2.AddCell(objcell)
                objphrase1 = New Phrase()
                If (i = 0) Then
                    objphrase1 = New Phrase(lvalue(i), FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
                End If
                objphrase1 = New Phrase(lvalue(i), FontFactory.GetFont("Arial", 9, Font.BOLD, Color.BLACK))
                objcell1 = New PdfPCell(objphrase1)
                objcell1.HorizontalAlignment = 0
                objcell1.Border = 0
                objcell1.Colspan = 0
                objtable2.AddCell(objcell1)

            Next
            ' A non-blank message adds a Remarks line, and whitespace-only text is skipped by the
            ' Trim test. It is added before the name/address cell, so it comes first in objtable5.
            obj = sdt1.Rows(0).Item("message").ToString
            If Trim(obj).Length > 0 Then
                AddParagraph(objtable5, "Remarks:" + obj, 5, 2, 9, 0, 0)
            End If

            objcell2 = New PdfPCell(objtable2)
            objcell2.Padding = 0
            objcell2.Colspan = 0
            objcell2.Border = 0
            objtable5.AddCell(objcell2)

            AddParagraph(objtable5, "Please keep this validated Hall Ticket safe and produce it at the time of taking admission / claiming scholarship. If this Hall Ticket is lost / stolen / damaged, you will not be able to claim any of the benefits attached with the test. Test Dates, Examination centre etc. cannot be changed after registration. Students will not be allowed to enter the examination hall after 15 min of the starting of the exam and will not be allowed to leave the examination hall before the completion of the exam. During the examination you will be given an OMR (Optical Mark recognition) sheet having bubbles to be darkened. Please carry multiple HB pencils, good quality eraser, and sharpener. Please also carry a blue / black pen to fill other information during the examination. Download an Introduction to OMR sheets from http://www.solrenor.com/fillomr.pdf This Hall ticket is Non refundable. Non Transferable, and Non Renewable. This hall ticket is to be presented in each test for verification. Calculator in any form / slide rule / long sheets etc. will not be permitted. Mobile Phones are not allowed inside the examination hall. Adoption of any of the unfair means will render the applicant liable for cancellation of his/ her candidature. The validity of this hall ticket is subject to the credit of the payment of your Card banker to SOLRENOR’s account.", 5, 2, 9, 0, 0)

            ' The order of these AddCell calls fixes the top-to-bottom order on the page: logo,
            ' fee block, access code block, candidate details, then the footer from printfooter.
            objtable.AddCell(objtable6)
            objtable.AddCell(objtable4)
            objtable.AddCell(objtable3)
            objtable.AddCell(objtable5)
            printfooter(objtable)
            a.Open()
            Dim currdir As String
            ' The PDF is written beside the executing assembly: CodeBase is a file URI converted
            ' to a local path, and the file is named after the space-free registration number. The
            ' outer Replace strips any remaining file:\ prefix.
            currdir = System.IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly().CodeBase).LocalPath)
            fname = Replace(currdir & "\" & Replace(sdt1.Rows(0).Item("regno").ToString, " ", "") & ".pdf", "file:\", "")

            ' File.Create overwrites an earlier slip for the same number. A fresh Document is
            ' bound to the stream, and the Using block closes the stream after the Document is
            ' closed.
            Using fs As FileStream = File.Create(fname)
                Dim document As New Document
                PdfWriter.GetInstance(document, fs)
                document.Open()
                document.Add(objtable)
                document.Close()
            End Using
            ' Starting a Process with the PDF path as FileName opens it in the program associated
            ' with .pdf; process is late-bound as Object. Dispose releases the handle but does not
            ' close the viewer.
            Dim process As Object = New Process()
            process.StartInfo.FileName = fname
            process.StartInfo.CreateNoWindow = True

            process.Start()
            process.Dispose()
            a.Open()
            a.Add(objtable)
            a.Close()
            ' The SMS is sent only when pmobile is non-empty. StrConv with 3 (proper case)
            ' capitalises each word of the name, e.g. "ABC DEF" becomes "Abc Def".
            If (pmobile <> "") Then
                Try
                    obj = StrConv(sdt1.Rows(0).Item("cname").ToString, 3) + " Regn for " + sdt1.Rows(0).Item("testtype").ToString + " is successful. " + "Reg.No " & regno & ", WebaccessCode " & obj2 & ". Follow us on facebook.com/solrenorindia123 for regular updates."
                    obj1 = newreg.sendsms1(pmobile, obj)
                Catch ex As Exception
                    MsgBox("Error 2")
                End Try

            End If

        End If
    End Sub



    ''' <summary>
    ''' Uploads a local file over FTP to the Halltickets folder on the configured server as
    ''' regno.pdf, using credentials from settings. The whole file is read into memory first, so it
    ''' must exist at fname.
    ''' </summary>
    Private Sub ftpmove(ByVal fname, ByVal regno)
        Dim request1 As System.Net.FtpWebRequest = System.Net.FtpWebRequest.Create(My.Settings.HallticketFtpUrl & "/Halltickets/" & regno & ".pdf")

        request1.Credentials = New Net.NetworkCredential(My.Settings.HallticketFtpUser, My.Settings.HallticketFtpPassword)
        request1.Method = Net.WebRequestMethods.Ftp.UploadFile

        Dim byteFile() As Byte = System.IO.File.ReadAllBytes(fname)
        Dim fileStream As System.IO.Stream = request1.GetRequestStream()
        ' The write sits inside Try so the request stream is closed even if writing fails, and the
        ' upload is not complete until that stream is closed.
        Try
            fileStream.Write(byteFile, 0, byteFile.Length)
        Finally
            fileStream.Close()
            fileStream.Dispose()
        End Try
        ' GetResponse finishes the transfer and throws a WebException if the server rejects it;
        ' closing the response releases the connection.
        request1.GetResponse().Close()
    End Sub

End Class
