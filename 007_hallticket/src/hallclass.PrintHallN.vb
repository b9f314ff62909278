' Builds an A4 PDF for one registration number and opens it. The PDF has an invoice section
' printed twice side by side, a test hall ticket with student and online account details, a fee
' payment grid, numbered instructions and a signature block. Data comes from the first row of
' f_hallticket and the first row of a stored procedure for the account fields; the rest is fixed
' text. Each section is a nested PdfPTable wrapped in a cell and added in turn to the class field
' supertable, so the order of AddCell calls is the order on the page. After the table is added, a
' photograph box is drawn at fixed coordinates, the document is closed and the file is given to a
' new process; a missing row or a file that won't open ends the method early at label 99.
Imports System.Data.SqlClient
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html


Imports System.IO

Partial Public Class hallclass

    ''' <summary>
    ''' Writes the temp folder path plus regno plus .Pdf and then launches that file. regno is both
    ''' the query key and the file name, so it has to be usable in a path. Nothing is returned: each
    ''' early exit leaves its reason only in the local errstr.
    ''' </summary>
    Sub printhallN(ByVal regno As String)
        Dim errstr As String = ""

        Dim cn = New SqlConnection(CNS)
        cn.Open()
        cn.Close()
        Dim dt = New DataTable()
        Dim dset = New DataSet()
        Dim sq1 = "select * from f_hallticket (@regno)"
        ' The adapter is built from the connection string CNS, so Fill opens and closes its own
        ' connection for this query.
        Dim dAdapter = New SqlDataAdapter(sq1, CNS)
        dAdapter.SelectCommand.CommandType = CommandType.Text
        ' CommandTimeout is in seconds, so the function call may run up to 500 s before the
        ' adapter throws.
        dAdapter.SelectCommand.CommandTimeout = 500
        ' The registration number is bound as a parameter, not concatenated into the SQL text.
        ' Only Rows(0) of the result is read below, so any further rows are ignored.
        dAdapter.SelectCommand.Parameters.AddWithValue("@regno", regno)
        dAdapter.Fill(dt)

        ' With no matching row there is nothing to print: the message is set and control jumps to
        ' the end label, so no file is created or opened.
        If dt.Rows.Count = 0 Then
            errstr = "Details not available."
            GoTo 99
        End If

        Dim odoc = New Document(PageSize.A4, 10, 10, 5, 5)
        ' supertable is a class-level field and is replaced here with a fresh one-column table.
        ' Every section below becomes one of its rows, from top to bottom, in the order AddCell is
        ' called.
        supertable = New PdfPTable(1)
        supertable.WidthPercentage = 100
        Dim ocell As PdfPCell = New PdfPCell()

        Dim otable As PdfPTable

        ' This three-column layout is reused throughout the invoice part. The two 48-unit columns
        ' hold identical left and right copies, and the 4-unit middle column is an empty gutter,
        ' splitting the width 48:4:48.
        Dim otable1 = New PdfPTable(3)
        otable1.SetTotalWidth(New Single() {48, 4, 48})
        otable1.DefaultCell.BorderWidth = 0
        otable1.DefaultCell.Border = 0

        Dim otable1fl = New PdfPTable(3)
        otable1fl.SetTotalWidth(New Single() {48, 4, 48})
        otable1fl.DefaultCell.BorderWidth = 0
        otable1fl.DefaultCell.Border = 0
        ' This separate three-column table is handed to Addimagefl before it is wrapped, so
        ' whatever that method puts in it becomes the first row of the page.
        Addimagefl(otable1fl)
        ' Every section cell sets left and right borders to 1 and top and bottom to 0, so the
        ' stacked rows read as one framed box. This first cell also draws the top edge.
        ocell = New PdfPCell(otable1fl)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 1
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.HorizontalAlignment = Element.ALIGN_CENTER
        supertable.AddCell(ocell)

        Dim optf As Phrase
        Dim optfc As PdfPCell
        ' First invoice row: rcname in the left column, an empty gutter cell, then rcname again on
        ' the right. These three cells complete one row of the three-column table.
        optf = New Phrase(dt.Rows(0)("rcname").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_CENTER
        otable1.AddCell(optfc)
        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        otable1.AddCell(optfc)
        optf = New Phrase(dt.Rows(0)("rcname").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0

        optfc.HorizontalAlignment = Element.ALIGN_CENTER
        otable1.AddCell(optfc)


        ' The left copy is labelled Duplicate and the right one Original. Swapping these two cells
        ' swaps which half carries which label.
        optf = New Phrase("Tax Invoice (Duplicate)", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_CENTER
        otable1.AddCell(optfc)
        optf = New Phrase("", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        otable1.AddCell(optfc)
        optf = New Phrase("Tax Invoice (Original)", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0

        optfc.HorizontalAlignment = Element.ALIGN_CENTER
        otable1.AddCell(optfc)
        otable1.SpacingAfter = 0
        ocell = New PdfPCell(otable1)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.HorizontalAlignment = Element.ALIGN_CENTER
        supertable.AddCell(ocell)

        ' Five columns: two 24-unit columns per copy around a 4-unit gutter. Cells go in as fives
        ' (left pair, empty gutter, right pair), which keeps each copy's values in its own half.
        otable = New PdfPTable(5)
        otable.SetTotalWidth(New Single() {24, 24, 4, 24, 24})
        otable.DefaultCell.BorderWidth = 0
        otable.DefaultCell.Border = 0
        otable.SpacingBefore = 0


        ' strno follows the GSTIN label and dateregd follows Invoice Date. Both are printed with
        ' ToString, so if dateregd holds a date, its format follows the culture of the running
        ' process.
        optf = New Phrase("GSTIN : " & dt.Rows(0)("strno").ToString(), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))

        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        ' SetLeading(5, 0) gives a fixed 5-point leading with no font-relative part, which keeps
        ' these 8-point rows close together.
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("Invoice Date : " & dt.Rows(0)("dateregd").ToString(), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)


        optf = New Phrase("GSTIN : " & dt.Rows(0)("strno").ToString(), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))

        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("Invoice Date : " & dt.Rows(0)("dateregd").ToString(), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)


        ' Second row of the same table: cname in the first column and ackno after Invoice No. in
        ' the second, mirrored on the right after the empty gutter cell.
        optf = New Phrase(dt.Rows(0)("cname").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("Invoice No. : " & dt.Rows(0)("ackno").ToString(), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)

        otable.AddCell(optfc)



        optf = New Phrase("", FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)


        optf = New Phrase(dt.Rows(0)("cname").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("Invoice No. : " & dt.Rows(0)("ackno").ToString(), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        otable.SpacingAfter = 0
        ocell = New PdfPCell(otable)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.HorizontalAlignment = Element.ALIGN_CENTER

        supertable.AddCell(ocell)


        otable = New PdfPTable(3)
        otable.SetTotalWidth(New Single() {48, 4, 48})
        otable.DefaultCell.BorderWidth = 0
        otable.DefaultCell.Border = 0
        otable.SpacingBefore = 0


        ' Address row: taddress fills each 48-unit copy column. SetLeading(0, 1.1) sets the
        ' leading to 1.1 times the 7-point font size, so wrapped address lines are spaced by the
        ' font rather than by the fixed 5 points used elsewhere.
        optf = New Phrase(dt.Rows(0)("taddress").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(0.0F, 1.1F)
        otable.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(0.0F, 1.1F)

        otable.AddCell(optfc)


        optf = New Phrase(dt.Rows(0)("taddress").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(0.0F, 1.1F)
        otable.AddCell(optfc)

        otable.SpacingAfter = 0
        ocell = New PdfPCell(otable)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ' Zero top padding pulls the address row up against the invoice number row above it.
        ocell.PaddingTop = 0
        ocell.HorizontalAlignment = Element.ALIGN_CENTER

        supertable.AddCell(ocell)

        '---table
        otable = New PdfPTable(5)
        ' Fee table: description and amount columns (35 and 13 units) for each copy around a
        ' 4-unit gutter. Every block below adds exactly five cells, so each forms one complete
        ' row. A block with any other count would shift all later cells into the wrong copy or
        ' column.
        otable.SetTotalWidth(New Single() {35, 13, 4, 35, 13})
        otable.DefaultCell.BorderWidth = 0
        otable.DefaultCell.Border = 0
        otable.SpacingBefore = 0

        optf = New Phrase("Description", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0

        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)
        optf = New Phrase("Amount      ", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0

        optfc.HorizontalAlignment = Element.ALIGN_RIGHT
        optfc.SetLeading(5.0F, 0.0F)

        otable.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)


        optf = New Phrase("Description", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0

        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)
        optf = New Phrase("Amount      ", FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0

        optfc.HorizontalAlignment = Element.ALIGN_RIGHT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        ' The base fee row prints feepart as stored, with no rounding, unlike the tax and total
        ' amounts below.
        optf = New Phrase("Registration Fee(HSN9992)", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase(dt.Rows(0)("feepart").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_RIGHT
        optfc.SetLeading(5.0F, 0.0F)

        otable.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("Registration Fee(HSN9992)", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase(dt.Rows(0)("feepart").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_RIGHT
        optfc.SetLeading(5.0F, 0.0F)

        otable.AddCell(optfc)


        '--STATUS
        optf = New Phrase("Place of supply -" + dt.Rows(0)("tcsname").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        ' Place of supply row: tcsname in the description column, an empty amount cell, the
        ' gutter, then the same pair on the right, which is again five cells.
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_RIGHT
        optfc.SetLeading(5.0F, 0.0F)

        otable.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)


        '--STATUS
        optf = New Phrase("Place of supply -" + dt.Rows(0)("tcsname").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_RIGHT
        optfc.SetLeading(5.0F, 0.0F)

        otable.AddCell(optfc)

        ' Each tax row appears only if taxstatus contains its tag. InStr returns a 1-based
        ' position or 0, so > 0 means the tag is present anywhere in the text, matched
        ' case-sensitively under the default binary compare. The four checks are independent: a
        ' status containing both CGST and SGST prints both rows, and one containing none prints no
        ' tax row.
        If InStr(dt.Rows(0)("taxstatus").ToString(), "CGST") > 0 Then


            optf = New Phrase("CGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)
            ' Each split-rate row shows half of taxpart, rounded to 2 places. taxpart 180 gives 90
            ' on the CGST row and 90 on the SGST row. Math.Round defaults to round-half-to-even,
            ' so taxpart 0.25 halves to 0.125 and prints 0.12.
            optf = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0

            optfc.HorizontalAlignment = Element.ALIGN_RIGHT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)


            optf = New Phrase("CGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)
            optf = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0

            optfc.HorizontalAlignment = Element.ALIGN_RIGHT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

        End If

        ' SGST uses the same half of taxpart as the CGST block, with one full five-cell row for
        ' the two copies.
        If InStr(dt.Rows(0)("taxstatus").ToString(), "SGST") > 0 Then

            optf = New Phrase("SGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_RIGHT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase("SGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_RIGHT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)
        End If

        ' UGST is also half of taxpart, so taxpart 180 prints 90 here as well when the tag is
        ' present.
        If InStr(dt.Rows(0)("taxstatus").ToString(), "UGST") > 0 Then


            optf = New Phrase("UGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_RIGHT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase("UGST @ 9%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase(Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_RIGHT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)
        End If

        If InStr(dt.Rows(0)("taxstatus").ToString(), "IGST") > 0 Then


            optf = New Phrase("IGST @ 18%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            ' IGST shows the whole of taxpart rounded to 2 places, not half. taxpart 180 prints
            ' 180 on this single tax row.
            optf = New Phrase(Math.Round(dt.Rows(0)("taxpart"), 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_RIGHT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase("IGST @ 18%", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_LEFT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)

            optf = New Phrase(Math.Round(dt.Rows(0)("taxpart"), 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
            optfc = New PdfPCell(optf)
            optfc.Border = 0
            optfc.HorizontalAlignment = Element.ALIGN_RIGHT
            optfc.SetLeading(5.0F, 0.0F)
            otable.AddCell(optfc)
        End If

        optf = New Phrase("Total", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        ' Total prints testfee rounded to 2 places. It is read from the row, not added up from
        ' feepart and the tax rows, so the printed parts and total agree only as far as the stored
        ' values do.
        optf = New Phrase(Math.Round(dt.Rows(0)("testfee"), 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_RIGHT
        optfc.SetLeading(5.0F, 0.0F)

        otable.AddCell(optfc)
        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("Total", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase(Math.Round(dt.Rows(0)("testfee"), 2).ToString, FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_RIGHT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)


        '------PAYMODE
        optf = New Phrase("Payment Mode : " & dt.Rows(0)("mode").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        ' Payment mode row: mode in the left description column, an empty amount cell, the gutter,
        ' then the right copy's mode and an empty cell, again five cells.
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)


        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0

        optfc.HorizontalAlignment = Element.ALIGN_CENTER
        optfc.SetLeading(5.0F, 0.0F)

        otable.AddCell(optfc)


        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("Payment Mode : " & dt.Rows(0)("mode").ToString(), FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otable.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_CENTER

        otable.AddCell(optfc)
        otable.SpacingAfter = 0
        optfc.SetLeading(5.0F, 0.0F)
        ocell = New PdfPCell(otable)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.SetLeading(5.0F, 0.0F)
        ocell.HorizontalAlignment = Element.ALIGN_CENTER
        ' This closes the fee table into its framed section row below the address row.
        supertable.AddCell(ocell)
        '--title
        ocell = New PdfPCell()
        ' Reverse-charge declaration row, one copy per 48-unit column. The run of spaces inside
        ' the text pushes the word Signature to the right within the same cell.
        Dim otflc = New PdfPTable(3)
        otflc.SetTotalWidth(New Single() {48, 4, 48})
        otflc.DefaultCell.BorderWidth = 0
        otflc.DefaultCell.Border = 0
        otflc.SpacingBefore = 0

        optf = New Phrase("Whether Tax is payable under reverse charge : No                            Signature", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otflc.AddCell(optfc)

        optf = New Phrase("", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)
        otflc.AddCell(optfc)


        optf = New Phrase("Whether Tax is payable under reverse charge : No                            Signature", FontFactory.GetFont("calibri", 7, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)

        otflc.AddCell(optfc)

        otflc.SpacingAfter = 0
        ocell = New PdfPCell(otflc)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.SetLeading(5.0F, 0.0F)
        ' Five points of bottom padding separate the declaration from the blank spacer row that
        ' follows.
        ocell.PaddingBottom = 5
        ocell.HorizontalAlignment = Element.ALIGN_CENTER
        supertable.AddCell(ocell)


        otable = New PdfPTable(3)
        otable.SetTotalWidth(New Single() {48, 4, 48})
        otable.DefaultCell.BorderWidth = 0
        otable.DefaultCell.Border = 0

        optf = New Phrase("", FontFactory.GetFont("calibri", 10, Font.BOLD, Color.BLACK))
        optfc = New PdfPCell(optf)
        optfc.Border = 0
        optfc.HorizontalAlignment = Element.ALIGN_LEFT
        optfc.SetLeading(5.0F, 0.0F)

        ' One empty cell object is added three times to fill the three columns of the spacer row.
        otable.AddCell(optfc)
        otable.AddCell(optfc)
        otable.AddCell(optfc)


        ocell = New PdfPCell(otable)
        ' This spacer's cell draws the bottom border with 10 points of padding, closing the
        ' invoice frame before the hall ticket part starts.
        ocell.BorderWidthBottom = 1
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.HorizontalAlignment = Element.ALIGN_CENTER
        ocell.PaddingBottom = 10
        supertable.AddCell(ocell)

        Dim actable As PdfPTable
        Dim accell As PdfPCell
        Dim account() As String
        ' account is reused for three different label lists in this method. Here it holds only the
        ' label for the registration number row.
        account = New String() {"Registration number"}

        actable = New PdfPTable(2)
        actable.SetTotalWidth(New Single() {20, 80})
        ' The stored regno is split into groups of 4, 5, 6 and 4 characters at offsets 0, 4, 9 and
        ' 15, so it must be at least 19 characters long or Substring throws. For
        ' 1234567890123456789 the text shown is 1234 56789 012345 6789. Characters after the 19th
        ' are not shown.
        Dim actarray() As String = New String() {
                dt.Rows(0)("regno").ToString().Substring(0, 4) _
                & " " _
                & dt.Rows(0)("regno").ToString().Substring(4, 5) _
                & " " _
                & dt.Rows(0)("regno").ToString().Substring(9, 6) _
                & " " _
                & dt.Rows(0)("regno").ToString().Substring(15, 4)
            }


        Dim acphrase = New Phrase("TEST HALL TICKET", FontFactory.GetFont("calibri", 12, Font.BOLD, Color.BLACK))
        Dim dapp As PdfPCell
        dapp = New PdfPCell(acphrase)
        dapp.HorizontalAlignment = Element.ALIGN_LEFT
        dapp.Border = 0
        ' ALIGN_LEFT was set first and ALIGN_CENTER second; the later assignment wins, so the
        ' title is centred. The title cell goes straight into supertable, not through a nested
        ' table.
        dapp.HorizontalAlignment = Element.ALIGN_CENTER
        dapp.BorderWidthBottom = 0
        dapp.BorderWidthTop = 0
        dapp.BorderWidthLeft = 1
        dapp.BorderWidthRight = 1
        ' Ten points of padding below the title come before the registration number row.
        dapp.PaddingBottom = 10

        supertable.AddCell(dapp)


        acphrase = New Phrase(account(0), FontFactory.GetFont("calibri", 10, Font.NORMAL, Color.BLACK))

        ' This row uses a two-column 20:80 table: the label on the left in 10-point normal, and
        ' the formatted number on the right in 12-point bold.
        accell = New PdfPCell(acphrase)
        accell.Border = 0
        accell.HorizontalAlignment = Element.ALIGN_LEFT
        actable.AddCell(accell)

        acphrase = New Phrase(actarray(0), FontFactory.GetFont("calibri", 12, Font.BOLD, Color.BLACK))


        dapp = New PdfPCell(acphrase)
        dapp.HorizontalAlignment = Element.ALIGN_LEFT

        dapp.Border = 0

        actable.AddCell(dapp)
        ocell = New PdfPCell(actable)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.PaddingBottom = 10
        ocell.HorizontalAlignment = Element.ALIGN_CENTER
        supertable.AddCell(ocell)

        ' These are the labels for the detail rows. common below holds each label's value at the
        ' same index, so the two arrays must keep the same length and order when rows are added or
        ' moved.
        account = New String() {
"Name of the Student",
"Address",
"SID",
"UserName",
"Password",
"Profile Status",
"E-Mail ID",
"Program Opted for",
"Test Centre",
"Studycentre Opted",
"Test Date",
"Exam Schedule",
"Reporting Time",
"Type of Test",
"Registration Time",
"Controlling SOLRENOR Centre",
"Sample Papers ",
"OMR sheet numbers",
"",
"",
"",
"",
"Remarks"}


        ' New String(n) in VB creates n + 1 elements. Using account.Length - 1 as the upper bound
        ' therefore makes common exactly as long as account: 23 entries, indexes 0 to 22.
        Dim common() As String = New String(account.Length - 1) {}
        common(0) = dt.Rows(0)("cname").ToString()
        common(1) = dt.Rows(0)("taddress").ToString()
        common(2) = dt.Rows(0)("tsid").ToString()

        Dim dtaccount = New DataTable()


        Dim cmdaccount = New SqlCommand("sp_getonlineac1")
        cmdaccount.CommandType = CommandType.StoredProcedure
        cmdaccount.Parameters.Clear()
        ' The procedure's parameter is typed NVarChar(20) and takes regno from the query row
        ' rather than from the method argument.
        Dim param3 = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
        param3.Direction = ParameterDirection.Input
        param3.Value = dt.Rows(0)("regno").ToString()
        cmdaccount.Parameters.Add(param3)

        dAdapter = New SqlDataAdapter(cmdaccount)
        ' The command's connection comes from OpenConnection4, and the adapter fills through that
        ' connection.
        cmdaccount.Connection = OpenConnection4()

        dAdapter.Fill(dtaccount)
        If dtaccount.Rows.Count > 0 Then
            ' The three account fields are read by column position, not name. Columns 0, 1 and 2
            ' of the first row go to the UserName, Password and Profile Status slots.
            common(3) = dtaccount.Rows(0)(0).ToString()
            common(4) = dtaccount.Rows(0)(1).ToString()
            common(5) = dtaccount.Rows(0)(2).ToString()

        Else
            ' With no account row, the whole document is abandoned. The slots are blanked, the
            ' message is set, and the jump skips file creation even though the earlier sections
            ' are already in supertable.
            common(3) = ""
            common(4) = ""
            common(5) = ""
            errstr = "Online A/C details Error"
            GoTo 99
        End If

        common(6) = dt.Rows(0)("mailid").ToString()
        common(7) = dt.Rows(0)("pname").ToString()
        common(8) = dt.Rows(0)("tcname").ToString()
        common(9) = dt.Rows(0)("sscentre").ToString()
        common(10) = dt.Rows(0)("tdate").ToString()
        common(11) = dt.Rows(0)("testplan").ToString()
        ' Indexes 12, 17 and 18 hold fixed text rather than row values. Indexes 19 to 21 stay
        ' blank under blank labels, leaving empty lines below the OMR entry for writing in.
        common(12) = "45 Minutes Before The First Examination"
        common(13) = dt.Rows(0)("testtype").ToString()
        common(14) = dt.Rows(0)("dateregd").ToString()
        common(15) = dt.Rows(0)("ccname").ToString()
        common(16) = dt.Rows(0)("samplelink").ToString()
        common(17) = "Please make a note of your OMR number(s) given to you during the test"
        common(18) = " Session 1                                        Session 2"
        common(19) = ""
        common(20) = ""
        common(21) = ""
        common(22) = dt.Rows(0)("hmessage").ToString()

        actable = New PdfPTable(2)
        actable.SetTotalWidth(New Single() {20, 80})
        Dim lastindex As Integer = 0
        ' Remarks is last, at index 22. When hmessage is empty, lastindex stops at 21 and the
        ' Remarks row is left out; with a message, all 23 rows print.
        If dt.Rows(0)("hmessage").ToString <> "" Then
            lastindex = account.Length - 1
        Else
            lastindex = account.Length - 2
        End If

        ' Each pass adds a label and its value, which fills exactly one row of the two-column
        ' table.
        For i As Integer = 0 To lastindex


            ' Both label and value are 8-point normal here, smaller than the 10 and 12 points of
            ' the registration number row.
            acphrase = New Phrase(account(i), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
            accell = New PdfPCell(acphrase)
            accell.Border = 0
            accell.HorizontalAlignment = Element.ALIGN_LEFT
            actable.AddCell(accell)
            acphrase = New Phrase(common(i), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
            dapp = New PdfPCell(acphrase)
            dapp.HorizontalAlignment = Element.ALIGN_LEFT
            dapp.Border = 0
            actable.AddCell(dapp)
        Next
        ocell = New PdfPCell(actable)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.HorizontalAlignment = Element.ALIGN_CENTER
        supertable.AddCell(ocell)

        ''-------------------------------NEFT applicable
        Dim acctable As PdfPTable
        Dim accocell As PdfPCell
        ' The payment table has four columns in proportion 20:25:25:30. The heading cell spans all
        ' four, and the 12 strings that follow fill exactly three rows: column headings, account
        ' numbers and beneficiary names.
        acctable = New PdfPTable(4)
        acctable.SetTotalWidth(New Single() {20, 25, 25, 30})
        accocell = New PdfPCell(New Phrase("Details for making the fee payment through NEFT / IMPS for Enrollment in SOLRENOR ( After the Test Result is declared)", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK)))
        accocell.Colspan = 4
        accocell.Border = 0

        acctable.AddCell(accocell)
        ' The account number row uses fcd as the first number and derives the other two with
        ' Replace, which changes every occurrence of 1001. fcd 5551001 gives 5550388 and 5551010.
        ' If fcd contains no 1001, all three columns show the same value.
        Dim acctotal() = New String() {
        "",
        "Course Fee",
        "Books Fee",
        "MyPAT Online Test Series Fee",
        "A/C Number",
         dt.Rows(0)("fcd").ToString(),
         Replace(dt.Rows(0)("fcd").ToString(), "1001", "0388"),
         Replace(dt.Rows(0)("fcd").ToString(), "1001", "1010"),
        "Name of the Beneficiary",
        "SOLRENOR LTD Fee Collection AC",
        "Elnotor Cognitions Pvt Ltd",
        "Zaldedor Infotech Pvt. Ltd."
        }
        For i As Integer = 0 To acctotal.Length - 1
            acphrase = New Phrase((acctotal(i)).ToString, FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
            accell = New PdfPCell(acphrase)
            ' Each grid cell gets a 0.2-point border on all four sides, unlike the borderless
            ' cells elsewhere, so this section prints as a ruled grid.
            accell.Border = 1
            accell.BorderWidthLeft = 0.2
            accell.BorderWidthBottom = 0.2
            accell.BorderWidthRight = 0.2
            accell.BorderWidthTop = 0.2
            accell.HorizontalAlignment = Element.ALIGN_LEFT
            acctable.AddCell(accell)
        Next
        'IFSC Code and Bank Details
        accocell = New PdfPCell(New Phrase("IFSC Code and Bank Details", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK)))

        acctable.AddCell(accocell)

        accocell = New PdfPCell(New Phrase("UTIB0CCH274 (Axis Bank, Centralized collection Hub, Mumbai). The alphabet in the  IFSC code after UTIB is number zero and not the English alphabet - O", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK)))
        accocell.Colspan = 4
        acctable.AddCell(accocell)

        accocell = New PdfPCell(New Phrase("Note", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK)))

        acctable.AddCell(accocell)

        accocell = New PdfPCell(New Phrase("If you are executing this NEFT / IMPS from Axis Bank portal / App, still choose Funds Transfer to other Bank A/C | IMPS payment will take minimum an hour to reflect in our account | If you do not have online / Mobile banking facility for your Bank AC, you can request your Bank Branch (any Bank) to execute NEFT / IMPS | For more queries on Fee payment through NEFT / IMPS visit www.solrenor.com/neft", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK)))
        accocell.Colspan = 4

        acctable.AddCell(accocell)


        ' acctable goes straight into supertable rather than into a wrapping cell with explicit
        ' side widths, so its outer border comes from supertable's default cell settings.
        supertable.AddCell(acctable)
        ''END
        '-----LAST PORTION

        Dim ocatable As PdfPTable
        ' This is a one-column heading row for the instructions, framed on the left and right like
        ' the other sections.
        ocatable = New PdfPTable(1)
        Dim octac = New Phrase("Important Instructions", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
        Dim octacc As PdfPCell
        octacc = New PdfPCell(octac)
        octacc.HorizontalAlignment = Element.ALIGN_LEFT
        octacc.HorizontalAlignment = Element.ALIGN_LEFT
        octacc.Border = 0

        ocatable.AddCell(octacc)
        ocell = New PdfPCell(ocatable)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.HorizontalAlignment = Element.ALIGN_CENTER

        supertable.AddCell(ocell)

        '-------loopocatable
        Dim catable As PdfPTable
        ' account is reused a third time, here for the markers a) to i) plus one empty marker.
        ' category holds the matching texts, and its tenth entry stays empty, so the list ends
        ' with a blank row.
        account = New String() {"a)", "b)", "c)", "d)", "e)", "f)", "g)", "h)", "i)", ""}
        Dim category = New String() {"", "", "", "", "", "", "", "", "", ""}

        category(0) = "Please keep this validated Hall Ticket safe and produce it at the time of taking admission / claiming scholarship. If this Hall Ticket is lost / stolen / damaged, you will not be able to claim any of the benefits attached with the test."
        category(1) = "Test Dates, Examination centre etc. cannot be changed after the registration."
        category(2) = "Students will not be allowed to enter the examination hall after 15 min of the starting of the exam and will not be allowed to leave the examination hall before the completion of the exam."
        category(3) = "During the examination you will be given an OMR (Optical Mark Recognition) sheet having bubbles to be darkened. Please carry multiple HB pencils, good quality eraser and sharpener. Please also carry a blue / black pen to fill other information during the examination. Download an Introduction to OMR sheets from http://www.solrenor.com/fillomr.pdf"
        category(4) = "This Hall ticket is Non refundable, Non Transferable, and Non Renewable and is to be presented in each test for verification."
        category(5) = "Calculator in any form / slide rule / long sheets etc. will not be permitted during the examination."
        category(6) = "Mobile Phones are not allowed inside the examination hall."
        category(7) = "Adoption of any unfair means will render the applicant liable for cancellation of his/ her candidature."
        category(8) = "The validity of this hall ticket is subject to realisation of payment."


        catable = New PdfPTable(2)
        catable.SetTotalWidth(New Single() {5, 95})

        ' Marker and text are added as a pair for each index, one row each in the 5:95 table. The
        ' loop runs over account's length, so category needs at least as many entries.
        For i As Integer = 0 To account.Length - 1

            Dim dphrase = New Phrase(account(i), FontFactory.GetFont("calibri", 8, Font.ITALIC, Color.BLACK))
            Dim dcell = New PdfPCell(dphrase)
            dcell.Border = 0
            dcell.HorizontalAlignment = Element.ALIGN_CENTER
            catable.AddCell(dcell)

            dphrase = New Phrase(category(i), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
            dapp = New PdfPCell(dphrase)
            dapp.HorizontalAlignment = Element.ALIGN_LEFT
            ' ALIGN_JUSTIFIED overrides the ALIGN_LEFT set just before it, so the instruction
            ' texts print justified.
            dapp.HorizontalAlignment = Element.ALIGN_JUSTIFIED
            dapp.Border = 0
            catable.AddCell(dapp)
        Next

        ocell = New PdfPCell(catable)
        ocell.BorderWidthBottom = 0
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1
        ocell.HorizontalAlignment = Element.ALIGN_CENTER
        supertable.AddCell(ocell)

        Dim satable As PdfPTable
        Dim satablec As PdfPCell
        Dim satableph As Phrase
        satable = New PdfPTable(1)
        ' The four carriage returns after the terms add blank lines inside the cell, leaving space
        ' above the signature captions.
        satableph = New Phrase("By writing this test you agree to the terms and conditions of the online / offline registration available on SOLRENOR website and brochure. The registered office of SOLRENOR is in New Delhi and all disputes, if any, would be vested in the courts of Delhi / New Delhi only." & vbCr & vbCr & vbCr & vbCr, FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))

        satablec = New PdfPCell(satableph)
        satablec.HorizontalAlignment = Element.ALIGN_LEFT
        satablec.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        satablec.Border = 0
        satable.AddCell(satablec)
        'for bottom line space
        satableph = New Phrase("" + Chr(13) + "Date                          Place                                        Signature of the Student                                                Signature of the Parent/Guardian" + Chr(13) + Chr(13), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))

        ' Runs of spaces spread the Date, Place and two signature captions across one line. The
        ' leading and trailing Chr(13) add blank lines above and below.
        satablec = New PdfPCell(satableph)


        satablec.HorizontalAlignment = Element.ALIGN_LEFT
        satablec.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        satablec.Border = 0
        satable.AddCell(satablec)

        ocell = New PdfPCell(satable)
        ' This last section sets a bottom border of 1, which closes the frame around the hall
        ' ticket part.
        ocell.BorderWidthBottom = 1
        ocell.BorderWidthTop = 0
        ocell.BorderWidthLeft = 1
        ocell.BorderWidthRight = 1

        ocell.HorizontalAlignment = Element.ALIGN_CENTER

        supertable.AddCell(ocell)


        ' GetTempPath ends with a directory separator, so adding regno and .Pdf gives a file
        ' directly in the temp folder. Any file:\ text is removed from the path first.
        Dim path = System.IO.Path.GetTempPath()
        path = Replace(path, "file:\", "")

        Dim fileName As String = path + regno + ".Pdf"
        ' An existing file with the same name is deleted first, so the new PDF replaces it.
        If My.Computer.FileSystem.FileExists(fileName) Then
            My.Computer.FileSystem.DeleteFile(fileName)
        End If

        ' The document that is written uses A4 with 5-point left, right and bottom margins and a
        ' 25-point top margin.
        Dim doc As Document = New Document(PageSize.A4, 5, 5, 25, 5)
        Dim instance
        Try

            ' FileMode.Create makes the file or truncates an existing one. If the file can't be
            ' opened, the catch sets errstr and jumps to the end label, so nothing is built or
            ' shown. instance has no declared type, so DirectContent below is resolved at run
            ' time.
            Dim file As System.IO.FileStream = New System.IO.FileStream(fileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            instance = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, file)
        Catch ex As Exception
            errstr = "Error in opening file for writing. Please close pdf file if it is already open."
            GoTo 99
        End Try

        ' The document has to be opened after GetInstance ties it to the writer and before
        ' anything is added to it.
        doc.Open()


        ' Adding supertable lays out every section in order. If the table runs past one page, the
        ' direct content drawn next lands on whichever page is current after this call.
        doc.Add(supertable)

        ' The photograph box holds eight text lines at x 475, each 10 points below the last.
        ' Traced: lines one to seven land at y 610, 600, 590, 580, 570, 560 and 550, and the
        ' eighth at 540, all inside the rectangle's range of 510 to 647.
        Dim hsx1, hsy1 As Integer
        hsx1 = 475
        hsy1 = 610
        Dim finalreport() As String = New String(7) {}
        finalreport(0) = "Paste (Do not staple) a recent"
        finalreport(1) = "passport size  colored photograph"
        finalreport(2) = "of the  student here. Do not use a"
        finalreport(3) = "pre used photograph. Student will"
        finalreport(4) = "not be allowed to write the exam"
        finalreport(5) = "without photograph pasted here."
        finalreport(6) = "Please get this hall ticket validated"
        finalreport(7) = "during the exam by Invigilator."

        ' BaseFont.CreateFont with no arguments gives the library's default base font, used here
        ' at 7 points.
        Dim bf As BaseFont = BaseFont.CreateFont()
        Dim cb = instance.DirectContent
        ' This path outlines a rectangle from (470, 647) to (588, 510), 118 by 137 points in page
        ' coordinates with the origin at the bottom-left. It is only painted by Stroke after the
        ' text block. These fixed positions don't follow the flowed tables, so layout changes
        ' above move table content relative to the box.
        cb.MoveTo(470.0F, 647.0F)
        cb.LineTo(588.0F, 647.0F)
        cb.LineTo(588.0F, 510.0F)
        cb.LineTo(470.0F, 510.0F)
        cb.ClosePath()

        cb.BeginText()
        cb.SetFontAndSize(bf, 7)
        cb.SetTextMatrix(hsx1, hsy1)
        'for the text set the next position
        hsy1 = hsy1 - 10
        cb.ShowText(finalreport(0))
        ' SetTextMatrix places each line absolutely. hsy1 is lowered right after each placement,
        ' so every line is drawn at the value it had before that subtraction.
        cb.SetTextMatrix(hsx1, hsy1)
        'for the text set the next position
        hsy1 = hsy1 - 10
        cb.ShowText(finalreport(1))
        cb.SetTextMatrix(hsx1, hsy1)
        'for the text set the next position
        hsy1 = hsy1 - 10
        cb.ShowText(finalreport(2))
        cb.SetTextMatrix(hsx1, hsy1)
        'for the text set the next position
        hsy1 = hsy1 - 10
        cb.ShowText(finalreport(3))
        cb.SetTextMatrix(hsx1, hsy1)
        'for the text set the next position
        hsy1 = hsy1 - 10
        cb.ShowText(finalreport(4))
        cb.SetTextMatrix(hsx1, hsy1)
        'for the text set the next position
        hsy1 = hsy1 - 10
        cb.ShowText(finalreport(5))
        cb.SetTextMatrix(hsx1, hsy1)
        'for the text set the next position
        hsy1 = hsy1 - 10
        cb.ShowText(finalreport(6))


        ' No decrement comes before the last line; it is drawn at the 540 left by the previous
        ' step.
        cb.SetTextMatrix(hsx1, hsy1)
        cb.ShowText(finalreport(7))
        cb.EndText()
        cb.Stroke()

        ' Closing the document finishes the PDF and releases the writer. The file is complete only
        ' after this call, so it must come before the process starts.
        doc.Close()
        ' A process started with the PDF path as FileName opens it with whatever program the
        ' system associates with .pdf files, provided shell execution is in effect for this
        ' StartInfo.
        Dim p As New Process
        With p.StartInfo

            .FileName = fileName

            .CreateNoWindow = True
        End With

        ' Label 99 is the target of every early exit. The method ends there, so any message put in
        ' errstr before a jump stays local.
        p.Start()
99:

    End Sub


End Class
