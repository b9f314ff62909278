' Builds one PDF of letters to parents, one page per student, about a change in service tax, and
' lists the extra amount owed on each outstanding fee instalment, then opens the file. When the
' form loads it fills a study list for the signed-in user. When that list loses focus it fills a
' batch list from the checked studies. The print button takes either the checked batches or a
' single typed enrolment number and passes each student number to printdemand. printdemand opens
' or advances the shared document, reads the student's data through str15_each.enrcheck, and lays
' the page out as nested tables before adding a footer and a logo. The print handler creates the
' document and writer and closes them after the last page, so printdemand runs only between those
' two points.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.xml

Imports System
Imports System.IO
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Object
Imports excel = Microsoft.Office.Interop.Excel
Imports System.ComponentModel
Public Class str15_demand
    ''' <summary>
    ''' Builds a connection from CN3 and tries to open it. A failed open is swallowed, so the caller
    ''' gets the connection back whatever its state. SqlDataAdapter.Fill opens a closed connection
    ''' by itself, so a failure here shows up at Fill instead.
    ''' </summary>
    Private Function openconnection() As SqlConnection
        Dim conn As New SqlConnection(CN3)
        Try
            conn.Open()
        Catch ex As Exception
        End Try
        Return conn
    End Function
    ''' <summary>
    ''' Closes the connection only when it is open, so it can be called after Fill whatever state
    ''' the connection is in.
    ''' </summary>
    Public Sub CloseConnection(ByVal conn As SqlConnection)
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Counts the student pages made in the current print run. The print handler resets it to 0
    ''' before the first page and adds 1 before each printdemand call.
    ''' </summary>
    Private pagecnt = 0
    ''' <summary>
    ''' Loads the studies the current user may work with. An empty result is treated as no access,
    ''' so the form shows a message and closes itself.
    ''' </summary>
    Private Sub str15_demand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lstudy.Items.Clear()
        Dim dt As New DataTable()
        Dim cmd As New SqlCommand("st2015_getstudy")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()

        Dim param(0) As SqlParameter
        param(0) = New SqlParameter("@user", SqlDbType.VarChar, 50)
        param(0).Direction = ParameterDirection.Input
        ' The user key is the text before the first "-" in Form1.regby, trimmed. For "u01 - Admin"
        ' it sends "u01".
        param(0).Value = Trim(Form1.regby.Text.Split("-")(0))
        cmd.Parameters.Add(param(0))

        Dim adapter As New SqlDataAdapter(cmd)
        cmd.Connection = openconnection()
        Try
            ' Only column 0 of each returned row is shown in the list. Any exception while filling
            ' or listing is swallowed, which leaves the list empty or partly filled with no
            ' message.
            adapter.Fill(dt)
            CloseConnection(cmd.Connection)
            If dt.Rows.Count > 0 Then
                ' The Int16 counter would overflow past 32767 rows, and the Catch below would
                ' swallow that error.
                For i As Int16 = 0 To dt.Rows.Count - 1
                    lstudy.Items.Add(dt.Rows(i)(0).ToString)
                Next
            Else
                MsgBox("Sorry! You are not authorised.")
                Me.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the batch list each time the study list loses focus, from whichever studies are
    ''' checked at that moment.
    ''' </summary>
    Private Sub lstudy_LostFocus(sender As Object, e As System.EventArgs) Handles lstudy.LostFocus
        lbatch.Items.Clear()
        ' The entry test uses selected items, but the codes sent come from checked items. If items
        ' are selected and none are checked, an empty string goes to the procedure.
        If lstudy.SelectedItems.Count > 0 Then

            Dim studyname As String = ""
            For i As Int16 = 0 To lstudy.CheckedItems.Count - 1
                Dim tocheck As String = lstudy.CheckedItems(i).ToString()
                ' Each checked entry is cut at its first "-" and only the part before it is kept.
                ' The parts are joined, each followed by a comma: checked "S01-East" and
                ' "S07-West" give "S01,S07,".
                Dim tc() As String = tocheck.Split("-")
                studyname = studyname + tc(0) + ","
            Next i


            Dim dt2 As New DataTable()
            ' st2015_getbatch receives the comma-joined study codes. Column 0 of each returned row
            ' becomes one entry in the batch list.
            Dim cmd2 As New SqlCommand("st2015_getbatch")
            cmd2.CommandType = CommandType.StoredProcedure
            cmd2.Parameters.Clear()

            Dim param2(0) As SqlParameter
            param2(0) = New SqlParameter("@study", SqlDbType.VarChar, 2000)
            param2(0).Direction = ParameterDirection.Input
            param2(0).Value = studyname
            cmd2.Parameters.Add(param2(0))

            Dim adapter2 As New SqlDataAdapter(cmd2)
            cmd2.Connection = openconnection()
            Try
                adapter2.Fill(dt2)
                CloseConnection(cmd2.Connection)
                If dt2.Rows.Count > 0 Then
                    For i As Int16 = 0 To dt2.Rows.Count - 1
                        lbatch.Items.Add(dt2.Rows(i)(0).ToString)
                    Next
                Else
                    ' When the checked studies have no batches, the whole form closes, not just
                    ' the list.
                    MsgBox("Sorry! No details available.")
                    Me.Close()
                End If
            Catch ex As Exception
            End Try


        End If
    End Sub

    Private Sub lstudy_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstudy.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Prints the letters. Checked batches take priority: their students are fetched and each gets
    ''' a page. Only when no batch is checked is the enrolment number typed in teno used, which
    ''' gives a single page. With neither, the handler does nothing.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        If lbatch.CheckedItems.Count > 0 Then
            Dim batchcode As String = ""
            For i As Int16 = 0 To lbatch.CheckedItems.Count - 1
                ' Batch codes are joined whole, each followed by a comma: "B12" and "B15" give
                ' "B12,B15,".
                batchcode = batchcode + lbatch.CheckedItems(i).ToString + ","
            Next i
            Dim dt As New DataTable()
            ' st2015_getstud receives the batch list and returns one student number per row in
            ' column 0.
            Dim cmd As New SqlCommand("st2015_getstud")
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Clear()

            Dim param(0) As SqlParameter
            param(0) = New SqlParameter("@batch", SqlDbType.VarChar, 5000)
            param(0).Direction = ParameterDirection.Input
            param(0).Value = batchcode
            cmd.Parameters.Add(param(0))

            Dim adapter As New SqlDataAdapter(cmd)
            cmd.Connection = openconnection()
            Try
                adapter.Fill(dt)
                CloseConnection(cmd.Connection)
                If dt.Rows.Count > 0 Then
                    ' The PDF always goes to the same name in the temp folder, so each run
                    ' overwrites the last one. If a viewer still holds the file, FileMode.Create
                    ' fails and the Catch below reports it.
                    Dim str As String = System.IO.Path.GetTempPath()
                    str = Replace(str, "file:\", "")
                    Dim fname As String = str + "Strd2015.pdf"
                    ' A4 page with margins in points: 5 left, 5 right, 25 top, 5 bottom. The
                    ' document is not opened here; printdemand opens it when it makes the first
                    ' page.
                    Dim doc1 As New Document(PageSize.A4, 5.0F, 5.0F, 25.0F, 5.0F)
                    Dim pdfwri As Object, fs As FileStream = Nothing
                    Try
                        fs = New FileStream(fname, FileMode.Create, FileAccess.Write)
                        ' The writer must be attached before the document opens, which is why
                        ' opening is left to printdemand.
                        pdfwri = PdfWriter.GetInstance(doc1, fs)
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                        Try
                            doc1.Close()
                        Catch ex1 As Exception
                            MsgBox(ex1.ToString)
                        End Try
                        MsgBox("Error in opening file for writing. Please close pdf file if it is already open.")
                        Exit Sub
                    End Try
                    pagecnt = 0

                    Dim defstudy As String = ""
                    Dim param2(0) As SqlParameter
                    param2(0) = New SqlParameter("@sc", SqlDbType.NVarChar, 20)
                    param2(0).Direction = ParameterDirection.Input
                    ' The default study code is passed to sp_getstudy. Row 0, column 1 of the
                    ' result becomes ccode, which selects the company address and the logo for
                    ' every page in this run.
                    param2(0).Value = DEFAULTRCCODE
                    Dim dtadd1 As New DataTable
                    Dim ccode As String = ""

                    dtadd1 = str15_each.enrcheck("sp_getstudy", param2)
                    If dtadd1.Rows.Count > 0 Then
                        ' A first cell containing "Error" is treated as a failure. The text is
                        ' shown and the whole run stops before any page is made.
                        If InStr(dtadd1.Rows(0)(0).ToString, "Error") > 0 Then
                            MsgBox(dtadd1.Rows(0)(0).ToString)
                            Exit Sub
                        Else
                            defstudy = dtadd1.Rows(0)(0).ToString
                            ccode = dtadd1.Rows(0)(1).ToString
                        End If
                    End If

                    Dim param0(0) As SqlParameter
                    param0(0) = New SqlParameter()
                    param0(0) = New SqlParameter("@ccode", SqlDbType.NVarChar, 20)
                    param0(0).Direction = ParameterDirection.Input
                    param0(0).Value = ccode

                    Dim dtpay As New DataTable()

                    ' Column 1 of the company row is the address printed in each page footer. If
                    ' no row comes back, the footer text is empty.
                    dtpay = str15_each.enrcheck("sp_getcompanyaddress1", param0)
                    Dim company As String = ""
                    Dim address As String = ""
                    If dtpay.Rows.Count > 0 Then
                        company = dtpay.Rows(0)(0).ToString
                        address = dtpay.Rows(0)(1).ToString
                    End If

                    ' Each student number in column 0 gets its own page. printdemand opens the
                    ' document on the first call and starts a new page on later calls.
                    For i As Int16 = 0 To dt.Rows.Count - 1
                        pagecnt = pagecnt + 1
                        printdemand(dt.Rows(i)(0).ToString, doc1, address, pdfwri, ccode)
                    Next
                    Try
                        ' Closing the document flushes the finished pages through the writer. The
                        ' file stream is closed after that, so the viewer receives a complete
                        ' file.
                        doc1.Close()
                    Catch ex As Exception
                    End Try
                    fs.Close()

                    ' Starting a process on the PDF path hands the file to the program registered
                    ' for PDF files.
                    Dim proc As New Diagnostics.Process()
                    proc.StartInfo.FileName = fname
                    proc.StartInfo.CreateNoWindow = True
                    proc.Start()
                Else
                    ' A batch selection that returns no students closes the form.
                    MsgBox("Sorry! No details available.")
                    Me.Close()
                End If
            Catch ex As Exception
            End Try
        ElseIf Trim(teno.Text) <> "" Then
            ' Follows the same steps as the batch path, but for the single trimmed enrolment
            ' number in teno, so pagecnt ends at 1.
            Dim str As String = System.IO.Path.GetTempPath()
            str = Replace(str, "file:\", "")
            Dim fname As String = str + "Strd2015.pdf"
            Dim doc1 As New Document(PageSize.A4, 5.0F, 5.0F, 25.0F, 5.0F)
            Dim pdfwri As Object, fs As FileStream = Nothing
            Try
                fs = New FileStream(fname, FileMode.Create, FileAccess.Write)
                pdfwri = PdfWriter.GetInstance(doc1, fs)
            Catch ex As Exception
                MsgBox(ex.ToString)
                Try
                    doc1.Close()
                Catch ex1 As Exception
                    MsgBox(ex1.ToString)
                End Try
                MsgBox("Error in opening file for writing. Please close pdf file if it is already open.")
                Exit Sub
            End Try
            pagecnt = 0

            Dim defstudy As String = ""
            Dim param2(0) As SqlParameter
            param2(0) = New SqlParameter("@sc", SqlDbType.NVarChar, 20)
            param2(0).Direction = ParameterDirection.Input
            param2(0).Value = DEFAULTRCCODE
            Dim dtadd1 As New DataTable
            Dim ccode As String = ""

            ' Repeats the default-study lookup; an "Error" result here also stops before any page
            ' is made.
            dtadd1 = str15_each.enrcheck("sp_getstudy", param2)
            If dtadd1.Rows.Count > 0 Then
                If InStr(dtadd1.Rows(0)(0).ToString, "Error") > 0 Then
                    MsgBox(dtadd1.Rows(0)(0).ToString)
                    Exit Sub
                Else
                    defstudy = dtadd1.Rows(0)(0).ToString
                    ccode = dtadd1.Rows(0)(1).ToString
                End If
            End If

            Dim company As String = ""
            Dim address As String = ""
            Dim param0(0) As SqlParameter
            param0(0) = New SqlParameter()
            param0(0) = New SqlParameter("@ccode", SqlDbType.NVarChar, 20)
            param0(0).Direction = ParameterDirection.Input
            param0(0).Value = ccode

            Dim dtpay As New DataTable()

            dtpay = str15_each.enrcheck("sp_getcompanyaddress1", param0)
            If dtpay.Rows.Count > 0 Then
                company = dtpay.Rows(0)(0).ToString
                address = dtpay.Rows(0)(1).ToString
            End If
            pagecnt = pagecnt + 1
            printdemand(Trim(teno.Text), doc1, address, pdfwri, ccode)
            Try
                doc1.Close()
            Catch ex As Exception
            End Try
            fs.Close()

            Dim proc As New Diagnostics.Process()
            proc.StartInfo.FileName = fname
            proc.StartInfo.CreateNoWindow = True
            proc.Start()
        End If

    End Sub
    ''' <summary>
    ''' Adds one letter page to doc1 for student regno. cl is the footer text, wri is the writer
    ''' whose direct content takes the footer, and cc is the run's company code that selects the
    ''' logo. It reads the student row, the student's study line, the payee name and the instalment
    ''' rows. It then builds one outer table of nested tables and adds it to the flow, and finally
    ''' draws the footer and places the logo at fixed positions.
    ''' </summary>
    Private Sub printdemand(ByVal regno As String, ByRef doc1 As Object, ByVal cl As String, ByRef wri As Object, ByVal cc As String)
        ' The first call opens the document, which begins page one. Later calls start a fresh
        ' page, so each student starts on a page of their own.
        If doc1.IsOpen = True Then
            doc1.NewPage()
        Else
            doc1.Open()
        End If
        Dim studentname As String = ""
        Dim course As String = ""
        Dim bcode As String = ""
        Dim scode As String = ""
        Dim param0(0) As SqlParameter
        param0(0) = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
        param0(0).Direction = ParameterDirection.Input
        param0(0).Value = regno
        Dim dbmark As New DataTable
        ' From the sp_checkenr9e row, column 0 is read as the name, 5 as the study centre code, 6
        ' as the program code and 7 as the batch code. An empty result leaves these blank and the
        ' page still prints.
        dbmark = str15_each.enrcheck("sp_checkenr9e", param0)
        If dbmark.Rows.Count > 0 Then
            ' A failure text stops only this student's remaining content; the caller moves on to
            ' the next number.
            If InStr(dbmark.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dbmark.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                studentname = dbmark.Rows(0)(0).ToString
                scode = dbmark.Rows(0)(5).ToString
                course = dbmark.Rows(0)(6).ToString
                bcode = dbmark.Rows(0)(7).ToString
            End If
        End If

        Dim studyline As String = ""
        Dim param2(0) As SqlParameter
        param2(0) = New SqlParameter("@sc", SqlDbType.NVarChar, 20)
        param2(0).Direction = ParameterDirection.Input
        param2(0).Value = scode
        Dim dtadd1 As New DataTable
        Dim ccode As String = ""
        ' The student's study centre code yields a second company code in the local ccode. That
        ' code goes to the footer and is separate from cc, which chooses the logo.
        dtadd1 = str15_each.enrcheck("sp_getstudy", param2)
        If dtadd1.Rows.Count > 0 Then
            If InStr(dtadd1.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox(dtadd1.Rows(0)(0).ToString)
                Exit Sub
            Else
                studyline = dtadd1.Rows(0)(0).ToString
                ccode = dtadd1.Rows(0)(1).ToString
            End If
        End If


        Dim doc As New Document
        ' The outer single-column table spans 90 percent of the text width. Each section below is
        ' a nested table added as one of its rows, in page order.
        Dim pdft As New PdfPTable(1)
        pdft.WidthPercentage = 90
        pdft.DefaultCell.BorderWidth = 0

        Dim buf As New Phrase
        Dim p As New Phrase
        Dim pc As New PdfPCell(p)
        Dim cell As New PdfPCell(buf)

        Dim tb As New PdfPTable(1)
        ' With a single column, the width array only sets a ratio, so the table fills its cell in
        ' the outer table.
        tb.SetTotalWidth(New Single() {100})
        tb.DefaultCell.BorderWidth = 0
        tb.DefaultCell.BorderWidthLeft = 0
        tb.DefaultCell.BorderWidthRight = 0
        tb.DefaultCell.BorderWidthBottom = 0
        tb.DefaultCell.BorderWidthTop = 0

        ' Every text block below follows the same pattern: build a phrase, wrap it in a new
        ' borderless cell, and add that cell to the current nested table. Phrases holding a single
        ' space serve as blank spacer rows.
        buf = New Phrase("Dear Parent,", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Border = 0
        tb.AddCell(cell)

        ' catfont is regular and catfont8 is bold, both 8 point here. Both are reassigned to 10
        ' point further down for the tax paragraph.
        Dim catfont As Object = FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)
        Dim catfont8 As Object = FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK)

        buf = New Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        buf.Add(New Chunk("     Subject :- ", catfont8))
        buf.Add(New Chunk("Service Tax Revision 2015 - Your ward studying with us - reg.", catfont))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Border = 0
        tb.AddCell(cell)


        ' The name and enrolment line uses bold labels and regular values. Leading spaces in each
        ' label keep the pairs apart on one line.
        buf = New Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        buf.Add(New Chunk("     Student's Name - ", catfont8))
        buf.Add(New Chunk(studentname.ToString, catfont))
        buf.Add(New Chunk("     Enr. No. - ", catfont8))
        buf.Add(New Chunk(regno.ToString, catfont))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Border = 0
        tb.AddCell(cell)

        buf = New Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        buf.Add(New Chunk("     Study Centre Code - ", catfont8))
        buf.Add(New Chunk(scode.ToString, catfont))
        buf.Add(New Chunk("     Program Code - ", catfont8))
        buf.Add(New Chunk(course.ToString, catfont))
        buf.Add(New Chunk("     Batch Code - ", catfont8))
        buf.Add(New Chunk(bcode.ToString, catfont))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Border = 0
        tb.AddCell(cell)


        buf = New Phrase(" ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb.AddCell(cell)

        buf = New Phrase(" We hope this letter finds you & your family in good health & spirits.", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Border = 0
        tb.AddCell(cell)

        buf = New Phrase(" ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb.AddCell(cell)


        ' From here the tax paragraph uses 10 point type, bold for its first sentence.
        catfont = FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)
        catfont8 = FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK)

        buf = New Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        buf.Add(New Chunk("You must be aware of the fact that with effect from 1st June 2015, Government of India has announced an increase in the rate of Service Tax from 12.36 % to 14%. ", catfont8))
        buf.Add(New Chunk("As a result, there will be minor changes towards the Service Tax on the existing Fee Plan in the enrolled program of your ward, in the forthcoming instalments of course fee post 31st May, 2015.", catfont))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb.AddCell(cell)

        buf = New Phrase("To ensure the compliance, the necessary amendments are expected in the course fee to ensure the payment of increased Service Tax in given time frame.For your convenience we have designed three options to pay the increased Service Tax on outstanding course fee payable on and after 1st June 2015.", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb.AddCell(cell)


        buf = New Phrase(" ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb.AddCell(cell)

        ' The Option 1 text asks for one cheque per instalment, matching the table that follows.
        buf = New Phrase("Option 1", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb.AddCell(cell)

        buf = New Phrase("You can submit the post dated Cheque/Cheques against the increased amount of Service Tax (only for the difference of new applicable Service Tax i.e. 1.64%) for the rest of all outstanding instalments of Course Fee & deposit at the Study Centre of your ward & get an acknowledgement. Here are the details of instruments required if you prefer to choose this option. Kindly deposit these instruments to your SOLRENOR Study center on or before 10th June 2015.", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb.AddCell(cell)

        pdft.AddCell(tb)
        ' Six-column instalment table. The width array sets the column ratio to 10:15:15:15:15:30
        ' out of 100, which gives the last column, the payee, the most room.
        Dim t As New PdfPTable(6)
        t.SetTotalWidth(New Single() {10, 15, 15, 15, 15, 30})
        t.HorizontalAlignment = 1
        Dim hdr() As String = {"Slno", "Your Fee Installment Due Date", "Fee Component in this installment", "Service Tax Already collected in this instrument (12.36 % of the fee amount)", "Additional Service Tax Payable now (1.64 % of the fee amount)", "Cheque to be issued in favor of (Cheque should be dated same as your fee instrument (Column 2 of this table)"}
        ' Builds one header cell per column, each with a quarter-point border on every side so
        ' grid lines show.
        For i As Int16 = 0 To 5
            buf = New Phrase(hdr(i), FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell = New PdfPCell(buf)
            cell.Border = 0
            cell.BorderWidthLeft = 0.25
            cell.BorderWidthRight = 0.25
            cell.BorderWidthTop = 0.25
            cell.BorderWidthBottom = 0.25
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            t.AddCell(cell)

        Next

        Dim teamname As String = ""
        Dim param1(0) As SqlParameter
        param1(0) = New SqlParameter("@eno", SqlDbType.NVarChar, 20)
        param1(0).Direction = ParameterDirection.Input
        param1(0).Value = regno
        Dim dtinstal As New DataTable
        ' st2015_getoldpay4 supplies the payee name in row 0, column 0. It fills the last column
        ' of every instalment row and the cheque and beneficiary lines below.
        dtinstal = str15_each.enrcheck("st2015_getoldpay4", param1)
        If dtinstal.Rows.Count > 0 Then
            If InStr(dtinstal.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dtinstal.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                teamname = dtinstal.Rows(0).Item(0).ToString
            End If
        End If

        Dim last As String = ""
        Dim lastsum As Object = 0
        param1(0) = New SqlParameter()
        param1(0) = New SqlParameter("@eno", SqlDbType.NVarChar, 20)
        param1(0).Direction = ParameterDirection.Input
        param1(0).Value = regno
        Dim dtinstal2 As New DataTable
        ' st2015_getoldpay3 returns one row per outstanding instalment. Row 0, column 1 is kept as
        ' the date offered for the single cheque in option 2, and column 4 of every row is added
        ' into lastsum.
        dtinstal2 = str15_each.enrcheck("st2015_getoldpay3", param1)
        If dtinstal2.Rows.Count > 0 Then
            If InStr(dtinstal2.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dtinstal2.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                last = dtinstal2.Rows(0).Item(1).ToString
                For d As Int16 = 0 To dtinstal2.Rows.Count - 1
                    ' Val reads the leading number in the text and gives 0 if there is none. Rows
                    ' holding "120.50" and "80" add up to 200.5, while "1,200" counts as 1 because
                    ' Val stops at the comma.
                    lastsum = lastsum + Val(dtinstal2.Rows(d).Item(4).ToString)
                    For j As Int16 = 0 To 5
                        ' Columns 0 to 4 come straight from the instalment row. Column 5 always
                        ' shows the payee name rather than any value in the row.
                        If j = 5 Then
                            buf = New Phrase(teamname.ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
                        Else
                            buf = New Phrase(dtinstal2.Rows(d).Item(j).ToString, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
                        End If

                        cell = New PdfPCell(buf)
                        cell.Border = 0
                        cell.BorderWidthLeft = 0.25
                        cell.BorderWidthRight = 0.25
                        cell.BorderWidthTop = 0.25
                        cell.BorderWidthBottom = 0.25
                        cell.HorizontalAlignment = Element.ALIGN_CENTER
                        t.AddCell(cell)
                    Next
                Next

            End If
        End If

        ' The instalment table becomes the next row of the outer table, after the opening text.
        pdft.AddCell(t)
        Dim tb6 As New PdfPTable(1)

        tb6.SetTotalWidth(New Single() {100})
        tb6.DefaultCell.BorderWidth = 0
        tb6.DefaultCell.BorderWidthLeft = 0
        tb6.DefaultCell.BorderWidthRight = 0
        tb6.DefaultCell.BorderWidthBottom = 0
        tb6.DefaultCell.BorderWidthTop = 0


        buf = New Phrase("Note: Please do write Student’s Name and Enrolment No. on the backside of cheque(s).", FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb6.AddCell(cell)

        buf = New Phrase(" ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb6.AddCell(cell)

        buf = New Phrase("Option 2", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb6.AddCell(cell)

        ' last is the first instalment row's column 1 text, inserted as it is. With no instalment
        ' rows it is empty, and the sentence reads "dated  or".
        buf = New Phrase("You can submit a single cheque dated " & last & " or an immediate date against the increased amount of Service Tax (only for the difference of new applicable Service Tax i.e. 1.64%) for the rest of all outstanding instalments of Course Fee & deposit at the Study Centre of your ward & get an acknowledgement. Here is the details of instrument required if you prefer to choose this option. ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb6.AddCell(cell)

        pdft.AddCell(tb6)

        ' Two-column summary table split 65:35, with labels on the left and bold values on the
        ' right.
        Dim tb7 As New PdfPTable(2)
        tb7.SetTotalWidth(New Single() {65, 35})
        tb7.DefaultCell.BorderWidth = 0
        tb7.DefaultCell.BorderWidthLeft = 0
        tb7.DefaultCell.BorderWidthRight = 0
        tb7.DefaultCell.BorderWidthBottom = 0
        tb7.DefaultCell.BorderWidthTop = 0

        buf = New Phrase("Total Revised Service Tax payable (To be paid as a single Cheque Now)", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb7.AddCell(cell)

        ' The same lastsum total is shown here for option 2 and below for option 3. It prints with
        ' default formatting, so 200.5 appears as "– INR 200.5/-".
        buf = New Phrase("– INR " + lastsum.ToString + "/-", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb7.AddCell(cell)

        buf = New Phrase("Cheque to be issued in favor of ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb7.AddCell(cell)

        buf = New Phrase("- " + teamname.ToString, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb7.AddCell(cell)

        buf = New Phrase("Cheque to be issued dated ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb7.AddCell(cell)

        buf = New Phrase("- " + last.ToString + " or date of writing the cheque", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb7.AddCell(cell)


        buf = New Phrase("Kindly deposit this instruments to your SOLRENOR Study center on or before 10th June 2015. ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        ' Colspan 2 lets this sentence fill a whole row across both columns.
        cell.Colspan = 2
        tb7.AddCell(cell)

        buf = New Phrase("Note: Please do write Student’s Name and Enrolment No. on the backside of cheque(s).", FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        ' This note has no colspan, so it sits in the left cell and the row's right cell stays
        ' empty.
        tb7.AddCell(cell)

        pdft.AddCell(tb7)

        ' The Option 3 section holds a note row, a spacer, the heading and the text, followed by
        ' the transfer details table.
        Dim tb3 As New PdfPTable(1)
        tb3.SetTotalWidth(New Single() {100})
        tb3.DefaultCell.BorderWidth = 0
        tb3.DefaultCell.BorderWidthLeft = 0
        tb3.DefaultCell.BorderWidthRight = 0
        tb3.DefaultCell.BorderWidthBottom = 0
        tb3.DefaultCell.BorderWidthTop = 0

        buf = New Phrase("Note: Please do write Student’s Name and Enrolment No. on the backside of cheque(s).", FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb3.AddCell(cell)

        buf = New Phrase(" ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb3.AddCell(cell)

        buf = New Phrase("Option 3", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb3.AddCell(cell)

        buf = New Phrase("You can transfer the Entire differential service tax as a Single NEFT to SOLRENOR’s A/c. Here are the details if you prefer to choose this option. ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb3.AddCell(cell)

        pdft.AddCell(tb3)

        ' The transfer details use the same 65:35 split as option 2, with the label on the left
        ' and the bold value on the right.
        Dim tb4 As New PdfPTable(2)
        tb4.SetTotalWidth(New Single() {65, 35})
        tb4.DefaultCell.BorderWidth = 0
        tb4.DefaultCell.BorderWidthLeft = 0
        tb4.DefaultCell.BorderWidthRight = 0
        tb4.DefaultCell.BorderWidthBottom = 0
        tb4.DefaultCell.BorderWidthTop = 0

        buf = New Phrase("Total Revised Service Tax payable (To be paid as NEFT Now)", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        buf = New Phrase("– INR " + lastsum.ToString + "/-", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        buf = New Phrase("Name of the Beneficiary ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        ' Brackets, hyphens and slashes are removed from the payee name for the beneficiary line:
        ' "ABC (North)-A/c" becomes "ABC NorthAc".
        buf = New Phrase("- " + Replace(Replace(Replace(Replace(teamname.ToString, "(", ""), ")", ""), "-", ""), "/", ""), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        buf = New Phrase("A/c No" + vbTab, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        ' The account number shown is the fixed prefix followed by the trimmed enrolment number,
        ' so "E123 " gives "- 100115E123".
        buf = New Phrase("- 100115" + Trim(regno.ToString), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        buf = New Phrase("IFSC Code", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        buf = New Phrase("- UTIB0CCH274", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        buf = New Phrase("Bank and Branch Name ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        buf = New Phrase("- Axis Bank Mumbai Branch", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        tb4.AddCell(cell)

        buf = New Phrase("Please use only NEFT as a transfer mode even if you are transferring this money from an Axis Bank A/c. Never Use IMPS / Cash Deposit / Within Bank Transfer. Kindly Execute this NEFT on or before 10th June 2015. Your acknowledgement will be sent to your registered mail ID / Mobile No. ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        cell.Colspan = 2
        tb4.AddCell(cell)

        buf = New Phrase("For any further clarifications, you can contact to your SOLRENOR Study Centre. ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        cell.Colspan = 2
        tb4.AddCell(cell)

        buf = New Phrase("We anticipate your cooperation in complying the same on or before 10th June 2015 positively. ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        cell.Colspan = 2
        tb4.AddCell(cell)


        buf = New Phrase(" ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        cell.Colspan = 2
        tb4.AddCell(cell)

        ' The closing lines span both columns.
        buf = New Phrase("Warm Regards, ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        cell.Colspan = 2
        tb4.AddCell(cell)

        buf = New Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        cell.Colspan = 2
        tb4.AddCell(cell)

        buf = New Phrase("SOLRENOR Team ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        cell.FixedHeight = 150
        cell = New PdfPCell(buf)
        cell.VerticalAlignment = Element.ALIGN_CENTER
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Border = 0
        cell.Colspan = 2
        tb4.AddCell(cell)

        pdft.AddCell(tb4)
        ' The whole letter enters the page flow in one Add. If it is taller than the page, iText
        ' carries it onto a further page, and the footer and logo below go to whichever page is
        ' current after that.
        doc1.Add(pdft)
        ' The footer is drawn at absolute coordinates on the writer's direct content, outside the
        ' normal page flow.
        addfooter(wri, cl, ccode)

        ' The temp folder also serves as a cache for company logo images.
        Dim str As String = System.IO.Path.GetTempPath()
        str = Replace(str, "file:\", "")

        ' cc selects one of five company codes. Any other value leaves the page without a logo.
        If cc = "FL" Then
            Dim flt As New PdfPTable(1)
            Dim ch As String = str & "FL.png"
            ' The logo is read from the companies table only when its PNG is not yet in the temp
            ' folder, so later pages and later runs reuse the saved file. Fill opens and closes
            ' the connection by itself.
            If Not File.Exists(ch) Then
                Dim conn As New SqlConnection
                conn.ConnectionString = CN3
                Dim cmd As New SqlCommand("select logo from companies where companycode='FL'")
                cmd.Connection = conn
                cmd.CommandType = CommandType.Text
                Dim adapter As New SqlDataAdapter(cmd)
                Dim dt As New DataTable
                adapter.Fill(dt)
                Dim pic4 As New PictureBox
                ' The logo column is read as a byte array, decoded into an image through a
                ' PictureBox, and saved to the cache path.
                Dim ms As New MemoryStream(CType(dt.Rows(0).Item(0), Byte()))
                pic4.Image = System.Drawing.Image.FromStream(ms)
                Dim img As Object = pic4.Image
                img.Save(ch)
            End If

            ' The logo is scaled to 30 percent and placed with its lower-left corner 490 points
            ' from the left and 805 from the bottom. That is near the top right of an A4 page,
            ' which measures 595 by 842 points.
            Dim jpg3 As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(ch)
            jpg3.ScalePercent(30)
            jpg3.SetAbsolutePosition(490, 805)
            doc1.Add(jpg3)
        ElseIf cc = "HC" Then
            ' Same caching and placement as the branch above, using the HC file name and query.
            Dim flt As New PdfPTable(1)
            Dim ch1 As String = str & "HC.png"
            If Not File.Exists(ch1) Then
                Dim conn As New SqlConnection
                conn.ConnectionString = CN3
                Dim cmd As New SqlCommand("select logo from companies where companycode='HC'")
                cmd.Connection = conn
                cmd.CommandType = CommandType.Text
                Dim adapter As New SqlDataAdapter(cmd)
                Dim dt As New DataTable
                adapter.Fill(dt)
                Dim pic4 As New PictureBox
                Dim ms As New MemoryStream(CType(dt.Rows(0).Item(0), Byte()))
                pic4.Image = System.Drawing.Image.FromStream(ms)
                Dim img As Object = pic4.Image
                img.Save(ch1)
            End If

            Dim jpg3 As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(ch1)
            jpg3.ScalePercent(30)
            jpg3.SetAbsolutePosition(490, 805)
            doc1.Add(jpg3)
        ElseIf cc = "RC" Then
            ' Same caching and placement as the branches above, using the RC file name and query.
            Dim flt As New PdfPTable(1)
            Dim ch2 As String = str & "RC.png"
            If Not File.Exists(ch2) Then
                Dim conn As New SqlConnection
                conn.ConnectionString = CN3
                Dim cmd As New SqlCommand("select logo from companies where companycode='RC'")
                cmd.Connection = conn
                cmd.CommandType = CommandType.Text
                Dim adapter As New SqlDataAdapter(cmd)
                Dim dt As New DataTable
                adapter.Fill(dt)
                Dim pic4 As New PictureBox
                Dim ms As New MemoryStream(CType(dt.Rows(0).Item(0), Byte()))
                pic4.Image = System.Drawing.Image.FromStream(ms)
                Dim img As Object = pic4.Image
                img.Save(ch2)
            End If

            Dim jpg3 As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(ch2)
            jpg3.ScalePercent(30)
            jpg3.SetAbsolutePosition(490, 805)
            doc1.Add(jpg3)
        ElseIf cc = "UQ" Then
            ' Same caching and placement as the branches above, using the UQ file name and query.
            Dim flt As New PdfPTable(1)
            Dim ch3 As String = str & "UQ.png"
            If Not File.Exists(ch3) Then
                Dim conn As New SqlConnection
                conn.ConnectionString = CN3
                Dim cmd As New SqlCommand("select logo from companies where companycode='UQ'")
                cmd.Connection = conn
                cmd.CommandType = CommandType.Text
                Dim adapter As New SqlDataAdapter(cmd)
                Dim dt As New DataTable
                adapter.Fill(dt)
                Dim pic4 As New PictureBox
                Dim ms As New MemoryStream(CType(dt.Rows(0).Item(0), Byte()))
                pic4.Image = System.Drawing.Image.FromStream(ms)
                Dim img As Object = pic4.Image
                img.Save(ch3)
            End If

            Dim jpg3 As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(ch3)
            jpg3.ScalePercent(30)
            jpg3.SetAbsolutePosition(490, 805)
            doc1.Add(jpg3)
        ElseIf cc = "FF" Then
            ' Same caching and placement as the branches above, using the FF file name and query.
            Dim flt As New PdfPTable(1)
            Dim ch4 As String = str & "FF.png"
            If Not File.Exists(ch4) Then
                Dim conn As New SqlConnection
                conn.ConnectionString = CN3
                Dim cmd As New SqlCommand("select logo from companies where companycode='FF'")
                cmd.Connection = conn
                cmd.CommandType = CommandType.Text
                Dim adapter As New SqlDataAdapter(cmd)
                Dim dt As New DataTable
                adapter.Fill(dt)
                Dim pic4 As New PictureBox
                Dim ms As New MemoryStream(CType(dt.Rows(0).Item(0), Byte()))
                pic4.Image = System.Drawing.Image.FromStream(ms)
                Dim img As Object = pic4.Image
                img.Save(ch4)
            End If

            Dim jpg3 As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(ch4)
            jpg3.ScalePercent(30)
            jpg3.SetAbsolutePosition(490, 805)
            doc1.Add(jpg3)
        End If
    End Sub
    ''' <summary>
    ''' Draws a footer strip showing ca in 5 point type. The two-column table is locked to 500 and
    ''' 40 points wide, and each cell shows only a thin line along its top edge.
    ''' </summary>
    Private Sub addfooter(ByRef writer As Object, ByVal ca As Object, ByVal CN As Object)
        Dim cell As PdfPCell
        Dim itext2 As New PdfPTable(2)


        itext2.SetTotalWidth(New Single() {500.0F, 40})
        itext2.LockedWidth = True
        itext2.DefaultCell.Border = 0
        itext2.DefaultCell.BorderWidth = 0

        cell = New PdfPCell(New Phrase(ca, FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))
        cell.HorizontalAlignment = 5
        ' In iText's rectangle flags, border value 1 is the top edge, so only a line above the
        ' text is drawn.
        cell.Border = 1
        cell.BorderWidthTop = 0.05
        cell.VerticalAlignment = Element.ALIGN_CENTER
        itext2.AddCell(cell)
        cell = New PdfPCell(New Phrase(" ", FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))
        cell.HorizontalAlignment = 5
        cell.Border = 1
        cell.BorderWidthTop = 0.05
        cell.VerticalAlignment = Element.ALIGN_CENTER
        itext2.AddCell(cell)



        Try
            ' Rows 0 to -1 means every row is written. The table's top-left corner is placed at x
            ' 20, y 20 points from the page's lower-left corner, so the strip sits in the bottom
            ' margin. Errors while drawing are swallowed.
            itext2.WriteSelectedRows(0, -1, 20, 20, writer.DirectContent)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Closes the form without printing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
