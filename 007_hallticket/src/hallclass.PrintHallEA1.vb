Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class hallclass
    ''' <summary>
    ''' Builds one copy of the hall ticket and tax invoice for a registration number into the shared
    ''' supertable field. It never touches a Document or writer. printhallea calls it once per page
    ''' and adds supertable to its own document straight after each call, so each call must replace
    ''' supertable rather than append to it. The page heading depends on the shared pageno value,
    ''' which printhallea raises between its two calls. Two database reads feed it: the f_hallticket
    ''' row and the sp_getonlineac1 result. If either returns no row, the method throws
    ''' InvalidOperationException instead of returning.
    ''' </summary>
    Public Sub printhallea1(ByVal regno As String)
        Dim ds As DataSet
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim con As SqlConnection
        Dim sql As String
        Dim msg As String = ""
        ' Opening and closing the connection makes an unreachable server or a bad connection
        ' string throw here, before any query runs or any table is built.
        con = New SqlConnection(CNS)
        con.Open()
        con.Close()
        dt = New DataTable
        ds = New DataSet
        sql = "select * from f_hallticket (@regno)"
        ' The adapter is given the connection string, not con, so Fill opens and closes a
        ' connection of its own.
        da = New SqlDataAdapter(sql, CNS)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.CommandTimeout = 500
        ' If(regno, "") sends an empty string when regno is Nothing, so the parameter always
        ' carries a value. A value with no match yields no row and reaches the throw below.
        da.SelectCommand.Parameters.AddWithValue("@regno", If(regno, ""))
        da.Fill(dt)
        ' Only row 0 is read anywhere below, so any further rows are ignored. With no row, the
        ' exception leaves before supertable is replaced. printhallea does not catch it, so it
        ' reaches printhallea's caller while that method's document is still open.
        If dt.Rows.Count = 0 Then
            msg = "Details not available."
            Throw New InvalidOperationException(msg)
        Else
            Dim doc As New Document(PageSize.A4, 10, 10, 5, 5)
            ' A fresh one-column, full-width table replaces the previous copy. Every block below
            ' is wrapped in a cell of this table, so the blocks stack top to bottom in the order
            ' they are added.
            supertable = New PdfPTable(1)
            supertable.WidthPercentage = 100

            Dim table As PdfPTable
            Dim cell As PdfPCell
            Dim table_1 As PdfPTable
            Dim table_2 As PdfPTable
            Dim table_3 As PdfPTable
            Dim cell_3 As PdfPCell
            Dim cell_4 As PdfPCell
            Dim cell_5 As PdfPCell
            Dim table_4 As PdfPTable
            Dim cell_6 As PdfPCell
            Dim cell_7 As PdfPCell
            Dim cell_8 As PdfPCell
            Dim table_5 As PdfPTable
            Dim cell_9 As PdfPCell
            Dim cell_10 As PdfPCell
            Dim cell_13 As PdfPCell
            Dim phrase1 As Phrase
            Dim phrase2 As Phrase
            ' Addimagefl receives supertable before any other cell is added, so whatever it adds
            ' comes first in the copy.
            Addimagefl(supertable)
            phrase2 = New Phrase(dt.Rows(0)("rcname").ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = Rectangle.TOP_BORDER
            cell_4.BorderWidthBottom = 0.0F
            cell_4.BorderWidthTop = 0.0F
            cell_4.BorderWidthLeft = 1.0F
            cell_4.BorderWidthRight = 1.0F
            cell_4.BorderWidth = 1.0F
            cell_4.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell_4)

            ' The notice is set in the same red (196, 23, 27) as the invoice heading below and is
            ' justified across the cell.
            phrase2 = New Phrase("Please take 2 printouts of this hallticket and paste your recent passport size colored photograph on both the copies. Submit one copy to the examination controller during the test and get the 2nd copy validated by the examination controller. Student will not be allowed to write the examination without 2 copies and photographs on both copies.", FontFactory.GetFont("calibri", 8, Font.NORMAL, New iTextSharp.text.Color(196, 23, 27)))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = Rectangle.TOP_BORDER
            cell_4.BorderWidthBottom = 0.0F
            cell_4.BorderWidthTop = 0.0F
            cell_4.BorderWidthLeft = 1.0F
            cell_4.BorderWidthRight = 1.0F
            cell_4.BorderWidth = 1.0F
            cell_4.HorizontalAlignment = Element.ALIGN_JUSTIFIED
            supertable.AddCell(cell_4)

            phrase1 = New Phrase
            cell = New PdfPCell

            ' pageno 0 gives "Original", 1 gives "Triplicate", and any other value leaves the
            ' heading empty. printhallea adds 1 between its two calls, so the pair reads Original
            ' then Triplicate only when pageno is 0 before the first call. Nothing here resets it.
            Dim sptr As String = ""
            If pageno = 0 Then
                sptr = "Tax Invoice (Original)"
            ElseIf pageno = 1 Then
                sptr = "Tax Invoice (Triplicate)"
            End If
            phrase1 = New Phrase(sptr, FontFactory.GetFont("calibri", 11, Font.BOLD, New iTextSharp.text.Color(196, 23, 27)))
            cell = New PdfPCell(phrase1)
            ' Zero top and bottom widths with 1-point sides make the stacked supertable cells read
            ' as one continuous frame. Only the last block added, at the end of this method, gives
            ' its bottom a width to close it.
            cell.BorderWidthBottom = 0.0F
            cell.BorderWidthTop = 0.0F
            cell.BorderWidthLeft = 1.0F
            cell.BorderWidthRight = 1.0F
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell)

            'first table
            table = New PdfPTable(4)
            ' The eight cells below fill two rows of four: GSTIN, blank, invoice date, blank, then
            ' student name, blank, invoice number, blank. The widths are relative, 35:4:30:31 out
            ' of 100, so the narrow blank column only spaces the pairs. Adding or removing one
            ' cell shifts every later cell by a column.
            table.SetTotalWidth(New Single() {35, 4, 30, 31})
            table.DefaultCell.BorderWidth = 0
            table.DefaultCell.Border = 0
            ' GSTIN comes from strno. The invoice date comes from dateregd, the same column that
            ' later fills Registration Time in the details list.
            phrase2 = New Phrase("GSTIN : " & dt.Rows(0)("strno").ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            ' SetLeading(10, 0) fixes the line spacing at 10 points whatever the font size,
            ' because the multiplied part is 0 times the font size.
            cell_4.SetLeading(10.0F, 0.0F)
            table.AddCell(cell_4)
            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10.0F, 0.0F)
            table.AddCell(cell_4)
            phrase2 = New Phrase("Invoice Date : " & dt.Rows(0)("dateregd").ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10.0F, 0.0F)
            table.AddCell(cell_4)
            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10.0F, 0.0F)
            table.AddCell(cell_4)
            phrase2 = New Phrase(dt.Rows(0)("cname").ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10.0F, 0.0F)
            table.AddCell(cell_4)
            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10.0F, 0.0F)
            table.AddCell(cell_4)
            ' ackno is read only here, as the invoice number.
            phrase2 = New Phrase("Invoice No. : " & dt.Rows(0)("ackno").ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10.0F, 0.0F)
            table.AddCell(cell_4)
            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10.0F, 0.0F)
            table.AddCell(cell_4)
            table.SpacingAfter = 0.0F
            cell = New PdfPCell(table)
            cell.BorderWidthBottom = 0.0F
            cell.BorderWidthTop = 0.0F
            cell.BorderWidthLeft = 1.0F
            cell.BorderWidthRight = 1.0F
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell)

            'second table
            Dim table1 As PdfPTable
            Dim cell2 As PdfPCell
            table1 = New PdfPTable(3)
            ' There is one row of three: the address in the wide 70 column and two empty cells
            ' that complete the row.
            table1.SetTotalWidth(New Single() {70, 4, 26})
            table1.DefaultCell.BorderWidth = 0
            table1.DefaultCell.Border = 0
            table1.SpacingBefore = 0.0F
            phrase2 = New Phrase(dt.Rows(0)("taddress").ToString(), FontFactory.GetFont("calibri", 9, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell2 = New PdfPCell(phrase2)
            cell2.Border = 0
            cell2.HorizontalAlignment = Element.ALIGN_LEFT
            ' The leading here is 10 plus 1.1 times the font size, so a wrapped 9 pt address gets
            ' 10 + 9.9 = 19.9 points between lines.
            cell2.SetLeading(10, 1.1F)
            table1.AddCell(cell2)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 9, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell2 = New PdfPCell(phrase2)
            cell2.Border = 0
            cell2.HorizontalAlignment = Element.ALIGN_LEFT
            cell2.SetLeading(10, 1.1F)
            table1.AddCell(cell2)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 9, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell2 = New PdfPCell(phrase2)
            cell2.Border = 0
            cell2.HorizontalAlignment = Element.ALIGN_LEFT
            cell2.SetLeading(10, 1.1F)
            table1.AddCell(cell2)

            table1.SpacingAfter = 0.0F
            cell = New PdfPCell(table1)
            cell.BorderWidthBottom = 0.0F
            cell.BorderWidthTop = 0.0F
            cell.BorderWidthLeft = 1.0F
            cell.BorderWidthRight = 1.0F
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell)

            'third table
            table_1 = New PdfPTable(3)
            ' Each row here has three cells: description, amount (right-aligned) and an empty
            ' 30-wide column. The header, the fee, the optional tax rows, the total, the payment
            ' mode and the reverse-charge line all follow that pattern. Any new row needs all
            ' three cells, or the rest of the block slides sideways.
            table_1.SetTotalWidth(New Single() {50, 20, 30})
            table_1.DefaultCell.BorderWidth = 0
            table_1.DefaultCell.Border = 0
            table_1.SpacingBefore = 0.0F

            phrase2 = New Phrase("Description", FontFactory.GetFont("calibri", 10, Font.BOLD, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            phrase2 = New Phrase("Amount      ", FontFactory.GetFont("calibri", 10, Font.BOLD, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_RIGHT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.BOLD, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            ' tcsname is appended straight after the hyphen, with no space between them.
            phrase2 = New Phrase("Registration Fee - HSN 9992 Place of supply -" & dt.Rows(0)("tcsname").ToString(), FontFactory.GetFont("calibri", 9, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            ' feepart is printed as stored, without the two-place rounding that the tax and total
            ' amounts below get.
            phrase2 = New Phrase(dt.Rows(0)("feepart").ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_RIGHT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            ' InStr is 1-based and returns 0 when the text is absent, so > 0 means taxstatus
            ' contains "CGST" anywhere. The four checks are independent. A taxstatus holding both
            ' CGST and SGST adds both rows, and one holding none of the four adds no tax row.
            If InStr(dt.Rows(0)("taxstatus").ToString(), "CGST") > 0 Then
                phrase2 = New Phrase("CGST @ 9%", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)


                ' The CGST, SGST and UGST rows each show half of taxpart, rounded to two places
                ' with Math.Round's default round-half-to-even rule. A taxpart of 180 gives 90 on
                ' each row. A taxpart of 90.25 gives 45.125, shown as 45.12 on each row. The
                ' percentage in the label is fixed text and is not derived from the amount.
                phrase2 = New Phrase(System.Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_RIGHT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)

                phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)
            End If
            If InStr(dt.Rows(0)("taxstatus").ToString(), "SGST") > 0 Then
                phrase2 = New Phrase("SGST @ 9%", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)


                phrase2 = New Phrase(System.Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_RIGHT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)

                phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)
            End If

            If InStr(dt.Rows(0)("taxstatus").ToString(), "UGST") > 0 Then
                phrase2 = New Phrase("UGST @ 9%", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)


                phrase2 = New Phrase(System.Math.Round(dt.Rows(0)("taxpart") / 2, 2).ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_RIGHT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)

                phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)
            End If
            If InStr(dt.Rows(0)("taxstatus").ToString(), "IGST") > 0 Then
                phrase2 = New Phrase("IGST @ 18%", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)

                ' IGST shows the whole of taxpart rounded to two places, not half of it as the
                ' three rows above do.
                phrase2 = New Phrase(System.Math.Round(dt.Rows(0)("taxpart"), 2).ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_RIGHT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)

                phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
                cell_4 = New PdfPCell(phrase2)
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                cell_4.SetLeading(10, 0.0F)
                table_1.AddCell(cell_4)
            End If

            phrase2 = New Phrase("Total", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            ' The total is testfee rounded to two places. It is read from the row, not summed from
            ' the fee and tax cells above.
            phrase2 = New Phrase(System.Math.Round(dt.Rows(0)("testfee"), 2).ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_RIGHT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            ' The payment mode fills the first column, and the two empty cells that follow
            ' complete the three-cell row.
            phrase2 = New Phrase("Payment Mode : " & dt.Rows(0)("mode").ToString(), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_CENTER
            table_1.AddCell(cell_4)
            table_1.SpacingAfter = 0.0F

            cell_4.SetLeading(10, 0.0F)
            ' The reverse-charge answer is fixed text and is not read from the row.
            phrase2 = New Phrase("Whether Tax is payable under reverse charge : No", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_LEFT
            cell_4.SetLeading(10, 0.0F)
            table_1.AddCell(cell_4)

            phrase2 = New Phrase("", FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_4 = New PdfPCell(phrase2)
            cell_4.Border = 0
            cell_4.HorizontalAlignment = Element.ALIGN_CENTER
            table_1.AddCell(cell_4)
            table_1.SpacingAfter = 0.0F

            cell_4.SetLeading(10, 0.0F)
            ' table_1 is wrapped in a cell with the same side-only frame as the blocks above.
            cell_3 = New PdfPCell(table_1)
            cell_3.BorderWidthBottom = 0.0F
            cell_3.BorderWidthTop = 0.0F
            cell_3.BorderWidthLeft = 1.0F
            cell_3.BorderWidthRight = 1.0F
            cell_3.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell_3)


            'forth table
            table_3 = New PdfPTable(2)
            table_3.SetTotalWidth(New Single() {20, 80})
            ' colarr and vals are matched by index and hold one entry each, so the loop below
            ' draws a single label/value row. A new label needs a value at the same index.
            Dim colarr() As String = {"Registration number"}
            ' regno needs at least 19 characters, or Substring throws ArgumentOutOfRangeException.
            ' The first 19 are split 4, 5, 6 and 4 with spaces between, and any characters after
            ' them are not printed.
            Dim vals() As String = {dt.Rows(0)("regno").ToString().Substring(0, 4) & " " & dt.Rows(0)("regno").ToString().Substring(4, 5) & " " & dt.Rows(0)("regno").ToString().Substring(9, 6) & " " & dt.Rows(0)("regno").ToString().Substring(15, 4)}
            Dim i As Integer
            For i = 0 To colarr.Length - 1
                cell_4 = New PdfPCell(New Phrase(colarr(i), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK)))
                cell_4.Border = 0
                cell_4.HorizontalAlignment = Element.ALIGN_LEFT
                table_3.AddCell(cell_4)

                ' The value is 12 pt bold beside a 10 pt label, so it stands out in the row.
                cell_5 = New PdfPCell(New Phrase(vals(i), FontFactory.GetFont("calibri", 12, Font.BOLD, iTextSharp.text.Color.BLACK)))
                cell_5.HorizontalAlignment = Element.ALIGN_LEFT
                cell_5.Border = 0
                table_3.AddCell(cell_5)
            Next
            cell_3 = New PdfPCell(table_3)
            cell_3.BorderWidthBottom = 0.0F
            cell_3.BorderWidthTop = 0.0F
            cell_3.BorderWidthLeft = 1.0F
            cell_3.BorderWidthRight = 1.0F
            cell_3.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell_3)

            ' table one
            Dim colarr1() As String = {"Name of the Student", "Address", "SID", "UserName", "Password", "Profile Status", "E-Mail ID", "Program Opted for", "Test Centre", "Studycentre Opted", "Test Date", "Exam Schedule", "Reporting Time", "Type of Test", "Registration Time", "Controlling SOLRENOR Centre", "Sample Papers ", "OMR sheet numbers", "", "", "", "", "Remarks"}
            Dim valss1(colarr1.Length - 1) As String
            valss1(0) = dt.Rows(0)("cname").ToString
            valss1(1) = dt.Rows(0)("taddress").ToString
            valss1(2) = dt.Rows(0)("tsid").ToString
            Dim dtoa As New DataTable
            Dim cmdoa As SqlCommand
            Dim prmoa As SqlParameter
            ' The procedure receives the registration number as read back from the f_hallticket
            ' row, not the regno argument. It is sent as an NVarChar of up to 20 characters.
            cmdoa = New SqlCommand("sp_getonlineac1")
            cmdoa.CommandType = CommandType.StoredProcedure
            cmdoa.Parameters.Clear()
            prmoa = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
            prmoa.Direction = ParameterDirection.Input
            prmoa.Value = dt.Rows(0)("regno").ToString
            cmdoa.Parameters.Add(prmoa)
            da = New SqlDataAdapter(cmdoa)
            cmdoa.Connection = OpenConnection4()
            da.Fill(dtoa)
            ' The procedure's first three columns are read by position, as user name, password and
            ' profile status, into indexes 3 to 5. Their column names do not matter, but their
            ' order does.
            If dtoa.Rows.Count > 0 Then
                valss1(3) = dtoa.Rows(0).Item(0).ToString
                valss1(4) = dtoa.Rows(0).Item(1).ToString
                valss1(5) = dtoa.Rows(0).Item(2).ToString
            Else
                valss1(3) = ""
                valss1(4) = ""
                valss1(5) = ""
                ' With no account row the method throws after supertable already holds the blocks
                ' added above, so that table is left half built. printhallea does not catch the
                ' exception.
                msg = "Online A/C details Error"
                Throw New InvalidOperationException(msg)
            End If
            valss1(6) = dt.Rows(0)("mailid").ToString
            valss1(7) = dt.Rows(0)("pname").ToString
            valss1(8) = dt.Rows(0)("tcname").ToString
            valss1(9) = dt.Rows(0)("sscentre").ToString
            valss1(10) = dt.Rows(0)("tdate").ToString
            valss1(11) = dt.Rows(0)("testplan").ToString
            ' The reporting time here and the OMR note at index 17 are fixed text, not read from
            ' the row.
            valss1(12) = "45 Minutes Before The First Examination"
            valss1(13) = dt.Rows(0)("testtype").ToString
            valss1(14) = dt.Rows(0)("dateregd").ToString

            valss1(15) = dt.Rows(0)("ccname").ToString
            valss1(16) = dt.Rows(0)("samplelink").ToString
            valss1(17) = "Please make a note of your OMR number(s) given to you during the test"
            ' The run of spaces places "Session 2" to the right of "Session 1" within the value
            ' column.
            valss1(18) = " Session 1                                        Session 2"
            valss1(19) = ""
            valss1(20) = ""
            valss1(21) = ""
            valss1(22) = dt.Rows(0)("hmessage").ToString

            table_4 = New PdfPTable(2)
            table_4.SetTotalWidth(New Single() {20, 80})
            Dim j As Integer = 0

            ' Without hmessage the loop bound is 21, so the Remarks label at index 22 is not
            ' drawn. With a message the bound is 22, and all 23 rows print.
            If Not dt.Rows(0)("hmessage").ToString = "" Then
                j = colarr1.Length - 1
            Else
                j = colarr1.Length - 2
            End If
            Dim p As Integer
            For p = 0 To j
                cell_6 = New PdfPCell(New Phrase(colarr1(p), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK)))
                cell_6.Border = 0
                cell_6.HorizontalAlignment = Element.ALIGN_LEFT
                table_4.AddCell(cell_6)

                cell_7 = New PdfPCell(New Phrase(valss1(p), FontFactory.GetFont("calibri", 10, Font.NORMAL, iTextSharp.text.Color.BLACK)))
                cell_7.HorizontalAlignment = Element.ALIGN_LEFT
                cell_7.Border = 0
                table_4.AddCell(cell_7)

            Next
            cell_3 = New PdfPCell(table_4)
            cell_3.BorderWidthBottom = 0.0F
            cell_3.BorderWidthTop = 0.0F
            cell_3.BorderWidthLeft = 1.0F
            cell_3.BorderWidthRight = 1.0F
            cell_3.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell_3)

            'fourth
            table_5 = New PdfPTable(1)
            ' The heading sits in its own single-cell table and framed cell, between the details
            ' list and the lettered instructions.
            phrase2 = New Phrase("Important Instructions", FontFactory.GetFont("calibri", 8, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_8 = New PdfPCell(phrase2)
            cell_8.HorizontalAlignment = Element.ALIGN_LEFT
            cell_8.HorizontalAlignment = Element.ALIGN_LEFT
            cell_8.Border = 0
            table_5.AddCell(cell_8)

            cell_3 = New PdfPCell(table_5)
            cell_3.BorderWidthBottom = 0.0F
            cell_3.BorderWidthTop = 0.0F
            cell_3.BorderWidthLeft = 1.0F
            cell_3.BorderWidthRight = 1.0F
            cell_3.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell_3)

            'table
            Dim numcolarr() As String = {"a)", "b)", "c)", "d)", "e)", "f)", "g)", "h)", "i)", ""}
            ' numcolarr and numvals must stay the same length, because the loop below runs over
            ' numcolarr's length and indexes both. The tenth pair is blank and adds an empty
            ' spacer row.
            Dim numvals() As String = {"", "", "", "", "", "", "", "", "", ""}
            numvals(0) = "Please keep this validated Hall Ticket safe and produce it at the time of taking admission / claiming scholarship. If this Hall Ticket is lost / stolen / damaged, you will not be able to claim any of the benefits attached with the test."
            numvals(1) = "Test Dates, Examination centre etc. cannot be changed after the registration."
            numvals(2) = "Students will not be allowed to enter the examination hall after 15 min of the starting of the exam and will not be allowed to leave the examination hall before the completion of the exam."
            numvals(3) = "During the examination you will be given an OMR (Optical Mark Recognition) sheet having bubbles to be darkened. Please carry multiple HB pencils, good quality eraser and sharpener. Please also carry a blue / black pen to fill other information during the examination. Download an Introduction to OMR sheets from http://www.solrenor.example/fillomr.pdf"
            numvals(4) = "This Hall ticket is Non refundable, Non Transferable, and Non Renewable and is to be presented in each test for verification."
            numvals(5) = "Calculator in any form / slide rule / long sheets etc. will not be permitted during the examination."
            numvals(6) = "Mobile Phones are not allowed inside the examination hall."
            numvals(7) = "Adoption of any unfair means will render the applicant liable for cancellation of his/ her candidature."
            numvals(8) = "The validity of this hall ticket is subject to realisation of payment."
            ' table_4 is reassigned only after the earlier table_4 was wrapped in a cell and
            ' added, so reusing the variable leaves that block as it was.
            table_4 = New PdfPTable(2)
            ' A 5:95 split keeps the item letters in a narrow centred column and gives the
            ' instruction text the rest of the width.
            table_4.SetTotalWidth(New Single() {5, 95})
            Dim k As Integer
            For k = 0 To numcolarr.Length - 1
                cell_9 = New PdfPCell(New Phrase(numcolarr(k), FontFactory.GetFont("calibri", 8, Font.ITALIC, iTextSharp.text.Color.BLACK)))
                cell_9.Border = 0
                cell_9.HorizontalAlignment = Element.ALIGN_CENTER
                table_4.AddCell(cell_9)
                cell_10 = New PdfPCell(New Phrase(numvals(k), FontFactory.GetFont("calibri", 8, Font.NORMAL, iTextSharp.text.Color.BLACK)))
                cell_10.HorizontalAlignment = Element.ALIGN_LEFT
                ' The second assignment wins, so the instruction text is justified rather than
                ' left-aligned.
                cell_10.HorizontalAlignment = Element.ALIGN_JUSTIFIED
                cell_10.Border = 0
                table_4.AddCell(cell_10)
            Next
            cell_3 = New PdfPCell(table_4)
            cell_3.BorderWidthBottom = 0.0F
            cell_3.BorderWidthTop = 0.0F
            cell_3.BorderWidthLeft = 1.0F
            cell_3.BorderWidthRight = 1.0F
            cell_3.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell_3)

            'fifth table
            table_2 = New PdfPTable(1)
            ' The terms paragraph and the signature line below are two rows of one single-column
            ' table. The signature captions are spaced with literal spaces, so changing the font
            ' size moves them relative to one another.
            phrase2 = New Phrase("By writing this test you agree to the terms and conditions of the online / offline registration available on SOLRENOR website and brochure. The registered office of SOLRENOR is in New Delhi and all disputes, if any, would be vested in the courts of Delhi / New Delhi only." & Chr(13) & Chr(13) & Chr(13) & Chr(13), FontFactory.GetFont("calibri", 8, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_13 = New PdfPCell(phrase2)
            cell_13.HorizontalAlignment = Element.ALIGN_LEFT
            cell_13.HorizontalAlignment = Element.ALIGN_JUSTIFIED
            cell_13.Border = 0
            table_2.AddCell(cell_13)
            phrase2 = New Phrase(Chr(13) & "Date                          Place                                        Signature of the Student                                                Signature of the Parent/Guardian" & Chr(13) & Chr(13), FontFactory.GetFont("calibri", 8, Font.NORMAL, iTextSharp.text.Color.BLACK))
            cell_13 = New PdfPCell(phrase2)
            cell_13.HorizontalAlignment = Element.ALIGN_LEFT
            cell_13.HorizontalAlignment = Element.ALIGN_JUSTIFIED
            cell_13.Border = 0
            table_2.AddCell(cell_13)

            cell_3 = New PdfPCell(table_2)
            ' This is the last block and the only one given a bottom width, so it closes the frame
            ' that the side-only cells above leave open.
            cell_3.BorderWidthBottom = 1.0F
            cell_3.BorderWidthTop = 0.0F
            cell_3.BorderWidthLeft = 1.0F
            cell_3.BorderWidthRight = 1.0F
            cell_3.HorizontalAlignment = Element.ALIGN_CENTER
            supertable.AddCell(cell_3)
        End If
    End Sub

End Class
