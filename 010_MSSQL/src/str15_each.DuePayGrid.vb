' Renders a fee-and-payment statement block into an iTextSharp PDF document as one borderless
' two-column outer table that holds four nested tables. The first row pairs the fee breakdown from
' dtd with payment rows 41-duecont through 44 of dt. The second row pairs the earlier payment rows
' 0 through 40-duecont, under a heading, with rows 45 onward plus a totals line. In the fee table,
' each row's colour and border depend on its label text, and blank rows pad the last table by an
' amount worked out from duecont and paycont. The caller must pass a dt that has a row at every
' index these ranges reach.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.rtf
Partial Public Class str15_each
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The untyped parameters are late-bound Objects, and duecont and paycont are used as numbers.
    ''' dt needs at least 45 rows plus a row at index paycont (or 45 when paycont is below 45) that
    ''' holds the totals in columns 4 and 5.
    ''' </summary>
    Private Sub fillduepay1(ByRef doc1, ByRef writer, ByRef dtd, ByVal duecont, ByVal paycont, ByRef dt)
        Dim i As Object, j As Int32, k As Object, n As Int16
        ' The cell is only a placeholder, because every branch below replaces it with a new
        ' PdfPCell before it is added.
        Dim cell As Object = New PdfPCell(New Phrase(" ", FontFactory.GetFont("calibri", 11, iTextSharp.text.Font.BOLD, New Color(196, 23, 27))))
        Dim mtxt As Object, rowtot As Object
        ' Each nested table added to this outer table fills one of its two columns, so the four
        ' added below form two complete rows.
        Dim mytabletop As Object = New PdfPTable(2)
        mytabletop.SetTotalWidth(New Integer() {50, 50})
        mytabletop.WidthPercentage = 90
        mytabletop.SpacingBefore = 5
        mytabletop.SpacingAfter = 5
        ' The default cell wraps each nested table, so zero borders here keep the outer grid
        ' invisible.
        mytabletop.DefaultCell.Border = 0
        mytabletop.DefaultCell.BorderWidth = 0
        '-----------
        Dim tb As Object = New PdfPTable(2)
        ' The label column gets three times the width of the amount column.
        tb.SetTotalWidth(New Integer() {75, 25})
        tb.WidthPercentage = 100
        tb.SpacingBefore = 5
        tb.SpacingAfter = 5
        '-----creating fee table column heading------
        mtxt = {"Particulars of Fee", "Amount"}
        '---path below for total fee---
        If dtd.Rows.Count > 0 Then
            For i = 0 To mtxt.Length - 1
                cell = New PdfPCell(New Phrase(mtxt(i), FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                cell.Border = 1
                cell.BorderWidth = 0.25
                cell.BorderWidthBottom = 0.25
                cell.BorderWidthRight = 0.25
                cell.BorderWidthLeft = 0.25
                cell.HorizontalAlignment = 1
                tb.AddCell(cell)
            Next
            '---printing each fee separately---
            For i = 0 To dtd.Rows.Count - 1
                k = 0
                ' The tests run in this order, so a label containing both "Grand" and "Total" gets
                ' class 1. For example, "Grand Total" is black (1), "Sub Total" is dark grey (2),
                ' "Discount 10%" is red (3), and any other label is blue (4).
                If InStr(dtd.Rows(i)(0).ToString, "Grand") > 0 Then
                    cell = New PdfPCell(New Phrase(dtd.Rows(i)(0).ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                    k = 1
                Else
                    If InStr(dtd.Rows(i)(0).ToString, "Total") > 0 Then
                        cell = New PdfPCell(New Phrase(dtd.Rows(i)(0).ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                        k = 2
                    Else
                        If InStr(dtd.Rows(i)(0).ToString, "%") > 0 Then
                            cell = New PdfPCell(New Phrase(dtd.Rows(i)(0).ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.RED)))
                            k = 3
                        Else
                            cell = New PdfPCell(New Phrase(dtd.Rows(i)(0).ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.BLUE)))
                            k = 4
                        End If
                    End If
                End If

                ' Classes 1 and 2 get a full box, while itemised rows have zero top and bottom
                ' widths so consecutive fee lines read as one continuous column between totals.
                If k = 1 Or k = 2 Then 'for total fee editing 
                    cell.Border = 1
                    cell.BorderWidth = 0.25
                    cell.BorderWidthBottom = 0.25
                    cell.BorderWidthRight = 0.25
                    cell.BorderWidthLeft = 0.25
                    cell.HorizontalAlignment = 0
                Else
                    cell.Border = 1
                    cell.BorderWidth = 0.25
                    cell.BorderWidthBottom = 0
                    cell.BorderWidthTop = 0
                    cell.BorderWidthRight = 0.25
                    cell.BorderWidthLeft = 0.25
                    cell.HorizontalAlignment = 0
                End If
                tb.AddCell(cell)
                ' The amount cell reuses k, so its colour always matches its label in the same
                ' row.
                If k = 1 Then
                    cell = New PdfPCell(New Phrase(dtd.Rows(i)(1).ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                ElseIf k = 2 Then
                    cell = New PdfPCell(New Phrase(dtd.Rows(i)(1).ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                ElseIf k = 3 Then
                    cell = New PdfPCell(New Phrase(dtd.Rows(i)(1).ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.RED)))
                Else
                    cell = New PdfPCell(New Phrase(dtd.Rows(i)(1).ToString, FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, Color.BLUE)))
                End If
                If k = 1 Or k = 2 Then
                    cell.Border = 1
                    cell.BorderWidth = 0.25
                    cell.BorderWidthBottom = 0.25
                    cell.BorderWidthRight = 0.25
                    cell.BorderWidthLeft = 0.25
                    cell.HorizontalAlignment = 2
                Else
                    cell.Border = 1
                    cell.BorderWidth = 0.25
                    cell.BorderWidthBottom = 0
                    cell.BorderWidthTop = 0
                    cell.BorderWidthRight = 0.25
                    ' The left width is zero because the label cell beside it already draws that
                    ' edge.
                    cell.BorderWidthLeft = 0
                    cell.HorizontalAlignment = 2
                End If
                tb.AddCell(cell)
            Next
        End If
        ' The fee table becomes the top-left cell of the outer table.
        mytabletop.AddCell(tb)
        '----------------for second table-----------------------
        Dim myt2 As Object = New PdfPTable(6)
        myt2.SetTotalWidth(New Integer() {10, 10, 15, 15, 35, 15})
        myt2.WidthPercentage = 100
        myt2.SpacingBefore = 5
        myt2.SpacingAfter = 5
        rowtot = {"S.No", "Mode", "Dated", "Inst. No", "Bank", "Amount"}
        Dim coladd As Object = paycont - duecont
        ' With duecont = 38, the range starts at 3 and covers rows 3 to 44, while duecont of 41 or
        ' more clamps the start to 0, giving all 45 rows. This table gets no heading row.
        For i = Math.Max(0, CInt((40 - duecont) + 1)) To 44
            For j = 0 To rowtot.Length - 1
                ' All three branches build the same 6-point dark-grey text, and only the alignment
                ' set below varies by column.
                If j = 5 Then
                    cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                Else
                    If j = 4 Then
                        cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                    Else
                        cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                    End If
                End If
                cell.Border = 1
                cell.BorderWidth = 0.25
                cell.BorderWidthBottom = 0.25
                cell.BorderWidthRight = 0.25
                cell.BorderWidthLeft = 0.25
                ' The amount column is right-aligned, the bank column is left-aligned, and the
                ' rest are centred.
                If j = 5 Then
                    cell.HorizontalAlignment = 2
                ElseIf j = 4 Then
                    cell.HorizontalAlignment = 0
                Else
                    cell.HorizontalAlignment = 1
                End If
                myt2.AddCell(cell)
            Next
        Next
        ' This table fills the top-right cell and completes the outer table's first row.
        mytabletop.AddCell(myt2)
        '--------------------for previous adv received-----------------
        Dim myt0 As Object = New PdfPTable(6)
        myt0.SetTotalWidth(New Integer() {10, 10, 15, 15, 35, 15})
        myt0.WidthPercentage = 100
        myt0.SpacingBefore = 5
        myt0.SpacingAfter = 5
        ' The heading row comes from the same six captions in rowtot.
        For i = 0 To rowtot.Length - 1
            cell = New PdfPCell(New Phrase(rowtot(i), FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
            cell.Border = 1
            cell.BorderWidth = 0.25
            cell.BorderWidthBottom = 0.25
            cell.BorderWidthRight = 0.25
            cell.BorderWidthLeft = 0.25
            cell.HorizontalAlignment = 1
            myt0.AddCell(cell)
        Next

        ' This covers the rows before myt2's start, so for any duecont of 0 or more the two tables
        ' list rows 0 to 44 exactly once. With duecont = 38 it prints rows 0, 1 and 2, and for
        ' duecont above 40 the range is empty and only the heading appears.
        For i = 0 To 40 - duecont
            For j = 0 To rowtot.Length - 1
                If j = 5 Then
                    cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                ElseIf j = 4 Then
                    cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                Else
                    cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                End If
                cell.Border = 1
                cell.BorderWidth = 0.25
                cell.BorderWidthBottom = 0.25
                cell.BorderWidthRight = 0.25
                cell.BorderWidthLeft = 0.25
                If j = 5 Then
                    cell.HorizontalAlignment = 2
                ElseIf j = 4 Then
                    cell.HorizontalAlignment = 0
                Else
                    cell.HorizontalAlignment = 1
                End If

                myt0.AddCell(cell)
            Next
        Next
        ' This table fills the bottom-left cell.
        mytabletop.AddCell(myt0)
        Dim myt As Object = New PdfPTable(6)
        myt.SetTotalWidth(New Integer() {10, 10, 15, 15, 35, 15})
        myt.WidthPercentage = 100
        myt.SpacingBefore = 5
        myt.SpacingAfter = 5
        ' This range is empty when paycont is 45 or less.
        For i = 45 To paycont - 1
            For j = 0 To rowtot.Length - 1
                If j = 5 Then
                    cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                ElseIf j = 4 Then
                    cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                Else
                    cell = New PdfPCell(New Phrase(dt.Rows(i)(j).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.DARK_GRAY)))
                End If

                cell.Border = 1
                cell.BorderWidth = 0.25
                cell.BorderWidthBottom = 0.25
                cell.BorderWidthRight = 0.25
                cell.BorderWidthLeft = 0.25
                If j = 5 Then
                    cell.HorizontalAlignment = 2
                ElseIf j = 4 Then
                    cell.HorizontalAlignment = 0
                Else
                    cell.HorizontalAlignment = 1
                End If

                myt.AddCell(cell)

            Next
        Next
        '---checking and appending to fee total and add. payment amount total---
        cell = New PdfPCell(New Phrase(dt.Rows(i)(4).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.BLUE)))
        ' After the loop, i holds paycont, or 45 if the loop never ran, so the cell built just
        ' above reads column 4 of that row. Spanning five columns lays that text under S.No
        ' through Bank, with column 5 beside it.
        cell.Colspan = 5
        cell.Border = 1
        cell.BorderWidth = 0.25
        cell.BorderWidthBottom = 0.25
        cell.BorderWidthRight = 0.25
        cell.BorderWidthLeft = 0.25
        cell.HorizontalAlignment = 2
        myt.AddCell(cell)

        ' The total amount sits alone in the sixth column, right-aligned to line up with the
        ' payment amounts above.
        cell = New PdfPCell(New Phrase(dt.Rows(i)(5).ToString, FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.BLUE)))
        cell.Border = 1
        cell.BorderWidth = 0.25
        cell.BorderWidthBottom = 0.25
        cell.BorderWidthRight = 0.25
        cell.BorderWidthLeft = 0.25
        cell.HorizontalAlignment = 2
        myt.AddCell(cell)

        ' The loop adds 80 - duecont - paycont blank rows and none when abc exceeds abcd. For
        ' example, duecont = 30 and paycont = 47 give n from 4 to 6, which is three rows. Values
        ' outside the Int16 range raise an overflow on conversion.
        Dim abc As Int16 = paycont - 43
        Dim abcd As Int16 = 36 - duecont
        For n = abc To abcd
            cell = New PdfPCell(New Phrase(" ", FontFactory.GetFont("calibri", 6, iTextSharp.text.Font.NORMAL, Color.BLUE)))
            ' A colspan of 6 makes each blank cell a whole row, and zero borders keep it
            ' invisible.
            cell.Colspan = 6
            cell.Border = 0
            cell.BorderWidth = 0
            cell.BorderWidthBottom = 0
            cell.BorderWidthRight = 0
            cell.BorderWidthLeft = 0
            cell.HorizontalAlignment = 2
            myt.AddCell(cell)
        Next

        ' This table fills the bottom-right cell and completes the outer table's second row.
        mytabletop.AddCell(myt)


        ' The block is added in one call, so nothing reaches doc1 if any earlier row index is
        ' missing and throws.
        doc1.Add(mytabletop)
    End Sub
End Class
