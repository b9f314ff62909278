' Builds a service-tax revision acknowledgement as a PDF for one enrollment number, saves it under
' the temp folder and opens it with the shell. generateFormAck runs a chain of stored-procedure
' lookups through enrcheck: the student row supplies the programme and centre codes, and the
' centre row supplies the code used for the signatory name and the logo. Layout is built as one
' single-column outer table, and each section is a nested PdfPTable added to it in reading order.
' Lookups that return an "Error" message stop the method before any file is written. The logo is
' written to the temp folder once and reused on later calls.
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class str15_each
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Queries run in a fixed order because later ones need earlier results: the pc and sc values
    ''' from the student row feed the programme and centre lookups, and ecode from the centre lookup
    ''' feeds the name lookup and the logo choice. If the student lookup returns no rows, the text
    ''' fields stay "" and the PDF is still produced with blank values.
    ''' </summary>
    Sub generateFormAck(ByVal regno)
        Dim dt_students As DataTable
        Dim sname As Object = "", gname As Object = "", gname_full As Object = ""
        Dim regby As Object = "", sc As Object = "", pc As Object = ""

        ' The number is also kept in current_regno, and the two payment queries further down read
        ' their @eno value from that field, not from the parameter.
        current_regno = regno
        Dim file_path As String = System.IO.Path.GetTempPath
        ' GetTempPath ends with a directory separator, so the output and logo file names can be
        ' joined to it with plain concatenation.
        file_path = Replace(file_path, "file:\", "")

        ' A single-slot parameter array is reused for every enrcheck call below, and slot 0 is
        ' replaced before each call. Every query therefore sends exactly one input parameter.
        Dim param(0) As SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@regno", SqlDbType.NVarChar, 20)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = regno
        dt_students = New DataTable
        dt_students = enrcheck("sp_checkenr9e", param)
        If dt_students.Rows.Count > 0 Then
            ' Failures come back as ordinary rows with a message in the first cell, not as
            ' exceptions. Any first cell containing "Error" is shown to the user and the method
            ' ends, so no PDF file is created.
            If InStr(dt_students.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt_students.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                sname = dt_students.Rows(0).Item(0).ToString
                gname = dt_students.Rows(0).Item(1).ToString
                ' Columns 5 and 6 of the student row hold the centre and programme codes. These
                ' are passed to the next two lookups.
                gname_full = dt_students.Rows(0).Item(1).ToString & " / " & dt_students.Rows(0).Item(2).ToString
                sc = dt_students.Rows(0).Item(5).ToString
                pc = dt_students.Rows(0).Item(6).ToString
            End If
        End If
        ' Read from the regby control on Form1 and printed in the "Issued by" line of the
        ' signature block.
        regby = Form1.regby.Text

        Dim pdfDoc As Document = New Document()
        ' Outer layout table with one column, so each nested table added with AddCell stacks
        ' vertically as its own full-width row. The PDF follows the order in which those AddCell
        ' calls happen.
        Dim pdfTable As PdfPTable = New PdfPTable(1)
        pdfTable.WidthPercentage = 90.0F
        pdfTable.DefaultCell.BorderWidth = 0
        Dim pdfValCell As PdfPCell
        Dim pdfValphr As Phrase = New Phrase()
        Dim pdflblCell As PdfPCell
        Dim pdflblphr As Phrase = New Phrase()
        pdflblCell = New PdfPCell(pdflblphr)
        pdfValCell = New PdfPCell(pdfValphr)

        ' The 100.0F total width only sets proportions for a single column. Once nested, the table
        ' fills its cell of the outer table.
        Dim oPdftbl_Addrs As PdfPTable = New PdfPTable(1)
        oPdftbl_Addrs.SetTotalWidth(New Single() {100.0F})
        oPdftbl_Addrs.DefaultCell.BorderWidth = 0
        oPdftbl_Addrs.DefaultCell.BorderWidthLeft = 0
        oPdftbl_Addrs.DefaultCell.BorderWidthRight = 0
        oPdftbl_Addrs.DefaultCell.BorderWidthBottom = 0
        oPdftbl_Addrs.DefaultCell.BorderWidthTop = 0
        Dim hdg_lbl_arr() As String = {"Acknowledgement - (Service Tax Revision 2015) "}
        Dim hdg_val_arr() As String = {""}
        ' The heading arrays hold one entry each, so this loop runs once. It adds a centred bold
        ' red title row and then an empty value row beneath it, because each AddCell on a
        ' one-column table starts a new row.
        For p As Integer = 0 To hdg_lbl_arr.Length - 1
            pdflblphr = New Phrase(hdg_lbl_arr(p), FontFactory.GetFont("calibri", 12, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.RED))
            pdflblCell = New PdfPCell(pdflblphr)
            pdflblCell.Border = 0
            pdflblCell.HorizontalAlignment = 1
            oPdftbl_Addrs.AddCell(pdflblCell)
            pdfValphr = New Phrase(hdg_val_arr(p), FontFactory.GetFont("calibri", 12, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.RED))
            pdfValCell = New PdfPCell(pdfValphr)
            pdfValCell.HorizontalAlignment = 0
            pdfValCell.Border = 0
            oPdftbl_Addrs.AddCell(pdfValCell)
        Next

        ' Two near-blank rows of 9-point spaces give vertical spacing between the heading and the
        ' introductory sentence.
        pdflblphr = New Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.RED))
        pdflblCell = New PdfPCell(pdflblphr)
        pdflblCell.Border = 0
        pdflblCell.HorizontalAlignment = 1
        oPdftbl_Addrs.AddCell(pdflblCell)
        pdfValphr = New Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.RED))
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.Border = 0
        oPdftbl_Addrs.AddCell(pdfValCell)

        pdfTable.AddCell(oPdftbl_Addrs)

        'Program
        Dim course As Object = ""
        param(0) = New SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@pc", SqlDbType.NVarChar, 20)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = pc
        dt_students = New DataTable
        dt_students = enrcheck("sp_getprogram", param)
        ' Only the first cell of the first row is used as the programme name. With no rows, course
        ' stays "".
        If dt_students.Rows.Count > 0 Then
            If InStr(dt_students.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt_students.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                course = dt_students.Rows(0).Item(0).ToString
            End If
        End If
        Dim str_center As Object = ""
        param(0) = New SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@sc", SqlDbType.NVarChar, 20)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = sc
        dt_students = New DataTable
        Dim ecode As Object = ""
        ' The centre lookup gives two values: the centre name, printed in the details table and
        ' passed to addfooter, and ecode, which picks the signatory name and the logo.
        dt_students = enrcheck("sp_getstudy", param)
        If dt_students.Rows.Count > 0 Then
            If InStr(dt_students.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt_students.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                str_center = dt_students.Rows(0).Item(0).ToString
                ecode = dt_students.Rows(0).Item(1).ToString
            End If
        End If

        Dim table_Addrs As PdfPTable = New PdfPTable(1)
        table_Addrs.SetTotalWidth(New Single() {100.0F})
        table_Addrs.DefaultCell.BorderWidth = 0
        table_Addrs.DefaultCell.BorderWidthLeft = 0
        table_Addrs.DefaultCell.BorderWidthRight = 0
        table_Addrs.DefaultCell.BorderWidthBottom = 0
        table_Addrs.DefaultCell.BorderWidthTop = 0
        pdfValphr = New Phrase("          This is an acknowledgement of the revised Service Tax collection with following details. ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.VerticalAlignment = 1
        ' Alignment 3 justifies the sentence. The leading spaces in the text act as a first-line
        ' indent.
        pdfValCell.HorizontalAlignment = 3
        pdfValCell.Border = 0
        table_Addrs.AddCell(pdfValCell)
        pdfTable.AddCell(table_Addrs)

        ' The four relative widths add up to 100. The first row uses all four columns for two
        ' label/value pairs, and the later rows use one label cell plus a value cell spanning
        ' three columns.
        Dim ptab As PdfPTable = New PdfPTable(4)
        ptab.SetTotalWidth(New Single() {24, 37, 20, 19})
        Dim lbl_arr() As String = {"Name of the Student", "Enrollment Number", "Father / Guardian Name", "Program Studying", "Study Centre"}
        ' val_arr is sized from lbl_arr, so index e always pairs a label with its value. Adding a
        ' label needs a matching val_arr assignment and a wider loop bound below.
        Dim val_arr(lbl_arr.Length - 1) As String
        ' Name and guardian are upper-cased. Enrollment number, programme and centre are printed
        ' as returned.
        val_arr(0) = UCase(sname)
        val_arr(1) = regno
        val_arr(2) = UCase(gname)
        val_arr(3) = course
        val_arr(4) = str_center
        ' The name pair and enrollment pair share the first row, on a light grey background with
        ' top and bottom rules. VerticalAlignment 5 centres the text vertically.
        pdfValphr = New Phrase(lbl_arr(0), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.VerticalAlignment = 5
        pdfValCell.Border = 0
        pdfValCell.BorderWidthLeft = 0
        pdfValCell.BorderWidthRight = 0
        pdfValCell.BorderWidthTop = 0.25
        pdfValCell.BorderWidthBottom = 0.25
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.BackgroundColor = iTextSharp.text.Color.LIGHT_GRAY
        ptab.AddCell(pdfValCell)
        pdfValphr = New Phrase(val_arr(0), FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.VerticalAlignment = 5
        pdfValCell.Border = 0
        pdfValCell.BorderWidthLeft = 0
        pdfValCell.BorderWidthRight = 0
        pdfValCell.BorderWidthTop = 0.25
        pdfValCell.BorderWidthBottom = 0.25
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.BackgroundColor = iTextSharp.text.Color.LIGHT_GRAY
        ptab.AddCell(pdfValCell)
        pdfValphr = New Phrase(lbl_arr(1), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.VerticalAlignment = 5
        pdfValCell.Border = 0
        pdfValCell.BorderWidthLeft = 0
        pdfValCell.BorderWidthRight = 0
        pdfValCell.BorderWidthTop = 0.25
        pdfValCell.BorderWidthBottom = 0.25
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.BackgroundColor = iTextSharp.text.Color.LIGHT_GRAY
        ptab.AddCell(pdfValCell)
        pdfValphr = New Phrase(val_arr(1), FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.VerticalAlignment = 5
        pdfValCell.Border = 0
        pdfValCell.BorderWidthLeft = 0
        pdfValCell.BorderWidthRight = 0
        pdfValCell.BorderWidthTop = 0.25
        pdfValCell.BorderWidthBottom = 0.25
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.BackgroundColor = iTextSharp.text.Color.LIGHT_GRAY
        ptab.AddCell(pdfValCell)


        ' Rows 2 to 4 (guardian, programme, centre) each take a full row. The label fills column 0
        ' and Colspan 3 stretches the value across columns 1 to 3, so each iteration adds exactly
        ' 4 columns' worth of cells and keeps the grid aligned.
        For e As Int16 = 2 To 4
            pdfValphr = New Phrase(lbl_arr(e), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
            pdfValCell = New PdfPCell(pdfValphr)
            pdfValCell.VerticalAlignment = 5
            pdfValCell.Border = 0
            pdfValCell.BorderWidthLeft = 0
            pdfValCell.BorderWidthRight = 0
            pdfValCell.BorderWidthTop = 0
            pdfValCell.BorderWidthBottom = 0.25
            pdfValCell.HorizontalAlignment = 0
            ptab.AddCell(pdfValCell)
            pdfValphr = New Phrase(val_arr(e), FontFactory.GetFont("calibri", 8, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
            pdfValCell = New PdfPCell(pdfValphr)
            pdfValCell.VerticalAlignment = 5
            pdfValCell.Colspan = 3
            pdfValCell.Border = 0
            pdfValCell.BorderWidthLeft = 0
            pdfValCell.BorderWidthRight = 0
            pdfValCell.BorderWidthTop = 0
            pdfValCell.BorderWidthBottom = 0.25
            pdfValCell.HorizontalAlignment = 0
            ptab.AddCell(pdfValCell)
        Next

        pdfTable.AddCell(ptab)

        ' Section caption wrapped in blank rows above and below, the same pattern used before the
        ' payments table.
        Dim table_Int As PdfPTable = New PdfPTable(1)
        table_Int.SetTotalWidth(New Single() {100.0F})
        pdfValphr = New Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.Border = 0
        table_Int.AddCell(pdfValCell)

        pdfValphr = New Phrase("Dues on Servicetax Revision 2015", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.Border = 0
        table_Int.AddCell(pdfValCell)

        pdfValphr = New Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.Border = 0
        table_Int.AddCell(pdfValCell)
        pdfTable.AddCell(table_Int)

        ' Nine columns, where the first and last (width 5 each) are borderless blank margins. This
        ' indents the seven bordered data columns inside the page width.
        Dim p8tab As PdfPTable = New PdfPTable(9)
        p8tab.SetTotalWidth(New Single() {5, 5, 15, 15, 15, 15, 15, 10, 5})
        p8tab.HorizontalAlignment = 1

        Dim phd_tax_col() As String = {"", "Slno", "Mode", "Inst. Dated", "Due", "Old. Tax", "New Tax", "Difference", ""}
        Dim ist8col As Int16
        ' The header row puts the empty margin captions at positions 0 and 8 without borders, and
        ' boxes the seven real captions.
        For ist8col = 0 To 8
            If ist8col = 0 Or ist8col = 8 Then
                pdfValphr = New Phrase(phd_tax_col(ist8col), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
                pdfValCell = New PdfPCell(pdfValphr)
                pdfValCell.Border = 0
                pdfValCell.HorizontalAlignment = 1
                p8tab.AddCell(pdfValCell)
            Else
                pdfValphr = New Phrase(phd_tax_col(ist8col), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
                pdfValCell = New PdfPCell(pdfValphr)
                pdfValCell.Border = 0
                pdfValCell.BorderWidthLeft = 0.25
                pdfValCell.BorderWidthRight = 0.25
                pdfValCell.BorderWidthTop = 0.25
                pdfValCell.BorderWidthBottom = 0.25
                pdfValCell.HorizontalAlignment = 1
                p8tab.AddCell(pdfValCell)
            End If
        Next

        param(0) = New SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 20)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = current_regno
        dt_students = New DataTable
        ' Each result row is expected to have at least seven columns, in the same order as the
        ' captions from Slno to Difference.
        dt_students = enrcheck("st2015_getoldpay1", param)
        If dt_students.Rows.Count > 0 Then
            If InStr(dt_students.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt_students.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                Dim i8tav, i8tac As Int16
                For i8tav = 0 To dt_students.Rows.Count - 1
                    ' Cell index i8tac runs 0 to 8, and data column i8tac - 1 is printed for 1 to
                    ' 7. For example, i8tac = 1 prints column 0 (Slno) and i8tac = 7 prints column
                    ' 6 (Difference). Indices 0 and 8 only add blank margin cells, so every data
                    ' row fills exactly nine cells.
                    For i8tac = 0 To 8
                        If (i8tac = 0) Or (i8tac = 8) Then
                            pdfValphr = New Phrase("", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
                            pdfValCell = New PdfPCell(pdfValphr)
                            pdfValCell.Border = 0
                            pdfValCell.HorizontalAlignment = 1
                            p8tab.AddCell(pdfValCell)
                        Else
                            pdfValphr = New Phrase(dt_students.Rows(i8tav).Item(i8tac - 1).ToString, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
                            pdfValCell = New PdfPCell(pdfValphr)
                            pdfValCell.Border = 0
                            pdfValCell.BorderWidthLeft = 0.25
                            pdfValCell.BorderWidthRight = 0.25
                            pdfValCell.BorderWidthTop = 0.25
                            pdfValCell.BorderWidthBottom = 0.25
                            pdfValCell.HorizontalAlignment = 1
                            p8tab.AddCell(pdfValCell)
                        End If
                    Next
                Next
            End If
        End If
        pdfTable.AddCell(p8tab)


        'Revised Payments

        Dim t_otax As PdfPTable = New PdfPTable(1)
        t_otax.SetTotalWidth(New Single() {100.0F})
        pdfValphr = New Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.Border = 0
        t_otax.AddCell(pdfValCell)

        pdfValphr = New Phrase("Payments on Service Tax Revision 2015", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.Border = 0
        t_otax.AddCell(pdfValCell)

        pdfValphr = New Phrase(" ", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLUE))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.Border = 0
        t_otax.AddCell(pdfValCell)
        pdfTable.AddCell(t_otax)


        ' Seven bordered columns with no margin columns. The relative widths add up to 100, and
        ' the widest share goes to the drawn-from column.
        Dim p9tab As PdfPTable = New PdfPTable(7)
        p9tab.SetTotalWidth(New Single() {5, 10, 15, 10, 25, 15, 20})
        p9tab.HorizontalAlignment = 1

        Dim olddd_tax_col() As String = {"Slno", "Mode", "Inst. Dated", "insamount", "Drawn from", "Instrument No.", "Receipt"}
        Dim i9col As Int16
        For i9col = 0 To 6
            pdfValphr = New Phrase(olddd_tax_col(i9col), FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
            pdfValCell = New PdfPCell(pdfValphr)
            pdfValCell.Border = 0
            pdfValCell.BorderWidthLeft = 0.25
            pdfValCell.BorderWidthRight = 0.25
            pdfValCell.BorderWidthTop = 0.25
            pdfValCell.BorderWidthBottom = 0.25
            pdfValCell.HorizontalAlignment = 1
            p9tab.AddCell(pdfValCell)
        Next
        param(0) = New SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 20)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = current_regno
        dt_students = New DataTable
        ' Result rows map one-to-one onto the seven captions. Cell i9tac prints column i9tac with
        ' no offset, unlike the dues table.
        dt_students = enrcheck("st2015_getoldpay2", param)
        If dt_students.Rows.Count > 0 Then
            If InStr(dt_students.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt_students.Rows(0).Item(0).ToString)
                Exit Sub
            Else
                Dim i9tav, i9tac As Int16
                For i9tav = 0 To dt_students.Rows.Count - 1
                    For i9tac = 0 To 6
                        pdfValphr = New Phrase(dt_students.Rows(i9tav).Item(i9tac).ToString, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
                        pdfValCell = New PdfPCell(pdfValphr)
                        pdfValCell.Border = 0
                        pdfValCell.BorderWidthLeft = 0.25
                        pdfValCell.BorderWidthRight = 0.25
                        pdfValCell.BorderWidthTop = 0.25
                        pdfValCell.BorderWidthBottom = 0.25
                        pdfValCell.HorizontalAlignment = 1
                        p9tab.AddCell(pdfValCell)
                    Next
                Next
            End If
        End If
        pdfTable.AddCell(p9tab)

        ' Two-column signature block with cells added in pairs. The four empty cells here make two
        ' blank rows, and the date and "For" cells that follow form one row.
        Dim p12tab As PdfPTable = New PdfPTable(2)
        p12tab.SetTotalWidth(New Single() {50, 50})
        Dim zp As Int16
        For zp = 1 To 4
            pdfValphr = New Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
            pdfValCell.FixedHeight = 150
            pdfValCell = New PdfPCell(pdfValphr)
            pdfValCell.HorizontalAlignment = 2
            pdfValCell.Border = 0
            p12tab.AddCell(pdfValCell)
        Next

        ' Now() is printed as day, abbreviated month, four-digit year and 24-hour time, using the
        ' current culture's month names.
        pdfValphr = New Phrase("Date : " & Convert.ToDateTime(Now()).ToString("dd MMM yyyy HH:mm"), FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 0
        pdfValCell.Border = 0
        ' A fixed leading of 30 points (multiplier 0) pushes the date line lower in its row,
        ' leaving space above it.
        pdfValCell.SetLeading(30, 0.0F)
        p12tab.AddCell(pdfValCell)

        param(0) = New SqlClient.SqlParameter
        ' This parameter is declared with length 5, unlike the 20 used for the other lookups.
        param(0) = New SqlClient.SqlParameter("@code", SqlDbType.NVarChar, 5)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = ecode

        dt_students = New DataTable
        ' This lookup has no "Error" check. With no rows, the line reads "For " followed by
        ' nothing, and any message text in the first cell would be printed as the name.
        dt_students = enrcheck("sp_getcname", param)
        Dim CName As Object = ""
        If dt_students.Rows.Count > 0 Then
            CName = dt_students.Rows(0).Item(0).ToString
        End If
        ' LTrim(RTrim(...)) removes padding from both ends, for example from a fixed-width
        ' character column.
        pdfValphr = New Phrase("For " & LTrim(RTrim(CName)), FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 2
        pdfValCell.Border = 0
        pdfValCell.SetLeading(40, 0.0F)
        p12tab.AddCell(pdfValCell)

        Dim zq As Int16
        ' Four more empty cells make two blank rows. The next empty cell plus the "Issued by" cell
        ' make the last row, so "Issued by" sits right-aligned in the right column.
        For zq = 1 To 4
            pdfValphr = New Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
            pdfValCell.FixedHeight = 150
            pdfValCell = New PdfPCell(pdfValphr)
            pdfValCell.HorizontalAlignment = 2
            pdfValCell.Border = 0
            p12tab.AddCell(pdfValCell)
        Next
        pdfValphr = New Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 2
        pdfValCell.Border = 0
        p12tab.AddCell(pdfValCell)

        ' The trailing spaces keep the right-aligned text a little away from the right edge.
        pdfValphr = New Phrase("Issued by " + regby + "       ", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        pdfValCell.FixedHeight = 150
        pdfValCell = New PdfPCell(pdfValphr)
        pdfValCell.HorizontalAlignment = 2
        pdfValCell.Border = 0
        pdfValCell.SetLeading(40, 0.0F)
        p12tab.AddCell(pdfValCell)

        pdfTable.AddCell(p12tab)

        'PDF Document
        Dim filePath As Object = file_path & regno & "_str.pdf"
        ' Generate the PDF document programmatically and save to a file
        Using fs As System.IO.FileStream = System.IO.File.Create(filePath)
            ' A new Document() uses iTextSharp's default A4 page. The Using block only closes the
            ' stream, so doc.Close() must run before the block ends for the PDF to be complete.
            Dim doc As New Document()
            Dim outPutWriter As Object = PdfWriter.GetInstance(doc, fs)
            doc.Open()
            ' Only these five codes get a logo, and any other ecode gives a PDF with no image.
            ' Each branch is identical apart from the code used in the file name and the query.
            If ecode = "FL" Then
                'Header Logo Needs
                Dim ptbl4 As Object = New PdfPTable(1)
                Dim imageName As Object = file_path & "FL.png"
                ' The logo is fetched only when the cached PNG is missing from the temp folder.
                ' After the first run for a code, the file on disk is used, and later database
                ' changes to the logo are not picked up until that file is deleted.
                If Not System.IO.File.Exists(imageName) Then
                    Dim con As New SqlClient.SqlConnection
                    con.ConnectionString = CN3
                    Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='FL'")
                    cmd.Connection = con
                    cmd.CommandType = CommandType.Text
                    Dim sdp As New SqlClient.SqlDataAdapter(cmd)
                    Dim table As New System.Data.DataTable
                    ' Fill opens and closes the connection itself. Row 0 must exist and hold the
                    ' logo bytes, which are read into an image and saved as the cache file.
                    sdp.Fill(table)
                    Dim PictureBox1 As New PictureBox
                    Dim mstream As Object = New System.IO.MemoryStream(CType(table.Rows(0).Item(0), Byte()))
                    PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
                    Dim bit As Object = PictureBox1.Image
                    ' The image is saved through System.Drawing's Save with a file name only, so
                    ' the format it is written in is not set here.
                    bit.Save(imageName)
                    bit.Dispose()
                    PictureBox1.Dispose()
                    mstream.Dispose()
                End If

                ' The image is scaled to 30% and placed absolutely at x 490, y 805 points from the
                ' bottom-left corner. On a 595 by 842 A4 page this is near the top-right corner,
                ' outside the normal flow of content.
                Dim image As Object = iTextSharp.text.Image.GetInstance(imageName)
                image.ScalePercent(30.0F)
                image.SetAbsolutePosition(490, 805)
                doc.Add(image)
            ElseIf ecode = "HC" Then
                Dim ptbl4 As Object = New PdfPTable(1)
                Dim imageName As Object = file_path & "HC.png"
                If Not System.IO.File.Exists(imageName) Then
                    Dim con As New SqlClient.SqlConnection
                    con.ConnectionString = CN3
                    Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='HC'")
                    cmd.Connection = con
                    cmd.CommandType = CommandType.Text
                    Dim sdp As New SqlClient.SqlDataAdapter(cmd)
                    Dim table As New System.Data.DataTable
                    sdp.Fill(table)
                    Dim PictureBox1 As New PictureBox
                    Dim mstream As Object = New System.IO.MemoryStream(CType(table.Rows(0).Item(0), Byte()))
                    PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
                    Dim bit As Object = PictureBox1.Image
                    bit.Save(imageName)
                    bit.Dispose()
                    PictureBox1.Dispose()
                    mstream.Dispose()
                End If

                Dim image As Object = iTextSharp.text.Image.GetInstance(imageName)
                image.ScalePercent(30.0F)
                image.SetAbsolutePosition(490, 805)
                doc.Add(image)
            ElseIf ecode = "RC" Then

                Dim ptbl4 As Object = New PdfPTable(1)
                Dim imageName As Object = file_path & "RC.png"
                If Not System.IO.File.Exists(imageName) Then
                    Dim con As New SqlClient.SqlConnection
                    con.ConnectionString = CN3
                    Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='RC'")
                    cmd.Connection = con
                    cmd.CommandType = CommandType.Text
                    Dim sdp As New SqlClient.SqlDataAdapter(cmd)
                    Dim table As New System.Data.DataTable
                    sdp.Fill(table)
                    Dim PictureBox1 As New PictureBox
                    Dim mstream As Object = New System.IO.MemoryStream(CType(table.Rows(0).Item(0), Byte()))
                    PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
                    Dim bit As Object = PictureBox1.Image
                    bit.Save(imageName)
                    bit.Dispose()
                    PictureBox1.Dispose()
                    mstream.Dispose()
                End If

                Dim image As Object = iTextSharp.text.Image.GetInstance(imageName)
                image.ScalePercent(30.0F)
                image.SetAbsolutePosition(490, 805)
                doc.Add(image)
            ElseIf ecode = "UQ" Then
                Dim ptbl4 As Object = New PdfPTable(1)
                Dim imageName As Object = file_path & "UQ.png"
                If Not System.IO.File.Exists(imageName) Then
                    Dim con As New SqlClient.SqlConnection
                    con.ConnectionString = CN3
                    Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='UQ'")
                    cmd.Connection = con
                    cmd.CommandType = CommandType.Text
                    Dim sdp As New SqlClient.SqlDataAdapter(cmd)
                    Dim table As New System.Data.DataTable
                    sdp.Fill(table)
                    Dim PictureBox1 As New PictureBox
                    Dim mstream As Object = New System.IO.MemoryStream(CType(table.Rows(0).Item(0), Byte()))
                    PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
                    Dim bit As Object = PictureBox1.Image
                    bit.Save(imageName)
                    bit.Dispose()
                    PictureBox1.Dispose()
                    mstream.Dispose()
                End If

                Dim image As Object = iTextSharp.text.Image.GetInstance(imageName)
                image.ScalePercent(30.0F)
                image.SetAbsolutePosition(490, 805)
                doc.Add(image)
            ElseIf ecode = "FF" Then
                Dim ptbl4 As Object = New PdfPTable(1)
                Dim imageName As Object = file_path & "FF.png"
                If Not System.IO.File.Exists(imageName) Then
                    Dim con As New SqlClient.SqlConnection
                    con.ConnectionString = CN3
                    Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='FF'")
                    cmd.Connection = con
                    cmd.CommandType = CommandType.Text
                    Dim sdp As New SqlClient.SqlDataAdapter(cmd)
                    Dim table As New System.Data.DataTable
                    sdp.Fill(table)
                    Dim PictureBox1 As New PictureBox
                    Dim mstream As Object = New System.IO.MemoryStream(CType(table.Rows(0).Item(0), Byte()))
                    PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
                    Dim bit As Object = PictureBox1.Image
                    bit.Save(imageName)
                    bit.Dispose()
                    PictureBox1.Dispose()
                    mstream.Dispose()
                End If

                Dim image As Object = iTextSharp.text.Image.GetInstance(imageName)
                image.ScalePercent(30.0F)
                image.SetAbsolutePosition(490, 805)
                doc.Add(image)
            End If
            ' The footer is set up with the writer after Open and before the table is added, so it
            ' is in place while the body pages are produced.
            addfooter(outPutWriter, str_center)
            ' The whole layout is added at once as one outer table, which iTextSharp splits across
            ' pages if it is too tall.
            doc.Add(pdfTable)
            doc.Close()
        End Using
        'open application
        Dim Prog As Object = New System.Diagnostics.Process
        ' With the default shell execution, a .pdf path opens in the system's associated viewer.
        ' Dispose releases only the Process object here, not the viewer it launched.
        Prog.StartInfo.FileName = filePath
        Prog.StartInfo.CreateNoWindow = True
        Prog.Start()
        Prog.Dispose()

        'PDF Doc Ends
    End Sub

End Class
