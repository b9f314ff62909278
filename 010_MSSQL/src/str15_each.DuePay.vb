' Draws a fee-and-payment block into an iTextSharp PDF document. fillduepay builds a borderless
' two-column outer table: its left cell holds a fee table filled from dtd, and its right cell
' holds a payment table filled from dt, whose last row is drawn as a total line. Each fee row
' takes its colour and borders from the text of its first column. Blank rows sized from duecont
' and paycont are added to whichever table is shorter, so the two nested tables end at a similar
' height. The finished outer table is added to doc1 in one call.
Partial Class str15_each
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' dtd, dt and the other untyped parameters are late-bound. dtd needs a label in column 0 and
    ''' an amount in column 1, and dt needs six columns, so a missing column fails only at run time.
    ''' duecont and paycont are only compared with each other to size the padding; they are never
    ''' checked against the row counts.
    ''' </summary>
    Private Sub fillduepay(ByRef doc1, ByRef writer, ByRef dtd, ByVal duecont, ByVal paycont, ByRef dt)
        Dim cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(" ", iTextSharp.text.FontFactory.GetFont("calibri", 11, iTextSharp.text.Font.BOLD, New iTextSharp.text.Color(196, 23, 27))))
        ' Widths 40 and 60 set the split between the fee side and the payment side within 90% of
        ' the page width, because the table width is not locked.
        Dim fftable = New iTextSharp.text.pdf.PdfPTable(2)
        fftable.SetTotalWidth(New Single() {40, 60})
        fftable.WidthPercentage = 90
        fftable.SpacingBefore = 5
        fftable.SpacingAfter = 5
        ' AddCell(PdfPTable) wraps each nested table in a copy of DefaultCell, so zero borders
        ' here keep the two inner tables unframed.
        fftable.DefaultCell.Border = 0
        fftable.DefaultCell.BorderWidth = 0

        ' Fee table with the label column three times as wide as the amount column.
        Dim ftable = New iTextSharp.text.pdf.PdfPTable(2)
        ftable.SetTotalWidth(New Single() {75, 25})
        ftable.WidthPercentage = 100
        ftable.SpacingBefore = 5
        ftable.SpacingAfter = 5
        Dim H
        Dim hh
        Dim chk
        Dim c
        H = {"Particulars of Fee", "Amount"}
        ' When dtd is empty not even the headings are drawn, but padding rows may still be added
        ' and the empty table is still nested.
        If dtd.Rows.Count > 0 Then
            For c = 0 To H.Length - 1
                cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(H(c), iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.DARK_GRAY)))

                cell1.Border = 1
                cell1.BorderWidth = 0.25
                cell1.BorderWidthBottom = 0.25
                cell1.BorderWidthRight = 0.25
                cell1.BorderWidthLeft = 0.25
                cell1.HorizontalAlignment = 1
                ftable.AddCell(cell1)
            Next
            For c = 0 To dtd.Rows.Count - 1
                chk = 0
                ' The tests are ordered: a label such as "Grand Total" contains both words, and
                ' checking "Grand" first makes it black instead of dark grey. chk keeps the chosen
                ' category so the amount cell below can match the label cell's colour and borders.
                If (InStr(dtd.Rows(c).Item(0).ToString, "Grand") > 0) Then
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dtd.Rows(c).Item(0).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))

                    chk = 1
                ElseIf (InStr(dtd.Rows(c).Item(0).ToString, "Total") > 0) Then
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dtd.Rows(c).Item(0).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.DARK_GRAY)))

                    chk = 2
                ElseIf (InStr(dtd.Rows(c).Item(0).ToString, "%") > 0) Then
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dtd.Rows(c).Item(0).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.RED)))

                    chk = 3
                Else
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dtd.Rows(c).Item(0).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLUE)))
                    chk = 4
                End If
                ' Grand and Total rows are boxed on all four edges. Other rows set top and bottom
                ' widths to 0, so consecutive item lines read as one continuous column without
                ' horizontal rules.
                If (chk = 1 Or chk = 2) Then
                    cell1.Border = 1
                    cell1.BorderWidth = 0.25
                    cell1.BorderWidthBottom = 0.25
                    cell1.BorderWidthRight = 0.25
                    cell1.BorderWidthLeft = 0.25
                    cell1.HorizontalAlignment = 0
                Else
                    cell1.Border = 1
                    cell1.BorderWidth = 0.25
                    cell1.BorderWidthBottom = 0
                    cell1.BorderWidthTop = 0
                    cell1.BorderWidthRight = 0.25
                    cell1.BorderWidthLeft = 0.25
                    cell1.HorizontalAlignment = 0
                End If

                ftable.AddCell(cell1)
                ' The amount colour follows chk: 1 is black, 2 dark grey, 3 red, and anything
                ' else, in practice 4, is blue.
                If chk = 1 Then
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dtd.Rows(c).Item(1).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))

                ElseIf chk = 2 Then
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dtd.Rows(c).Item(1).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.DARK_GRAY)))
                ElseIf chk = 3 Then

                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dtd.Rows(c).Item(1).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.RED)))
                Else
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dtd.Rows(c).Item(1).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLUE)))

                End If

                If (chk = 1 Or chk = 2) Then
                    cell1.Border = 1
                    cell1.BorderWidth = 0.25
                    cell1.BorderWidthBottom = 0.25
                    cell1.BorderWidthRight = 0.25
                    cell1.BorderWidthLeft = 0.25
                    cell1.HorizontalAlignment = 2
                Else
                    cell1.Border = 1
                    cell1.BorderWidth = 0.25
                    cell1.BorderWidthBottom = 0
                    cell1.BorderWidthTop = 0
                    cell1.BorderWidthRight = 0.25
                    ' The amount cell drops its left edge, so the label cell's 0.25 right edge is
                    ' the only divider between the two columns.
                    cell1.BorderWidthLeft = 0
                    cell1.HorizontalAlignment = 2
                End If
                ftable.AddCell(cell1)
            Next
        End If
        ' Adds one full-width blank row for each payment row beyond the due rows, e.g. 5 payments
        ' against 3 dues adds 2 rows.
        If duecont < paycont Then
            ' Each padding row spans both columns with no borders, so it only adds height.
            For ce As Short = 1 To paycont - duecont
                cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(" ", iTextSharp.text.FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLUE)))
                cell1.Colspan = 2
                cell1.Border = 0
                cell1.BorderWidth = 0
                cell1.BorderWidthBottom = 0
                cell1.BorderWidthRight = 0
                cell1.BorderWidthLeft = 0
                cell1.HorizontalAlignment = 2
                ftable.AddCell(cell1)
            Next
        End If
        fftable.AddCell(ftable)

        ' Payment table columns in the order of hh, with the widest column for the bank name.
        Dim dtable = New iTextSharp.text.pdf.PdfPTable(6)
        dtable.SetTotalWidth(New Single() {10, 10, 15, 15, 40, 10})
        dtable.WidthPercentage = 100
        dtable.SpacingBefore = 5
        dtable.SpacingAfter = 5

        hh = {"S.No", "Mode", "Dated", "Inst. No", "Bank", "Amount"}
        For c = 0 To hh.Length - 1
            cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(hh(c), iTextSharp.text.FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.DARK_GRAY)))

            cell1.Border = 1
            cell1.BorderWidth = 0.25
            cell1.BorderWidthBottom = 0.25
            cell1.BorderWidthRight = 0.25
            cell1.BorderWidthLeft = 0.25
            cell1.HorizontalAlignment = 1
            dtable.AddCell(cell1)
        Next
        ' The last row of dt is the total row and is rendered separately below. When the loop
        ' ends, c equals dt.Rows.Count - 1, e.g. 4 rows gives c = 3. Each row of dt has six columns,
        ' ordered as in hh.
        For c = 0 To dt.Rows.Count - 2
            For cc As Integer = 0 To hh.Length - 1
                ' All three branches use the same font and colour; the only difference between
                ' columns is the alignment chosen below.
                If cc = 5 Then
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dt.Rows(c).Item(cc).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.DARK_GRAY)))
                ElseIf cc = 4 Then
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dt.Rows(c).Item(cc).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.DARK_GRAY)))
                Else
                    cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dt.Rows(c).Item(cc).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.DARK_GRAY)))
                End If

                cell1.Border = 1
                cell1.BorderWidth = 0.25
                cell1.BorderWidthBottom = 0.25
                cell1.BorderWidthRight = 0.25
                cell1.BorderWidthLeft = 0.25
                ' Amount is right-aligned, bank left-aligned, and the short fields (S.No, mode,
                ' date, instrument number) centred.
                If cc = 5 Then
                    cell1.HorizontalAlignment = 2
                ElseIf cc = 4 Then
                    cell1.HorizontalAlignment = 0
                Else
                    cell1.HorizontalAlignment = 1
                End If
                dtable.AddCell(cell1)
            Next
        Next
        ' With no payment rows (none with this institution) only the headings are drawn.
        If dt.Rows.Count > 0 Then
            ' The total row takes column 4 as its label and stretches it across the first five
            ' columns, right-aligned so it sits beside the amount. With a single row in dt the
            ' loop above runs zero times and c stays 0, so that one row is drawn only as this
            ' total line.
            cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dt.Rows(c).Item(4).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLUE)))

            cell1.Colspan = 5

            cell1.Border = 1
            cell1.BorderWidth = 0.25
            cell1.BorderWidthBottom = 0.25
            cell1.BorderWidthRight = 0.25
            cell1.BorderWidthLeft = 0.25
            cell1.HorizontalAlignment = 2
            dtable.AddCell(cell1)

            ' Column 5 of the total row fills the sixth cell, completing the row.
            cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(dt.Rows(c).Item(5).ToString, iTextSharp.text.FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLUE)))

            cell1.Border = 1
            cell1.BorderWidth = 0.25
            cell1.BorderWidthBottom = 0.25
            cell1.BorderWidthRight = 0.25
            cell1.BorderWidthLeft = 0.25
            cell1.HorizontalAlignment = 2
            dtable.AddCell(cell1)
        End If

        ' This loop starts at 0, so it adds duecont - paycont + 1 rows, e.g. 5 dues against 3
        ' payments adds 3 rows.
        If duecont > paycont Then
            For ce As Short = 0 To duecont - paycont
                cell1 = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(" ", iTextSharp.text.FontFactory.GetFont("calibri", 7, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLUE)))
                ' Each padding row spans all six columns with no borders, so it only adds height
                ' under the payment table.
                cell1.Colspan = 6
                cell1.Border = 0
                cell1.BorderWidth = 0
                cell1.BorderWidthBottom = 0
                cell1.BorderWidthRight = 0
                cell1.BorderWidthLeft = 0
                cell1.HorizontalAlignment = 2
                dtable.AddCell(cell1)

            Next
        End If

        ' The payment table goes into the second outer cell, after the fee table, which fills the
        ' first outer row.
        fftable.AddCell(dtable)
        ' doc1 must already be open, as iTextSharp rejects Add on a document that is not open.
        doc1.Add(fftable)

    End Sub
End Class
