' Builds a PDF hall ticket for one registration and opens it. printhall looks the registration up
' through the f_hallticket function and builds every section from the first row returned. From top
' to bottom the sections are a two-copy invoice strip, the formatted registration number, a
' label/value block of candidate and test details with login fields from a second stored-procedure
' query, fee-payment account details, lettered instructions and a declaration. Each section is a
' nested iTextSharp table added as one cell of a single-column outer table. The result is written
' to the temp folder, a photograph box is drawn over it with direct content, and the file is
' launched. A file-open failure, an empty lookup or missing login details sets msg and jumps to
' label 101 at the end, so no document is opened or shown.
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Partial Public Class hallclass

    Public Sub printhall(ByVal regno As String)
        Dim da As SqlDataAdapter
        Dim document As Document
        Dim ds As DataSet
        Dim dt As DataTable
        Dim tempPath, FILE_NAME, sql As String
        Dim msg As String = ""
        ' GetTempPath returns the folder with a trailing separator, so the registration number and
        ' ".pdf" can be appended directly. The Replace strips a leading "file:\" if one is
        ' present.
        tempPath = Path.GetTempPath
        tempPath = Replace(tempPath, "file:\", "")
        ' The file name depends only on regno, so printing the same registration again reuses and
        ' overwrites the same file.
        FILE_NAME = tempPath & regno & ".pdf"
        Dim writer As Object
        Dim f2 As FileStream
        Dim bf As BaseFont
        Dim cb As Object

        ' Removes any earlier copy before the FileStream below creates the file again.
        If My.Computer.FileSystem.FileExists(FILE_NAME) Then
            My.Computer.FileSystem.DeleteFile(FILE_NAME)
        End If

        'Create pdf writer
        document = New Document(PageSize.A4, 5, 5, 5, 5)
        ' The stream and the writer are created before any query runs, so a file that cannot be
        ' opened (for example, one held open by a viewer) ends the method before any database
        ' work. The writer must be bound to the document before document.Open is called further
        ' down.
        Try
            f2 = New FileStream(FILE_NAME, FileMode.Create, FileAccess.Write)
            writer = PdfWriter.GetInstance(document, f2)
        Catch ex As Exception
            msg = "Error in opening file for writing. Please close pdf file if it is already open."
            ' Jumps to label 101 just before End Sub. Nothing after this point runs and the
            ' document is never opened.
            GoTo 101
        End Try

        'Start page layout design
        dt = New DataTable
        ds = New DataSet

        ' f_hallticket is queried as a table-valued function. The registration number is passed as
        ' a parameter rather than joined into the SQL text.
        sql = "select * from f_hallticket (@regno)"
        da = New SqlDataAdapter(sql, CNS)
        da.SelectCommand.CommandType = CommandType.Text
        ' CommandTimeout is in seconds, so the query is allowed up to 500 seconds.
        da.SelectCommand.CommandTimeout = 500
        ' If(regno, "") sends an empty string when regno is Nothing, so the parameter never
        ' carries a null object as its value.
        da.SelectCommand.Parameters.AddWithValue("@regno", If(regno, ""))
        ' Fill opens and closes the connection itself when it is not already open. Only row 0 of
        ' the result is read anywhere below; any further rows are ignored.
        da.Fill(dt)
        ' When no row comes back, only msg is set. No layout is built, the document is not opened
        ' and no viewer is started.
        If dt.Rows.Count = 0 Then
            msg = "Details not available."
        Else
            Dim document2 As Document
            document2 = New Document(PageSize.A4, 10, 10, 5, 5)

            Dim maintable As PdfPTable
            ' The outer single-column table holds every section in the order they are added. That
            ' order is the top-to-bottom order on the page. WidthPercentage 100 spreads it across
            ' the space between the 5 pt page margins.
            maintable = New PdfPTable(1)
            maintable.WidthPercentage = 100
            ' Cells made by AddCell(PdfPTable) take their style from DefaultCell, so the zero
            ' borders here keep each nested section unboxed.
            maintable.DefaultCell.BorderWidth = 0
            maintable.DefaultCell.Border = 0

            Dim mcellh As PdfPCell
            mcellh = New PdfPCell()

            Dim mtable As PdfPTable
            ' Three columns with relative widths 48, 4 and 48 give two equal halves and a narrow
            ' gap. This is how the strip shows the same invoice twice, left and right. The mtable
            ' cells below come in threes (left, blank spacer, right), nine in all, so they fill
            ' exactly three rows.
            mtable = New PdfPTable(3)
            mtable.SetTotalWidth(New Single() {48, 4, 48})
            mtable.DefaultCell.BorderWidth = 0
            mtable.DefaultCell.Border = 0

            Dim sen As String = ""
            Dim sef As String = ""
            ' The company code in the row picks the heading text. "FL" also picks a font name.
            ' "UQ" sets the text but leaves the font name empty. Any other code leaves both empty,
            ' so the heading cells print blank.
            If dt.Rows(0)("company").ToString = "FL" Then
                sen = "SOLRENOR LTD"
                sef = "bauhas-heavy-bold"
            ElseIf dt.Rows(0)("company").ToString = "UQ" Then
                sen = "USA PELVOZA PVT LTD"
            End If

            Dim mcell3 As PdfPCell
            Dim mphrase3 As Phrase

            mphrase3 = New Phrase(sen, FontFactory.GetFont(sef, 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_CENTER
            ' SetLeading(5, 0) fixes the line spacing at 5 pt with no font-relative part. This
            ' keeps the heading lines tight.
            mcell3.SetLeading(5, 0)
            mtable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            mtable.AddCell(mcell3)

            mphrase3 = New Phrase(sen, FontFactory.GetFont(sef, 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_CENTER
            mcell3.SetLeading(5, 0)
            mtable.AddCell(mcell3)

            ' SetLeading(0, 1.1) makes the leading relative instead. For this 7 pt font the
            ' spacing is 7 × 1.1 = 7.7 pt, so a long rcname that wraps stays readable.
            mphrase3 = New Phrase(dt.Rows(0)("rcname").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_CENTER
            mcell3.SetLeading(0, 1.1)
            mtable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(0, 1.1)
            mtable.AddCell(mcell3)

            mphrase3 = New Phrase(dt.Rows(0)("rcname").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_CENTER
            mcell3.SetLeading(0, 1.1)
            mtable.AddCell(mcell3)

            ' The left copy is labelled Duplicate and the right copy Original. Both halves
            ' otherwise carry identical values.
            mphrase3 = New Phrase("Tax Invoice (Duplicate)", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_CENTER
            mcell3.SetLeading(5, 0)
            mtable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            mtable.AddCell(mcell3)

            mphrase3 = New Phrase("Tax Invoice (Original)", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_CENTER
            mcell3.SetLeading(5, 0)
            mtable.AddCell(mcell3)
            mtable.SpacingAfter = 0
            ' SpacingAfter 0 and the SpacingBefore 0 set on the following tables keep the stacked
            ' sections flush, with no gaps between them.
            maintable.AddCell(mtable)

            Dim infotable As PdfPTable
            ' Five columns (24, 24, 4, 24, 24) split each half into two fields around a narrow
            ' spacer. The ten cells added below make two full rows: tax id and date on the first
            ' row, name and invoice number on the second, each repeated for both copies.
            infotable = New PdfPTable(5)
            infotable.SetTotalWidth(New Single() {24, 24, 4, 24, 24})
            infotable.DefaultCell.BorderWidth = 0
            infotable.DefaultCell.Border = 0
            infotable.SpacingBefore = 0

            ' strno is printed under the "GSTIN : " label, and dateregd is printed as text in
            ' whatever format ToString gives the column value.
            mphrase3 = New Phrase("GSTIN : " & dt.Rows(0)("strno").ToString, FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase("Invoice Date : " & dt.Rows(0)("dateregd").ToString, FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase("GSTIN : " & dt.Rows(0)("strno").ToString, FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase("Invoice Date : " & dt.Rows(0)("dateregd").ToString, FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase(dt.Rows(0)("cname").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase("Invoice No. : " & dt.Rows(0)("ackno").ToString, FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase(dt.Rows(0)("cname").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            mphrase3 = New Phrase("Invoice No. : " & dt.Rows(0)("ackno").ToString, FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            infotable.AddCell(mcell3)

            infotable.SpacingAfter = 0
            maintable.AddCell(infotable)

            Dim addrtable As PdfPTable
            ' Three columns, 48/4/48, as in the heading strip. The three cells fill one row with
            ' the address on both sides.
            addrtable = New PdfPTable(3)
            addrtable.SetTotalWidth(New Single() {48, 4, 48})
            addrtable.DefaultCell.BorderWidth = 0
            addrtable.DefaultCell.Border = 0
            addrtable.SpacingBefore = 0

            mphrase3 = New Phrase(dt.Rows(0)("taddress").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(0, 1.1)
            addrtable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(0, 1.1)
            addrtable.AddCell(mcell3)

            mphrase3 = New Phrase(dt.Rows(0)("taddress").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(0, 1.1)
            addrtable.AddCell(mcell3)
            addrtable.SpacingAfter = 0
            maintable.AddCell(addrtable)

            ''AMOUNT TABLE STARTS HERE
            Dim amounttable As PdfPTable
            amounttable = New PdfPTable(5)
            ' Relative widths 35, 13, 4, 35, 13 give each copy a wide description column and a
            ' narrow amount column. Every row below adds exactly five cells (left pair, spacer,
            ' right pair), so a row is never left half-filled.
            amounttable.SetTotalWidth(New Single() {35, 13, 4, 35, 13})
            amounttable.DefaultCell.BorderWidth = 0
            amounttable.DefaultCell.Border = 0
            amounttable.SpacingBefore = 0

            mphrase3 = New Phrase("Description", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(2, 0)
            amounttable.AddCell(mcell3)

            ' The trailing spaces in "Amount      " move the right-aligned header text left of the
            ' cell edge.
            mphrase3 = New Phrase("Amount      ", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
            mcell3.SetLeading(2, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(2, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("Description", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(2, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("Amount      ", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
            mcell3.SetLeading(2, 0)
            amounttable.AddCell(mcell3)

            ' The fee-description row leaves both amount cells empty. The amount itself appears on
            ' the "Place of supply" row below, taken from feepart.
            mphrase3 = New Phrase("Registration Fee - HSN 9992", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("Registration Fee - HSN 9992", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            ' tcsname is appended directly after the hyphen with no space in between.
            mphrase3 = New Phrase("Place of supply -" & dt.Rows(0)("tcsname").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase(dt.Rows(0)("feepart").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("Place of supply -" & dt.Rows(0)("tcsname").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase(dt.Rows(0)("feepart").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            ' InStr returns the 1-based position of the text, or 0 when it is absent, so "> 0"
            ' means taxstatus contains "CGST" anywhere. The four tax checks are independent. A
            ' status containing both "CGST" and "SGST" gets both rows, and one containing none
            ' gets no tax row.
            If InStr(dt.Rows(0)("taxstatus").ToString, "CGST") > 0 Then

                mphrase3 = New Phrase("CGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                ' The CGST, SGST and UGST rows each show half of taxpart, rounded to two places.
                ' Math.Round rounds a midpoint to even, so a taxpart of 90.25 halves to 45.125 and
                ' prints as 45.12. The value is divided through late binding on the column object,
                ' so a non-numeric taxpart raises an exception here.
                mphrase3 = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase("CGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

            End If

            ' The SGST row uses the same half of taxpart as CGST, so the two halves together add
            ' up to taxpart.
            If InStr(dt.Rows(0)("taxstatus").ToString, "SGST") > 0 Then

                mphrase3 = New Phrase("SGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase("SGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

            End If

            ' The UGST row is also half of taxpart, with a rate label of 9%.
            If InStr(dt.Rows(0)("taxstatus").ToString, "UGST") > 0 Then

                mphrase3 = New Phrase("UGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase("UGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

            End If

            ' IGST prints the whole taxpart rather than a half, with a rate label of 18%.
            If InStr(dt.Rows(0)("taxstatus").ToString, "IGST") > 0 Then

                mphrase3 = New Phrase("IGST @ 18%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                ' Rounded to two places, as in the split rows, but not divided.
                mphrase3 = New Phrase(Math.Round(dt.Rows(0)("taxpart"), 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase("IGST @ 18%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_LEFT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

                mphrase3 = New Phrase(Math.Round(dt.Rows(0)("taxpart"), 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
                mcell3 = New PdfPCell(mphrase3)
                mcell3.Border = 0
                mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
                mcell3.SetLeading(5, 0)
                amounttable.AddCell(mcell3)

            End If

            mphrase3 = New Phrase("Total", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            ' The Total row shows testfee rounded to two places. It is read from its own column
            ' and is not summed from feepart and taxpart here.
            mphrase3 = New Phrase(Math.Round(dt.Rows(0)("testfee"), 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("Total", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase(Math.Round(dt.Rows(0)("testfee"), 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_RIGHT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            ' The payment mode row fills each copy's amount cell with an empty phrase, which keeps
            ' the five-cell row pattern intact.
            mphrase3 = New Phrase("Payment Mode : " & dt.Rows(0)("mode").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_CENTER
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            mphrase3 = New Phrase("Payment Mode : " & dt.Rows(0)("mode").ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(5, 0)
            amounttable.AddCell(mcell3)

            ' Last of the five cells of the payment row. This completes the table before it is
            ' added to the outer table.
            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_CENTER
            amounttable.AddCell(mcell3)

            amounttable.SpacingAfter = 0
            mcell3.SetLeading(5, 0)

            maintable.AddCell(amounttable)

            mcellh = New PdfPCell()
            Dim signtable As PdfPTable
            ' Same 48/4/48 split. One row repeats the reverse-charge statement and the signature
            ' caption on both copies. Runs of spaces inside the string push "Signature" to the
            ' right within the cell.
            signtable = New PdfPTable(3)
            signtable.SetTotalWidth(New Single() {48, 4, 48})
            signtable.DefaultCell.BorderWidth = 0
            signtable.DefaultCell.Border = 0
            signtable.SpacingBefore = 0

            mphrase3 = New Phrase("Whether Tax is payable under reverse charge : No                            Signature", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(0, 0)
            signtable.AddCell(mcell3)

            mphrase3 = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(0, 0)
            signtable.AddCell(mcell3)

            mphrase3 = New Phrase("Whether Tax is payable under reverse charge : No                            Signature", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            mcell3 = New PdfPCell(mphrase3)
            mcell3.Border = 0
            mcell3.HorizontalAlignment = Element.ALIGN_LEFT
            mcell3.SetLeading(0, 0)
            signtable.AddCell(mcell3)
            signtable.SpacingAfter = 0
            maintable.AddCell(signtable)

            Dim table1 As PdfPTable
            Dim aString1, aString As String()
            ' A one-column table of eleven empty cells. Added below the invoice strip, these rows
            ' serve as vertical space before the registration details.
            table1 = New PdfPTable(1)
            table1.SetTotalWidth(New Single() {100})
            aString1 = {"", "", "", "", "", "", "", "", "", "", ""}
            aString = {"", "", "", "", "", "", "", "", "", "", ""}
            For i As Integer = 0 To aString1.Length - 1
                Dim mcell6 As PdfPCell
                Dim mphrase6 As Phrase

                mphrase6 = New Phrase(aString1(i), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
                mcell6 = New PdfPCell(mphrase6)
                mcell6.Border = 0
                mcell6.HorizontalAlignment = Element.ALIGN_LEFT

                table1.AddCell(mcell6)
            Next
            maintable.AddCell(table1)

            Dim sregno As String
            ' Regroups regno into four space-separated blocks of 4, 5, 6 and 4 characters taken
            ' from positions 0, 4, 9 and 15. For example, "AAAABBBBBCCCCCCDDDD" becomes "AAAA
            ' BBBBB CCCCCC DDDD". regno must be at least 19 characters, or Substring throws before
            ' anything is written.
            sregno = dt.Rows(0)("regno").ToString.Substring(0, 4) & " " & dt.Rows(0)("regno").ToString.Substring(4, 5) & " " & dt.Rows(0)("regno").ToString.Substring(9, 6) & " " & dt.Rows(0)("regno").ToString.Substring(15, 4)

            Dim table2 As PdfPTable
            Dim cell2 As PdfPCell
            table2 = New PdfPTable(2)
            ' Two columns at 20/80: a small normal-weight label on the left, and the grouped
            ' number at 12 pt bold on the right so it stands out.
            table2.SetTotalWidth(New Single() {20, 80})

            Dim mphrase4 As Phrase
            Dim mcell4 As PdfPCell
            mphrase4 = New Phrase("Registration number", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
            mcell4 = New PdfPCell(mphrase4)
            mcell4.Border = 0
            mcell4.HorizontalAlignment = Element.ALIGN_LEFT
            table2.AddCell(mcell4)
            Dim cell3 As Phrase
            cell3 = New Phrase()

            cell3 = New Phrase(sregno, FontFactory.GetFont("calibri", 12, Font.BOLD, Color.BLACK))
            cell2 = New PdfPCell(cell3)
            cell2.HorizontalAlignment = Element.ALIGN_LEFT

            cell2.Border = 0
            table2.AddCell(cell2)
            maintable.AddCell(table2)

            Dim aString5 As String()
            ' The 22 labels in order, at indexes 0 to 21, line up one to one with the values in
            ' aString4. Index 17 heads the OMR session line, indexes 18 to 20 are blank rows left
            ' for writing, and index 21 is "Remarks".
            aString5 = {"Name of the Student", "Address", "SID", "UserName", "Password", "Profile Status", "E-Mail ID", "Program Opted for", "Test Centre", "Studycentre Opted", "Test Date", "Exam Schedule", "Reporting Time", "Type of Test", "Controlling SOLRENOR Centre", "Sample Papers ", "OMR sheet numbers", "", "", "", "", "Remarks"}

            Dim aString4 As String()
            ' ReDim to Length - 1 gives aString4 the same 22 slots, so index i holds the value for
            ' label i.
            ReDim aString4(aString5.Length - 1)
            aString4(0) = dt.Rows(0)("cname").ToString
            aString4(1) = dt.Rows(0)("taddress").ToString
            aString4(2) = dt.Rows(0)("tsid").ToString

            Dim dtx As DataTable
            dtx = New DataTable
            Dim cmdStuh As SqlCommand
            ' sp_getonlineac1 supplies the three login fields. Its first three result columns are
            ' read by position, not by name, so their order must stay UserName, Password, Profile
            ' Status.
            cmdStuh = New SqlCommand("sp_getonlineac1")

            cmdStuh.CommandType = CommandType.StoredProcedure
            cmdStuh.Parameters.Clear()
            ' The parameter is typed as NVarChar with size 20. It carries the regno read back from
            ' the row, not the method argument.
            Dim sqlp As New SqlParameter("@regno", SqlDbType.NVarChar, 20)
            sqlp.Direction = ParameterDirection.Input
            sqlp.Value = dt.Rows(0)("regno").ToString
            cmdStuh.Parameters.Add(sqlp)
            da = New SqlDataAdapter(cmdStuh)
            ' This query runs on the connection returned by OpenConnection4, not on the CNS
            ' connection used for the first query.
            cmdStuh.Connection = OpenConnection4()
            da.Fill(dtx)
            ' Only row 0 of the procedure's result is used.
            If dtx.Rows.Count > 0 Then
                aString4(3) = dtx.Rows(0)(0).ToString
                aString4(4) = dtx.Rows(0)(1).ToString
                aString4(5) = dtx.Rows(0)(2).ToString
            Else
                aString4(3) = ""
                aString4(4) = ""
                aString4(5) = ""
                msg = "Online A/C details Error"
                ' With no login row the whole ticket is abandoned. The document is never opened,
                ' so nothing is drawn even though the sections are already built.
                GoTo 101
            End If
            Dim fontsize As Integer = 8
            aString4(6) = dt.Rows(0)("mailid").ToString
            aString4(7) = dt.Rows(0)("pname").ToString
            aString4(8) = dt.Rows(0)("tcname").ToString
            aString4(9) = dt.Rows(0)("sscentre").ToString
            aString4(10) = dt.Rows(0)("tdate").ToString
            aString4(11) = dt.Rows(0)("testplan").ToString
            ' The reporting-time value is fixed text, not read from the row.
            aString4(12) = "45 Minutes Before The First Examination"
            aString4(13) = dt.Rows(0)("testtype").ToString
            aString4(14) = dt.Rows(0)("ccname").ToString
            aString4(15) = dt.Rows(0)("samplelink").ToString
            aString4(16) = "Please make a note of your OMR number(s) given to you during the test"
            ' The spaces inside this string place "Session 2" to the right of "Session 1" on the
            ' same line, above the blank rows at 18 to 20.
            aString4(17) = " Session 1                                        Session 2"
            aString4(18) = ""
            aString4(19) = ""
            aString4(20) = ""
            aString4(21) = dt.Rows(0)("hmessage").ToString
            Dim table5 As PdfPTable
            table5 = New PdfPTable(2)
            table5.SetTotalWidth(New Single() {20, 80})

            Dim valu As Integer
            valu = 0
            ' With an hmessage, the loop runs through index 21 and shows the Remarks row. Without
            ' one, it stops at index 20, so the empty Remarks row is left off.
            If dt.Rows(0)("hmessage").ToString <> "" Then
                valu = aString5.Length - 1
            Else
                valu = aString5.Length - 2
            End If

            ' Each pass adds one label cell and one value cell, which fills one complete row of
            ' the two-column table5.
            For i As Integer = 0 To valu
                Dim acell5 As Phrase
                acell5 = New Phrase()

                acell5 = New Phrase(aString5(i), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
                Dim mcell5 As PdfPCell
                mcell5 = New PdfPCell(acell5)
                mcell5.Border = 0

                mcell5.HorizontalAlignment = Element.ALIGN_LEFT
                table5.AddCell(mcell5)

                Dim vphrase5 As Phrase
                vphrase5 = New Phrase()
                vphrase5 = New Phrase(aString4(i), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
                Dim vcell5 As PdfPCell
                vcell5 = New PdfPCell(vphrase5)
                vcell5.HorizontalAlignment = Element.ALIGN_LEFT
                vcell5.Border = 0
                table5.AddCell(vcell5)
            Next
            maintable.AddCell(table5)

            Dim mtablex As PdfPTable
            ' Four columns, 20/25/25/30. The first is a row label and the other three are the
            ' Course, Books and MyPAT test-series fee accounts. The heading cell spans all four
            ' columns with Colspan 4 and fills a row by itself.
            mtablex = New PdfPTable(4)
            mtablex.SetTotalWidth(New Single() {20, 25, 25, 30})
            mcellh = New PdfPCell(New Phrase("Details for making the fee payment through NEFT / IMPS for Enrollment in SOLRENOR ( After the Test Result is declared)", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK)))
            mcellh.Colspan = 4
            mcellh.Border = 0

            mtablex.AddCell(mcellh)

            Dim accno As String = ""
            Dim fcdo As String = ""
            Dim fcname As String = ""
            Dim nameb As String = ""

            ' The first four characters of fcd select the account layout, so fcd must be at least
            ' four characters long. Under the "1007" prefix, the third account number and the last
            ' beneficiary name stay empty.
            If dt.Rows(0)("fcd").ToString.Substring(0, 4) = "1007" Then
                fcname = "USA PELVOZA PVT. LTD. Fee Collection A/c"
                nameb = ""
                fcdo = ""
            Else
                ' Replace substitutes every occurrence, not just the first. An fcd of "1001XYZ"
                ' becomes "1010XYZ" here.
                accno = Replace(dt.Rows(0)("fcd").ToString, "1001", "1010")
                fcdo = ""
                fcname = "SOLRENOR LTD Fee Collection AC"
                nameb = "Zaldedor Infotech Pvt. Ltd."
            End If
            ' Built the same way for the Books column. The same "1001XYZ" becomes "0388XYZ". An
            ' fcd that does not contain "1001" passes through unchanged, so all three columns can
            ' show the same number.
            Dim bfcd As String = Replace(dt.Rows(0)("fcd").ToString, "1001", "0388")
            Dim aStringA As String()
            ' Twelve values in row-major order, four per row. Row 1 is a blank corner plus the
            ' three fee headings, row 2 is "A/C Number" plus the three account numbers, and row 3
            ' is the beneficiary label plus the three names. The order of this list is the grid's
            ' column order.
            aStringA = {"", "Course Fee", "Books Fee", "MyPAT Online Test Series Fee", "A/C Number", dt.Rows(0)("fcd").ToString, bfcd, accno, "Name of the Beneficiary", fcname, "Elnotor Cognitions Pvt LTD", nameb}
            For i As Integer = 0 To aStringA.Length - 1
                Dim mcellA As Phrase

                mcellA = New Phrase(aStringA(i).ToString, FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
                Dim mcellB As PdfPCell
                mcellB = New PdfPCell(mcellA)
                ' The four per-side widths of 0.2 give each account cell a thin grid line. The
                ' loop adds twelve cells, a multiple of four, so no row is left partial.
                mcellB.Border = PdfPCell.TOP_BORDER
                mcellB.BorderWidthLeft = 0.2
                mcellB.BorderWidthBottom = 0.2
                mcellB.BorderWidthRight = 0.2
                mcellB.BorderWidthTop = 0.2
                mcellB.HorizontalAlignment = Element.ALIGN_LEFT
                mtablex.AddCell(mcellB)
            Next

            ' The bank label and the IFSC text are separate cells, with Colspan 4 set on the text
            ' cell. Unlike the sections above, these cells keep the default cell border.
            mcellh = New PdfPCell(New Phrase("IFSC Code and Bank Details", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK)))
            mtablex.AddCell(mcellh)
            mcellh = New PdfPCell(New Phrase("UTIB0CCH274 (Axis Bank, Centralized collection Hub, Mumbai). The alphabet in the  IFSC code after UTIB is number zero and not the English alphabet - O", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK)))
            mcellh.Colspan = 4
            mtablex.AddCell(mcellh)
            mcellh = New PdfPCell(New Phrase("Note", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK)))
            mtablex.AddCell(mcellh)
            mcellh = New PdfPCell(New Phrase("If you are executing this NEFT / IMPS from Axis Bank portal / App, still choose Funds Transfer to other Bank A/C | IMPS payment will take minimum an hour to reflect in our account | If you do not have online / Mobile banking facility for your Bank AC, you can request your Bank Branch (any Bank) to execute NEFT / IMPS | For more queries on Fee payment through NEFT / IMPS visit www.exam-institute.example/neft | These Account numbers are unique for each Student/Registration. Never use the A/C Numbers from your old Hall Ticket / Someone else's Hall Ticket. Transfer the fee in respective Accounts as per the fee plan. Never merge or split the amount.", FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK)))
            mcellh.Colspan = 4
            mtablex.AddCell(mcellh)
            maintable.AddCell(mtablex)

            Dim table6 As PdfPTable

            table6 = New PdfPTable(1)
            Dim cell6 As PdfPCell
            Dim cellimp As Phrase

            ' A one-cell heading table that sits above the lettered instruction list.
            cellimp = New Phrase("Important Instructions", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
            cell6 = New PdfPCell(cellimp)
            cell6.HorizontalAlignment = Element.ALIGN_LEFT
            cell6.HorizontalAlignment = Element.ALIGN_LEFT
            cell6.Border = 0
            table6.AddCell(cell6)
            maintable.AddCell(table6)

            'Table 7 InStructions
            Dim aString7 As String()
            Dim aString67 As String()
            ' The ten markers, "a)" to "i)" plus a blank, pair by index with the ten texts in
            ' aString67. The tenth text is never assigned and stays empty, so the last row is
            ' blank.
            aString7 = {"a)", "b)", "c)", "d)", "e)", "f)", "g)", "h)", "i)", ""}

            aString67 = {"", "", "", "", "", "", "", "", "", ""}
            aString67(0) = "Please keep this validated Hall Ticket safe and produce it at the time of taking admission / claiming scholarship. If this Hall Ticket is lost / stolen / damaged, you will not be able to claim any of the benefits attached with the test."
            aString67(1) = "Test Dates, Examination centre etc. cannot be changed after the registration."
            aString67(2) = "Students will not be allowed to enter the examination hall after 15 min of the starting of the exam and will not be allowed to leave the examination hall before the completion of the exam."
            aString67(3) = "During the examination you will be given an OMR (Optical Mark Recognition) sheet having bubbles to be darkened. Please carry multiple HB pencils, good quality eraser and sharpener. Please also carry a blue / black pen to fill other information during the examination. Download an Introduction to OMR sheets from http://www.exam-institute.example/fillomr.pdf"
            aString67(4) = "This Hall ticket is Non refundable, Non Transferable, and Non Renewable and is to be presented in each test for verification."
            aString67(5) = "Calculator in any form / slide rule / long sheets etc. will not be permitted during the examination."
            aString67(6) = "Mobile Phones are not allowed inside the examination hall."
            aString67(7) = "Adoption of any unfair means will render the applicant liable for cancellation of his/ her candidature."
            aString67(8) = "The validity of this hall ticket is subject to realisation of payment."

            Dim table8 As PdfPTable

            table8 = New PdfPTable(2)
            table8.SetTotalWidth(New Single() {5, 95})

            ' Each pass adds a centred italic marker in the 5-wide column and its text in the
            ' 95-wide column, which keeps table8 at one pair per row.
            For i As Integer = 0 To aString7.Length - 1
                Dim mcell7 As PdfPCell
                Dim acell8 As Phrase
                Dim cell7 As Phrase

                acell8 = New Phrase(aString7(i), FontFactory.GetFont("calibri", 8, Font.ITALIC, Color.BLACK))
                mcell7 = New PdfPCell(acell8)
                mcell7.Border = 0
                mcell7.HorizontalAlignment = Element.ALIGN_CENTER
                table8.AddCell(mcell7)

                cell7 = New Phrase(aString67(i), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
                Dim mcell8 As PdfPCell
                mcell8 = New PdfPCell(cell7)
                mcell8.HorizontalAlignment = Element.ALIGN_LEFT
                ' The second alignment assignment replaces the first, so the text is justified.
                mcell8.HorizontalAlignment = Element.ALIGN_JUSTIFIED
                mcell8.Border = 0
                table8.AddCell(mcell8)
            Next
            maintable.AddCell(table8)

            Dim tablet5 As PdfPTable
            tablet5 = New PdfPTable(1)
            Dim cellt5 As Phrase
            Dim cellot5 As PdfPCell
            ' The four trailing vbCr characters add empty lines under the declaration, leaving
            ' space before the signature captions.
            cellt5 = New Phrase("By writing this test you agree to the terms and conditions of the online / offline registration available on SOLRENOR website and brochure. The registered office of SOLRENOR is in New Delhi and all disputes, if any, would be vested in the courts of Delhi / New Delhi only." & vbCr & vbCr & vbCr & vbCr, FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
            cellot5 = New PdfPCell(cellt5)
            cellot5.HorizontalAlignment = Element.ALIGN_LEFT
            cellot5.HorizontalAlignment = Element.ALIGN_JUSTIFIED
            cellot5.Border = 0
            tablet5.AddCell(cellot5)
            ' The leading and trailing vbCr add blank lines around the caption. The runs of spaces
            ' space out the Date, Place and the two signature labels along a single line.
            cellt5 = New Phrase(vbCr & "Date                          Place                                        Signature of the Student                                                Signature of the Parent/Guardian" & vbCr & vbCr, FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
            cellot5 = New PdfPCell(cellt5)
            cellot5.HorizontalAlignment = Element.ALIGN_LEFT
            cellot5.HorizontalAlignment = Element.ALIGN_JUSTIFIED
            cellot5.Border = 0
            tablet5.AddCell(cellot5)
            maintable.AddCell(tablet5)

            ' Open must come before Add, and the writer bound earlier then starts writing to the
            ' stream. Everything up to here only built objects in memory.
            document.Open()
            document.Add(maintable)

            'Photograph box
            Dim xpos As Integer = 480
            ' The photograph box text starts at x 480, y 615 in points from the bottom-left corner
            ' of the page. Each line then moves 10 pt down, so the eight lines sit at y 615, 605,
            ' down to 545, inside the rectangle drawn below.
            Dim ypos As Integer = 615
            Dim aStringP As String()
            aStringP = {"Paste (Do not staple) a recent", "passport size  colored photograph", "of the  student here. Do not use a", "pre used photograph. Student will", "not be allowed to write the exam", "without photograph pasted here.", "Please get this hall ticket validated", "during the exam by Invigilator."}
            ' CreateFont with no arguments returns the library's default font (Helvetica).
            ' SetFontAndSize needs this font because direct-content text does not use the
            ' FontFactory fonts above.
            bf = BaseFont.CreateFont()
            ' writer is declared As Object, so these DirectContent calls are resolved by late
            ' binding at run time. Direct content draws on whichever page is current after the
            ' table has been added.
            cb = writer.DirectContent
            ' The path traces a rectangle from x 475 to 593 and y 525 to 647, 118 × 122 pt, near
            ' the top-right edge of the A4 page (595 × 842 pt). Nothing is painted until Stroke is
            ' called.
            cb.MoveTo(475.0F, 647.0F)
            cb.LineTo(593.0F, 647.0F)
            cb.LineTo(593.0F, 525.0F)
            cb.LineTo(475.0F, 525.0F)
            cb.ClosePath()
            ' Each SetTextMatrix moves the text position to an absolute point before ShowText, so
            ' the lines do not depend on one another's widths.
            cb.BeginText()
            cb.SetFontAndSize(bf, 7)
            cb.SetTextMatrix(xpos, ypos)
            ypos = ypos - 10
            cb.ShowText(aStringP(0))
            cb.SetTextMatrix(xpos, ypos)
            ypos = ypos - 10
            cb.ShowText(aStringP(1))
            cb.SetTextMatrix(xpos, ypos)
            ypos = ypos - 10
            cb.ShowText(aStringP(2))
            cb.SetTextMatrix(xpos, ypos)
            ypos = ypos - 10
            cb.ShowText(aStringP(3))
            cb.SetTextMatrix(xpos, ypos)
            ypos = ypos - 10
            cb.ShowText(aStringP(4))
            cb.SetTextMatrix(xpos, ypos)
            ypos = ypos - 10
            cb.ShowText(aStringP(5))
            cb.SetTextMatrix(xpos, ypos)
            ypos = ypos - 10
            cb.ShowText(aStringP(6))
            cb.SetTextMatrix(xpos, ypos)
            cb.ShowText(aStringP(7))
            cb.EndText()
            ' Stroke paints the outline of the rectangle path built before the text block.
            cb.Stroke()
            ' Close finishes the PDF and ends the stream. The file must be closed before it is
            ' launched, or the viewer could find it incomplete.
            document.Close()

            ' The PDF's own path is given as the file to start, so it opens in whatever program
            ' the system associates with .pdf files. CreateNoWindow does not suppress that
            ' program's window.
            Dim p1 As Process = New Process()
            p1.StartInfo.FileName = FILE_NAME
            p1.StartInfo.CreateNoWindow = True
            p1.Start()
        End If
101:
    End Sub
End Class
