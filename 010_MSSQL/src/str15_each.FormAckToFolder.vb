' Builds a PDF acknowledgement of a revised service tax collection for one enrollment number and
' writes it to a hard-coded folder on disk. The routine runs a chain of stored-procedure lookups
' through enrcheck. The enrollment row comes first, and its columns key the program and study
' lookups. The study lookup's second column then picks the signing name and the logo code. Results
' are laid out as nested iTextSharp tables stacked inside one outer table, which is written only
' after the output file and document are opened. Each of the five lookups that check for an Error
' row stops the routine before any file is created, and logo images are cached as PNG files beside
' the output.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class str15_each
    Inherits System.Windows.Forms.Form
#Region " Properties "
    ''' <summary>
    ''' regno is untyped. It is sent as a stored procedure parameter and also forms part of the
    ''' output file name, so it must be text that is valid inside a file name. It is copied to
    ''' current_regno, and the two payment queries read that copy rather than the argument.
    ''' </summary>
    Sub generateFormAck1(ByVal regno)

        Dim AckPath As String
        Dim re, cour As Object

        Dim tbs(), logo(), tbs1() As String
        Dim re1, stud As Object
        Dim st1 As Object
        Dim st2 As Object
        Dim st As Object
        Dim stud1 As Object
        Dim studyt As Object
        Dim decl As Object
        re1 = ""
        stud1 = ""
        stud = ""
        re = ""
        st2 = ""
        st1 = ""
        current_regno = regno
        ' Only the second assignment takes effect. The output PDF and the cached logo PNGs all
        ' live under that folder, so it must exist and be writable before this routine runs.
        AckPath = Path.GetTempPath
        AckPath = ("D:\NEFT_Ack\")

        ' A one-slot parameter array is reused for every lookup in this routine, and each query
        ' overwrites slot 0, so each procedure receives exactly one parameter. With Size set to
        ' 20, a longer input value is truncated to 20 characters when sent.
        Dim SearchParams(0) As SqlParameter
        SearchParams(0) = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
        SearchParams(0).Direction = ParameterDirection.Input
        SearchParams(0).Value = regno
        Dim dtGrid As New DataTable
        dtGrid = enrcheck("sp_checkenr9e", SearchParams)
        If dtGrid.Rows.Count > 0 Then
            ' This is the error convention shared by the checked lookups: failure comes back as a
            ' row whose first cell contains the text Error, which is shown before the routine ends
            ' with no file created. When no row comes back at all, the fields keep their empty
            ' defaults and the acknowledgement is still built with blanks.
            If InStr(dtGrid.Rows(0).Item(0).ToString, "Error") > 0 Then
                'show  alert message
                MsgBox(dtGrid.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                ' Column positions matter here. Column 0 becomes the printed student name, column
                ' 1 the guardian name, column 5 keys the study lookup and column 6 keys the
                ' program lookup. Reordering the procedure's result set would misplace these
                ' values without any error.
                re1 = dtGrid.Rows(0).Item(0).ToString

                stud1 = dtGrid.Rows(0).Item(1).ToString


                stud = dtGrid.Rows(0).Item(1).ToString + " / " + dtGrid.Rows(0).Item(2).ToString

                st2 = dtGrid.Rows(0).Item(5).ToString
                st1 = dtGrid.Rows(0).Item(6).ToString

            End If
        End If


        re = Form1.regby.Text
        Dim PdfDoc As New iTextSharp.text.Document()

        ' The outer table has a single column at 90% of the page width. Each section below is
        ' built as its own table and added to it as one cell, so the order of the AddCell calls on
        ' PdfTable2 is the top-to-bottom order on the page.
        Dim PdfTable2 As New iTextSharp.text.pdf.PdfPTable(1)
        PdfTable2.WidthPercentage = 90.0F
        PdfTable2.DefaultCell.BorderWidth = 0
        Dim PdfPhrase As New iTextSharp.text.Phrase()
        Dim PdfPhrase1 As New iTextSharp.text.Phrase()
        Dim PdfCell1 As New iTextSharp.text.pdf.PdfPCell(PdfPhrase1)
        Dim PdfCell As New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        ' This is the title block. With one column, every cell added becomes its own row, and the
        ' width array only sets that column's relative share.
        Dim tabl3 As New iTextSharp.text.pdf.PdfPTable(1)
        tabl3.SetTotalWidth({100})
        tabl3.DefaultCell.BorderWidth = 0
        tabl3.DefaultCell.BorderWidthLeft = 0
        tabl3.DefaultCell.BorderWidthRight = 0
        tabl3.DefaultCell.BorderWidthBottom = 0
        tabl3.DefaultCell.BorderWidthTop = 0


        Dim hdrline() As String = {"Acknowledgement - (Service Tax Revision 2015) "}
        Dim hdrline1() As String = {""}
        ' hdrline and hdrline1 are read with the same index, so they must have the same length.
        ' Each entry yields a bold red centred row followed by a plain left-aligned row.
        For i As Integer = 0 To hdrline.Length - 1
            PdfPhrase1 = New iTextSharp.text.Phrase(hdrline(i), FontFactory.GetFont("calibri", 12, iTextSharp.text.Font.BOLD, itextsharp.text.Color.RED))
            PdfCell1 = New iTextSharp.text.pdf.PdfPCell(PdfPhrase1)
            PdfCell1.Border = 0
            PdfCell1.HorizontalAlignment = 1
            tabl3.AddCell(PdfCell1)
            PdfPhrase = New iTextSharp.text.Phrase(hdrline1(i), FontFactory.GetFont("calibri", 12, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.RED))
            PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
            PdfCell.HorizontalAlignment = 0
            PdfCell.Border = 0
            tabl3.AddCell(PdfCell)
        Next

        ' These two single-space cells add one blank centred row and one blank left row as spacing
        ' under the title.
        PdfPhrase1 = New iTextSharp.text.Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.RED))
        PdfCell1 = New iTextSharp.text.pdf.PdfPCell(PdfPhrase1)
        PdfCell1.Border = 0
        PdfCell1.HorizontalAlignment = 1
        tabl3.AddCell(PdfCell1)
        PdfPhrase = New iTextSharp.text.Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.RED))
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = 0
        PdfCell.Border = 0
        tabl3.AddCell(PdfCell)

        PdfTable2.AddCell(tabl3)

        'Get Description
        st = ""
        ' The program lookup is keyed by column 6 of the enrollment row. Its first column is
        ' printed under Program Studying.
        SearchParams(0) = New SqlParameter()
        SearchParams(0) = New SqlParameter("@pc", SqlDbType.NVarChar, 20)
        SearchParams(0).Direction = ParameterDirection.Input
        SearchParams(0).Value = st1
        dtGrid = New DataTable
        dtGrid = enrcheck("sp_getprogram", SearchParams)
        If dtGrid.Rows.Count > 0 Then
            If InStr(dtGrid.Rows(0).Item(0).ToString, "Error") > 0 Then
                'show  alert message
                MsgBox(dtGrid.Rows(0).Item(0).ToString)
                Exit Sub
            Else

                st = dtGrid.Rows(0).Item(0).ToString
            End If

        End If
        studyt = ""


        ' The study lookup is keyed by column 5 of the enrollment row. Its column 0 is printed
        ' under Study Centre and later passed to addfooter1. Its column 1 (decl) drives both the
        ' sp_getcname lookup and the choice of logo, so a value outside the five handled codes
        ' leaves the page without a logo.
        SearchParams(0) = New SqlParameter()
        SearchParams(0) = New SqlParameter("@sc", SqlDbType.NVarChar, 20)
        SearchParams(0).Direction = ParameterDirection.Input
        SearchParams(0).Value = st2
        dtGrid = New DataTable
        decl = ""


        dtGrid = enrcheck("sp_getstudy", SearchParams)
        If dtGrid.Rows.Count > 0 Then
            If InStr(dtGrid.Rows(0).Item(0).ToString, "Error") > 0 Then
                'show  alert message
                MsgBox(dtGrid.Rows(0).Item(0).ToString)
                Exit Sub
            Else

                studyt = dtGrid.Rows(0).Item(0).ToString

                decl = dtGrid.Rows(0).Item(1).ToString
            End If

        End If


        'RECEIPT DETAILS
        Dim tabl2 As New iTextSharp.text.pdf.PdfPTable(1)
        tabl2.SetTotalWidth({100})
        tabl2.DefaultCell.BorderWidth = 0
        tabl2.DefaultCell.BorderWidthLeft = 0
        tabl2.DefaultCell.BorderWidthRight = 0
        tabl2.DefaultCell.BorderWidthBottom = 0
        tabl2.DefaultCell.BorderWidthTop = 0

        ' In iTextSharp's alignment constants, 0 is left, 1 centre and 3 justified. The leading
        ' spaces inside the string act as a first-line indent.
        PdfPhrase = New iTextSharp.text.Phrase("          This is an acknowledgement of the revised Service Tax collection with following details. ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        PdfCell.HorizontalAlignment = 3
        PdfCell.Border = 0
        tabl2.AddCell(PdfCell)
        PdfTable2.AddCell(tabl2)


        ' The four columns have relative widths 24:37:20:19. The first row pairs two label/value
        ' cells side by side on a light gray band. Each later row has a label in column 1 and a
        ' value spanning the other three, so every row still totals four cells.
        Dim tabl1 As New iTextSharp.text.pdf.PdfPTable(4)
        tabl1.SetTotalWidth({24, 37, 20, 19})
        ' tbs holds the labels and logo the values at matching indexes. Both need five entries,
        ' because the value array is sized from the label array and indexes 0 to 4 are read below.
        tbs = New String() {"Name of the Student", "Enrollment Number", "Father / Guardian Name", "Program Studying", "Study Centre"}
        ReDim logo(tbs.Length - 1)
        ' The name and guardian name are upper-cased for print. The enrollment number, program and
        ' study centre are printed as returned.
        logo(0) = UCase(re1)
        logo(1) = regno
        logo(2) = UCase(stud1)
        logo(3) = st
        logo(4) = studyt
        PdfPhrase = New iTextSharp.text.Phrase(tbs(0), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLACK))
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.VerticalAlignment = Element.ALIGN_MIDDLE
        PdfCell.Border = 0
        PdfCell.BorderWidthLeft = 0
        PdfCell.BorderWidthRight = 0
        PdfCell.BorderWidthTop = 0.25
        PdfCell.BorderWidthBottom = 0.25
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.BackgroundColor = itextsharp.text.Color.LIGHT_GRAY
        tabl1.AddCell(PdfCell)
        PdfPhrase = New iTextSharp.text.Phrase(logo(0), FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        PdfCell.Border = 0
        PdfCell.BorderWidthLeft = 0
        PdfCell.BorderWidthRight = 0
        PdfCell.BorderWidthTop = 0.25
        PdfCell.BorderWidthBottom = 0.25
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.BackgroundColor = itextsharp.text.Color.LIGHT_GRAY
        tabl1.AddCell(PdfCell)
        PdfPhrase = New iTextSharp.text.Phrase(tbs(1), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLACK))
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        PdfCell.Border = 0
        PdfCell.BorderWidthLeft = 0
        PdfCell.BorderWidthRight = 0
        PdfCell.BorderWidthTop = 0.25
        PdfCell.BorderWidthBottom = 0.25
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.BackgroundColor = itextsharp.text.Color.LIGHT_GRAY
        tabl1.AddCell(PdfCell)
        PdfPhrase = New iTextSharp.text.Phrase(logo(1), FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        PdfCell.Border = 0
        PdfCell.BorderWidthLeft = 0
        PdfCell.BorderWidthRight = 0
        PdfCell.BorderWidthTop = 0.25
        PdfCell.BorderWidthBottom = 0.25
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.BackgroundColor = itextsharp.text.Color.LIGHT_GRAY
        tabl1.AddCell(PdfCell)

        ' Indexes 2 to 4 each form one row. Colspan 3 on the value cell fills the remaining
        ' columns, so each label/value pair makes a complete row. These rows carry only a bottom
        ' rule, unlike the first row's top and bottom rules.
        For i As Int16 = 2 To 4
            PdfPhrase = New iTextSharp.text.Phrase(tbs(i), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLACK))
            PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
            PdfCell.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
            PdfCell.Border = 0
            PdfCell.BorderWidthLeft = 0
            PdfCell.BorderWidthRight = 0
            PdfCell.BorderWidthTop = 0
            PdfCell.BorderWidthBottom = 0.25
            PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
            tabl1.AddCell(PdfCell)
            PdfPhrase = New iTextSharp.text.Phrase(logo(i), FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
            PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
            PdfCell.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
            PdfCell.Colspan = 3
            PdfCell.Border = 0
            PdfCell.BorderWidthLeft = 0
            PdfCell.BorderWidthRight = 0
            PdfCell.BorderWidthTop = 0
            PdfCell.BorderWidthBottom = 0.25
            PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
            tabl1.AddCell(PdfCell)
        Next
        PdfTable2.AddCell(tabl1)


        ' This heading block for the dues grid is a blank row, the heading text, then another
        ' blank row.
        Dim tabl6 As New iTextSharp.text.pdf.PdfPTable(1)
        tabl6.SetTotalWidth({100})
        PdfPhrase = New iTextSharp.text.Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.Border = 0
        tabl6.AddCell(PdfCell)

        PdfPhrase = New iTextSharp.text.Phrase("Dues on Servicetax Revision 2015", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.Border = 0
        tabl6.AddCell(PdfCell)

        PdfPhrase = New iTextSharp.text.Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.Border = 0
        tabl6.AddCell(PdfCell)

        PdfTable2.AddCell(tabl6)

        ' The first and last of the nine columns (width 5 each) are borderless empty spacers,
        ' leaving the seven bordered columns centred between them. The header loop and the data
        ' loop both treat indexes 0 and 8 this way, so they must stay in step if columns change.
        Dim tabl7 As New iTextSharp.text.pdf.PdfPTable(9)
        tabl7.SetTotalWidth({5, 5, 15, 15, 15, 15, 15, 10, 5})
        tabl7.HorizontalAlignment = Element.ALIGN_CENTER

        Dim hdrline4() As String = {"", "Slno", "Mode", "Inst. Dated", "Due", "Old. Tax", "New Tax", "Difference", ""}

        For i As Int16 = 0 To 8

            If (i = 0 Or i = 8) Then
                PdfPhrase = New iTextSharp.text.Phrase(hdrline4(i), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLACK))
                PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
                PdfCell.Border = 0
                PdfCell.HorizontalAlignment = Element.ALIGN_CENTER
                tabl7.AddCell(PdfCell)

            Else
                PdfPhrase = New iTextSharp.text.Phrase(hdrline4(i), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
                PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
                PdfCell.Border = 0
                PdfCell.BorderWidthLeft = 0.25
                PdfCell.BorderWidthRight = 0.25
                PdfCell.BorderWidthTop = 0.25
                PdfCell.BorderWidthBottom = 0.25
                PdfCell.HorizontalAlignment = Element.ALIGN_CENTER
                tabl7.AddCell(PdfCell)
            End If

        Next



        ' Dues rows come from a query keyed by current_regno. Grid column cn shows result column
        ' cn - 1: for cn = 1 the Slno header sits over Item(0), and for cn = 7 Difference sits
        ' over Item(6). The procedure must therefore return at least seven columns in that order,
        ' and zero rows leaves only the header row.
        SearchParams(0) = New SqlParameter()
        SearchParams(0) = New SqlParameter("@eno", SqlDbType.NVarChar, 20)
        SearchParams(0).Direction = ParameterDirection.Input
        SearchParams(0).Value = current_regno
        dtGrid = New DataTable
        dtGrid = enrcheck("st2015_getoldpay1", SearchParams)
        If dtGrid.Rows.Count > 0 Then
            If InStr(dtGrid.Rows(0).Item(0).ToString, "Error") > 0 Then
                'show  alert message
                MsgBox(dtGrid.Rows(0).Item(0).ToString)
                Exit Sub

            Else

                For rw As Int16 = 0 To dtGrid.Rows.Count - 1
                    For cn As Int16 = 0 To 8
                        If (cn = 0 Or cn = 8) Then
                            PdfPhrase = New iTextSharp.text.Phrase("", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
                            PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
                            PdfCell.Border = 0
                            PdfCell.HorizontalAlignment = Element.ALIGN_CENTER
                            tabl7.AddCell(PdfCell)

                        Else
                            PdfPhrase = New iTextSharp.text.Phrase(dtGrid.Rows(rw).Item(cn - 1).ToString, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLACK))
                            PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
                            PdfCell.Border = 0
                            PdfCell.BorderWidthLeft = 0.25
                            PdfCell.BorderWidthRight = 0.25
                            PdfCell.BorderWidthTop = 0.25
                            PdfCell.BorderWidthBottom = 0.25
                            PdfCell.HorizontalAlignment = Element.ALIGN_CENTER
                            tabl7.AddCell(PdfCell)
                        End If

                    Next
                Next

            End If
        End If


        PdfTable2.AddCell(tabl7)
        ' The heading block for the payments grid is built the same way as the dues heading:
        ' blank, text, blank.
        Dim tabl9 As New iTextSharp.text.pdf.PdfPTable(1)
        tabl9.SetTotalWidth({100})

        PdfPhrase = New iTextSharp.text.Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.Border = 0
        tabl9.AddCell(PdfCell)

        PdfPhrase = New iTextSharp.text.Phrase("Payments on Service Tax Revision 2015", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.Border = 0
        tabl9.AddCell(PdfCell)

        PdfPhrase = New iTextSharp.text.Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLUE))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.Border = 0
        tabl9.AddCell(PdfCell)

        PdfTable2.AddCell(tabl9)

        ' These seven bordered columns have no spacers, and result column cn maps straight to grid
        ' column cn. The payments procedure must return at least seven columns in the order of
        ' tbs1.
        Dim tabl11 As New iTextSharp.text.pdf.PdfPTable(7)
        tabl11.SetTotalWidth({5, 10, 15, 10, 25, 15, 20})
        tabl11.HorizontalAlignment = Element.ALIGN_CENTER

        tbs1 = New String() {"Slno", "Mode", "Inst. Dated", "insamount", "Drawn from", "Instrument No.", "Receipt"}

        For i As Int16 = 0 To 6
            PdfPhrase = New iTextSharp.text.Phrase(tbs1(i), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
            PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
            PdfCell.Border = 0
            PdfCell.BorderWidthLeft = 0.25
            PdfCell.BorderWidthRight = 0.25
            PdfCell.BorderWidthTop = 0.25
            PdfCell.BorderWidthBottom = 0.25
            PdfCell.HorizontalAlignment = Element.ALIGN_CENTER
            tabl11.AddCell(PdfCell)
        Next

        ' The payments query is also keyed by current_regno. An Error row here stops the routine
        ' like the earlier checked lookups, still before the output file exists.
        SearchParams(0) = New SqlParameter()
        SearchParams(0) = New SqlParameter("@eno", SqlDbType.NVarChar, 20)
        SearchParams(0).Direction = ParameterDirection.Input
        SearchParams(0).Value = current_regno
        dtGrid = New DataTable
        dtGrid = enrcheck("st2015_getoldpay2", SearchParams)
        If dtGrid.Rows.Count > 0 Then
            If InStr(dtGrid.Rows(0).Item(0).ToString, "Error") > 0 Then
                'show  alert message
                MsgBox(dtGrid.Rows(0).Item(0).ToString)
                Exit Sub

            Else

                For rw As Int16 = 0 To dtGrid.Rows.Count - 1
                    For cn As Int16 = 0 To 6
                        PdfPhrase = New iTextSharp.text.Phrase(dtGrid.Rows(rw).Item(cn).ToString, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, itextsharp.text.Color.BLACK))
                        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
                        PdfCell.Border = 0
                        PdfCell.BorderWidthLeft = 0.25
                        PdfCell.BorderWidthRight = 0.25
                        PdfCell.BorderWidthTop = 0.25
                        PdfCell.BorderWidthBottom = 0.25
                        PdfCell.HorizontalAlignment = Element.ALIGN_CENTER
                        tabl11.AddCell(PdfCell)
                    Next
                Next

            End If
        End If

        PdfTable2.AddCell(tabl11)
        ' Cells are added to these two equal columns in pairs. Four empty cells give two blank
        ' rows, then the date (left) and the signing line (right) share one row. Four more empty
        ' cells add two blank rows, and the last pair puts text on the right under the signing
        ' line. Twelve cells fill six complete rows.
        Dim tabl13 As New iTextSharp.text.pdf.PdfPTable(2)
        tabl13.SetTotalWidth({50, 50})

        For i As Int16 = 1 To 4
            PdfPhrase = New iTextSharp.text.Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
            PdfCell.FixedHeight = 150
            PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
            PdfCell.HorizontalAlignment = Element.ALIGN_RIGHT
            PdfCell.Border = 0
            tabl13.AddCell(PdfCell)
        Next

        ' The timestamp shows day, abbreviated month name, four-digit year and 24-hour time, with
        ' the month name following the current culture. SetLeading(30, 0) sets a fixed 30-point
        ' leading with no font-relative part, which pushes the text down inside its cell.
        PdfPhrase = New iTextSharp.text.Phrase("Date : " & Convert.ToDateTime(Now).ToString("dd MMM yyyy HH:mm"), FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_LEFT
        PdfCell.Border = 0
        PdfCell.SetLeading(30, 0)
        tabl13.AddCell(PdfCell)


        ' The name for the signing line is looked up by decl with a five-character parameter. No
        ' Error check is made on this lookup. Whatever column 0 of the first row holds is printed
        ' after For, and with no rows the line reads only For followed by a space.
        SearchParams(0) = New SqlParameter()
        SearchParams(0) = New SqlParameter("@code", SqlDbType.NVarChar, 5)
        SearchParams(0).Direction = ParameterDirection.Input
        SearchParams(0).Value = decl
        dtGrid = New DataTable
        dtGrid = enrcheck("sp_getcname", SearchParams)

        cour = ""
        If dtGrid.Rows.Count > 0 Then
            cour = dtGrid.Rows(0).Item(0).ToString
        End If

        ' LTrim(RTrim()) strips surrounding spaces before the text is joined to For. The 40-point
        ' leading makes this line sit lower than the date beside it.
        PdfPhrase = New iTextSharp.text.Phrase("For " & LTrim(RTrim(cour)), FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_RIGHT
        PdfCell.Border = 0
        PdfCell.SetLeading(40, 0)
        tabl13.AddCell(PdfCell)

        For i As Int16 = 1 To 4
            PdfPhrase = New iTextSharp.text.Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
            PdfCell.FixedHeight = 150
            PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
            PdfCell.HorizontalAlignment = Element.ALIGN_RIGHT
            PdfCell.Border = 0
            tabl13.AddCell(PdfCell)
        Next

        PdfPhrase = New iTextSharp.text.Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_RIGHT
        PdfCell.Border = 0
        tabl13.AddCell(PdfCell)

        PdfPhrase = New iTextSharp.text.Phrase("Auto generated by Sovereign", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, itextsharp.text.Color.BLACK))
        PdfCell.FixedHeight = 150
        PdfCell = New iTextSharp.text.pdf.PdfPCell(PdfPhrase)
        PdfCell.HorizontalAlignment = Element.ALIGN_RIGHT
        PdfCell.Border = 0
        PdfCell.SetLeading(40, 0)
        tabl13.AddCell(PdfCell)

        PdfTable2.AddCell(tabl13)

        'CREATE A FILE SYSTEM BASED PDF
        Dim Ack_Path = AckPath & regno & "_str.pdf"
        ' The file name is the enrollment number plus _str.pdf in the output folder. File.Create
        ' replaces any existing file for the same number, so regenerating overwrites the previous
        ' acknowledgement. Because the file is created only here, every earlier Exit Sub leaves
        ' nothing on disk.
        Dim ackFile As FileStream = IO.File.Create(Ack_Path)
        ' The Finally block releases the file handle even if building the PDF throws, for example
        ' when a logo row is missing. In that case the file created above is left on disk
        ' incomplete.
        Try
            ' A Document with default settings uses an A4 page. GetInstance binds it to the open
            ' file stream, and content can be added only after Open.
            Dim ReportDoc As New iTextSharp.text.Document
            Dim writer As Object = iTextSharp.text.pdf.PdfWriter.GetInstance(ReportDoc, ackFile)
            'Open the Document for writing 
            ReportDoc.Open()

            Dim imgpath_fl1, logo_fl, imgpath_fl As Object
            Dim img_table As Object
            ' Each of the five recognised codes follows the same steps with its own code. If a PNG
            ' named after the code exists in the output folder it is used; otherwise the image
            ' bytes are fetched from the companies table, decoded and saved there first. The cache
            ' is never refreshed, so a logo changed in the database appears only after its PNG
            ' file is deleted.
            If decl = "FL" Then
                img_table = New iTextSharp.text.pdf.PdfPTable(1)
                imgpath_fl = AckPath & "FL.png"
                If File.Exists(imgpath_fl) = False Then
                    Dim logoConnect_fl As New SqlConnection
                    logoConnect_fl.ConnectionString = cn3
                    Dim logoCommand_fl As New SqlCommand("select logo from companies where companycode='FL'")
                    logoCommand_fl.Connection = logoConnect_fl
                    logoCommand_fl.CommandType = Data.CommandType.Text

                    Dim logoDA_fl As New SqlDataAdapter(logoCommand_fl)

                    Dim logoDT_fl As New DataTable
                    ' Fill opens and closes the connection itself. Rows(0) expects a logo row for
                    ' the code; with none, the indexing throws and the Finally block runs.
                    logoDA_fl.Fill(logoDT_fl)

                    Dim logopic_fl As New PictureBox
                    Dim logostream_fl As Object = New MemoryStream(CType(logoDT_fl.Rows(0)(0), Byte()))
                    ' Decoding through System.Drawing and saving to disk lets iTextSharp load the
                    ' image from a path below. The saved file is also the cache for later calls.
                    logopic_fl.Image = System.Drawing.Image.FromStream(logostream_fl)
                    logo_fl = logopic_fl.Image
                    logo_fl.Save(imgpath_fl)
                End If

                ' The logo is scaled to 30% and placed at x 490, y 805 points measured from the
                ' bottom-left corner, which on an A4 page falls near the top right.
                imgpath_fl1 = iTextSharp.text.Image.GetInstance(imgpath_fl)
                imgpath_fl1.ScalePercent(30.0F)
                imgpath_fl1.SetAbsolutePosition(490, 805)
                ReportDoc.Add(imgpath_fl1)
            ElseIf decl = "HC" Then

                ' This branch repeats the FL steps with HC as both the company code and the cache
                ' file name.
                img_table = New iTextSharp.text.pdf.PdfPTable(1)

                imgpath_fl = AckPath & "HC.png"
                If File.Exists(imgpath_fl) = False Then
                    Dim logoConnect_fl As New SqlConnection
                    logoConnect_fl.ConnectionString = cn3
                    Dim logoCommand_fl As New SqlCommand("select logo from companies where companycode='HC'")
                    logoCommand_fl.Connection = logoConnect_fl
                    logoCommand_fl.CommandType = Data.CommandType.Text

                    Dim logoDA_fl As New SqlDataAdapter(logoCommand_fl)

                    Dim logoDT_fl As New DataTable
                    logoDA_fl.Fill(logoDT_fl)

                    Dim logopic_fl As New PictureBox
                    Dim logostream_fl As Object = New MemoryStream(CType(logoDT_fl.Rows(0)(0), Byte()))
                    logopic_fl.Image = System.Drawing.Image.FromStream(logostream_fl)
                    logo_fl = logopic_fl.Image
                    logo_fl.Save(imgpath_fl)
                End If

                imgpath_fl1 = iTextSharp.text.Image.GetInstance(imgpath_fl)
                imgpath_fl1.ScalePercent(30.0F)
                imgpath_fl1.SetAbsolutePosition(490, 805)
                ReportDoc.Add(imgpath_fl1)
            ElseIf decl = "RC" Then

                img_table = New iTextSharp.text.pdf.PdfPTable(1)

                imgpath_fl = AckPath & "RC.png"
                If File.Exists(imgpath_fl) = False Then
                    Dim logoConnect_fl As New SqlConnection
                    logoConnect_fl.ConnectionString = cn3
                    Dim logoCommand_fl As New SqlCommand("select logo from companies where companycode='RC'")
                    logoCommand_fl.Connection = logoConnect_fl
                    logoCommand_fl.CommandType = Data.CommandType.Text

                    Dim logoDA_fl As New SqlDataAdapter(logoCommand_fl)

                    Dim logoDT_fl As New DataTable
                    logoDA_fl.Fill(logoDT_fl)

                    Dim logopic_fl As New PictureBox
                    Dim logostream_fl As Object = New MemoryStream(CType(logoDT_fl.Rows(0)(0), Byte()))
                    logopic_fl.Image = System.Drawing.Image.FromStream(logostream_fl)
                    logo_fl = logopic_fl.Image
                    logo_fl.Save(imgpath_fl)
                End If

                imgpath_fl1 = iTextSharp.text.Image.GetInstance(imgpath_fl)
                imgpath_fl1.ScalePercent(30.0F)
                imgpath_fl1.SetAbsolutePosition(490, 805)
                ReportDoc.Add(imgpath_fl1)
            ElseIf decl = "UQ" Then

                img_table = New iTextSharp.text.pdf.PdfPTable(1)

                imgpath_fl = AckPath & "UQ.png"
                If File.Exists(imgpath_fl) = False Then
                    Dim logoConnect_fl As New SqlConnection
                    logoConnect_fl.ConnectionString = cn3
                    Dim logoCommand_fl As New SqlCommand("select logo from companies where companycode='UQ'")
                    logoCommand_fl.Connection = logoConnect_fl
                    logoCommand_fl.CommandType = Data.CommandType.Text

                    Dim logoDA_fl As New SqlDataAdapter(logoCommand_fl)

                    Dim logoDT_fl As New DataTable
                    logoDA_fl.Fill(logoDT_fl)

                    Dim logopic_fl As New PictureBox
                    Dim logostream_fl As Object = New MemoryStream(CType(logoDT_fl.Rows(0)(0), Byte()))
                    logopic_fl.Image = System.Drawing.Image.FromStream(logostream_fl)
                    logo_fl = logopic_fl.Image
                    logo_fl.Save(imgpath_fl)
                End If

                imgpath_fl1 = iTextSharp.text.Image.GetInstance(imgpath_fl)
                imgpath_fl1.ScalePercent(30.0F)
                imgpath_fl1.SetAbsolutePosition(490, 805)
                ReportDoc.Add(imgpath_fl1)
            ElseIf decl = "FF" Then

                img_table = New iTextSharp.text.pdf.PdfPTable(1)

                imgpath_fl = AckPath & "FF.png"
                If File.Exists(imgpath_fl) = False Then
                    Dim logoConnect_fl As New SqlConnection
                    logoConnect_fl.ConnectionString = cn3
                    Dim logoCommand_fl As New SqlCommand("select logo from companies where companycode='FF'")
                    logoCommand_fl.Connection = logoConnect_fl
                    logoCommand_fl.CommandType = Data.CommandType.Text

                    Dim logoDA_fl As New SqlDataAdapter(logoCommand_fl)

                    Dim logoDT_fl As New DataTable
                    logoDA_fl.Fill(logoDT_fl)

                    Dim logopic_fl As New PictureBox
                    Dim logostream_fl As Object = New MemoryStream(CType(logoDT_fl.Rows(0)(0), Byte()))
                    logopic_fl.Image = System.Drawing.Image.FromStream(logostream_fl)
                    logo_fl = logopic_fl.Image
                    logo_fl.Save(imgpath_fl)
                End If

                imgpath_fl1 = iTextSharp.text.Image.GetInstance(imgpath_fl)
                imgpath_fl1.ScalePercent(30.0F)
                imgpath_fl1.SetAbsolutePosition(490, 805)
                ReportDoc.Add(imgpath_fl1)

            End If

            ' addfooter1 receives the writer and the study centre text after Open and before the
            ' body is added. The whole body then goes in as the single outer table, and Close
            ' finishes the PDF.
            addfooter1(writer, studyt)
            ReportDoc.Add(PdfTable2)
            ReportDoc.Close()
        Finally
            If ackFile IsNot Nothing Then
                ackFile.Dispose()

            End If
        End Try

    End Sub
#End Region
End Class
