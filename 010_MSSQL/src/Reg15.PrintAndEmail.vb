' Builds pieces of a printable registration slip with iTextSharp, looks up display values in SQL
' Server, and handles the buttons that produce the slip and request the hall-ticket mail. Each
' shared Add helper creates one PdfPCell, sets its font, padding, border and colspan, and appends
' it to the table the caller passes in, so the caller's colspans decide where rows break.
' AddNestedTable builds a whole label/value grid as a single cell and can end it with a Code 128
' barcode. The lookup functions each call a SQL table function with one parameter and fall back to
' a default value when it returns no rows. Button3 sends the mail only after ftpmove succeeds.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Public Class Reg15
    Inherits System.Windows.Forms.Form

#Region "pdf"

    ''' <summary>
    ''' Wraps label/value pairs in an inner table and adds that table to the outer table as one cell
    ''' spanning colspan columns. Headings(i) is paired with fields(i), so fields needs at least as
    ''' many entries as Headings.
    ''' </summary>
    Public Shared Sub AddNestedTable(ByVal table As PdfPTable, ByVal numberOfColumns As Integer, ByVal IsLastFieldIsBarcode As Boolean, ByVal Headings() As String, ByVal headingcolspan As Integer, ByVal fields() As String, ByVal fieldcolspan As Integer, ByVal colspan As Integer, ByVal fontsize As Single, ByVal style As Integer, ByVal cellborder As Integer)
        Dim celltable As New PdfPTable(numberOfColumns)
        Dim columnWidth() As Integer
        ' SetWidths needs exactly one width per column, so numberOfColumns must be 2, 3 or 4. The
        ' widths are relative: with 3 columns the label gets 18 of 100 parts and the value 62.
        If numberOfColumns = 2 Then
            columnWidth = New Integer() {18, 82}
        ElseIf numberOfColumns = 3 Then
            columnWidth = New Integer() {18, 62, 20}
        Else
            columnWidth = New Integer() {20, 40, 20, 30}
        End If
        celltable.SetWidths(columnWidth)

        ' Without a barcode, each heading and field becomes a bold label cell and a value cell.
        ' With numberOfColumns 2 and both colspans 1, each pair fills exactly one row.
        If IsLastFieldIsBarcode.Equals(False) Then
            For i As Integer = 0 To Headings.Length - 1
                Dim phrase5 As New Phrase(Headings(i), FontFactory.GetFont("Arial", fontsize, iTextSharp.text.Font.BOLD, Color.BLACK))

                Dim cell5 As New PdfPCell(phrase5)
                cell5.Border = 0
                cell5.HorizontalAlignment = 0
                cell5.Colspan = headingcolspan
                celltable.AddCell(cell5)

                Dim phrase As Phrase
                ' Only the first value uses the caller's fontsize; every later value is fixed at 9
                ' points.
                If i = 0 Then
                    phrase = (New Phrase(fields(i), FontFactory.GetFont("Arial", fontsize, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                Else
                    phrase = (New Phrase(fields(i), FontFactory.GetFont("Arial", 9, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                End If
                Dim cell As New PdfPCell(phrase)
                cell.HorizontalAlignment = 0
                cell.Border = 0
                cell.Colspan = fieldcolspan
                celltable.AddCell(cell)
            Next
        Else
            ' Adds twelve empty, borderless cells before the barcode layout's labels.
            For i = 0 To 5
                Dim phrase8 As New Phrase("", FontFactory.GetFont("Arial", 9, iTextSharp.text.Font.BOLD, Color.BLACK))
                Dim cell8 As New PdfPCell
                cell8.Border = 0
                cell8.HorizontalAlignment = 0
                cell8.Colspan = 0
                celltable.AddCell(cell8)

                Dim phrase7 As New Phrase("", FontFactory.GetFont("Arial", 9, iTextSharp.text.Font.NORMAL, Color.BLACK))
                Dim cell7 As New PdfPCell
                cell7.HorizontalAlignment = 0
                cell7.Border = 0
                cell7.Colspan = 0
                celltable.AddCell(cell7)

            Next

            ' Stops one heading short because the last field becomes the barcode. For example,
            ' with 4 headings and 4 fields, pairs 0 to 2 are written, field 2 in bold 12 point,
            ' and field 3 is encoded as a barcode spanning 3 columns.
            For i = 0 To Headings.Length - 2
                Dim phrase5 As New Phrase(Headings(i), FontFactory.GetFont("Arial", fontsize, iTextSharp.text.Font.BOLD, Color.BLACK))

                Dim cell5 As New PdfPCell(phrase5)
                cell5.Border = 0
                cell5.HorizontalAlignment = 0
                cell5.Colspan = headingcolspan
                celltable.AddCell(cell5)

                Dim phrase As Phrase
                If i = Headings.Length - 2 Then
                    phrase = (New Phrase(fields(i), FontFactory.GetFont("Arial", 12, iTextSharp.text.Font.BOLD, Color.BLACK)))
                Else
                    phrase = (New Phrase(fields(i), FontFactory.GetFont("Arial", 9, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                End If

                Dim cell As New PdfPCell(phrase)
                cell.HorizontalAlignment = 0
                cell.Border = 0
                cell.Colspan = fieldcolspan
                celltable.AddCell(cell)
            Next
            AddBarCode(celltable, fields(fields.Length - 1), 3, 0) 'add barcode
        End If

        ' Zero padding makes the inner table fill the outer cell. cellborder controls the only
        ' visible border of the whole block.
        Dim cellcontact As New PdfPCell(celltable)
        cellcontact.Padding = 0
        cellcontact.Colspan = colspan
        cellcontact.Border = cellborder
        table.AddCell(cellcontact)

    End Sub

    ''' <summary>
    ''' Puts the Code 128 image for BarcodeText in a cell of fixed height 50. The large left and
    ''' right padding narrows the space the image is drawn in.
    ''' </summary>
    Public Shared Sub AddBarCode(ByVal table As PdfPTable, BarcodeText As String, ByVal colspan As Integer, ByVal bordersize As Integer)
        Dim barcodeimage As Image = CreateBarcodeImage(BarcodeText)
        Dim cell As New PdfPCell(barcodeimage)
        cell.FixedHeight = 50
        cell.PaddingTop = 20
        cell.PaddingRight = 40
        cell.PaddingLeft = 60
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_RIGHT
        cell.Border = bordersize
        cell.Colspan = colspan
        table.AddCell(cell)
    End Sub

    ''' <summary>
    ''' Adds text justified on both edges in 'calibri' at the given size. Margintop is applied as
    ''' top padding.
    ''' </summary>
    Public Shared Sub AddParagraph(ByVal table As PdfPTable, ByVal Text As String, ByVal Margintop As Integer, ByVal colspan As Integer, ByVal fontsize As Single, ByVal style As Integer, ByVal cellborder As Integer)

        Dim p As New Paragraph(Text, FontFactory.GetFont("calibri", fontsize, iTextSharp.text.Font.NORMAL, Color.BLACK))
        p.Alignment = Element.ALIGN_JUSTIFIED
        Dim cell As New PdfPCell(p)
        cell.Colspan = colspan
        cell.PaddingTop = Margintop
        cell.Border = cellborder
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        table.AddCell(cell)

    End Sub
    ''' <summary>
    ''' Draws a horizontal rule as an empty cell whose only black line is its bottom border,
    ''' boderBottomWidth thick. cellBorderWidth sets which borders the cell starts with.
    ''' </summary>
    Public Shared Sub AddHrizontalRow(ByVal table As PdfPTable, ByVal path As String, ByVal Alt As String, ByVal cellBorderWidth As Integer, ByVal colspan As Integer, ByVal boderBottomWidth As Single)
        Dim contactcell As New PdfPCell()
        contactcell.Border = cellBorderWidth

        contactcell.Colspan = colspan
        contactcell.BorderWidthBottom = boderBottomWidth
        contactcell.BorderColorBottom = Color.BLACK
        table.AddCell(contactcell)

    End Sub
    ''' <summary>
    ''' Adds a bold Arial text cell. allign is passed straight to HorizontalAlignment, so it takes
    ''' iTextSharp Element alignment values.
    ''' </summary>
    Public Shared Sub AddText(ByVal table As PdfPTable, ByVal Text As String, ByVal allign As Integer, ByVal Margintop As Integer, ByVal colspan As Integer, ByVal fontSize As Single, ByVal style As Integer, ByVal cellborder As Integer)

        Dim phrase As New Phrase(Text, FontFactory.GetFont("Arial", fontSize, iTextSharp.text.Font.BOLD, Color.BLACK))
        Dim cell As New PdfPCell(phrase)
        cell.Colspan = colspan
        cell.PaddingTop = Margintop
        cell.HorizontalAlignment = allign
        cell.Border = cellborder
        table.AddCell(cell)

    End Sub
    ''' <summary>
    ''' Encodes barcodeText as Code 128 with a generated checksum and the text printed under the
    ''' bars. The result is rendered to a PNG in memory and the bytes are loaded as an iTextSharp
    ''' image.
    ''' </summary>
    Private Shared Function CreateBarcodeImage(ByVal barcodeText As String) As Image
        Dim oBarcode128 As New Barcode128
        oBarcode128.ChecksumText = True
        oBarcode128.GenerateChecksum = True
        oBarcode128.StartStopText = True
        oBarcode128.Code = barcodeText
        oBarcode128.AltText = barcodeText
        oBarcode128.GenerateChecksum = True
        oBarcode128.BarHeight = 20
        Dim bm = oBarcode128.CreateDrawingImage(System.Drawing.Color.Black, System.Drawing.Color.White)
        Dim ms As New MemoryStream
        ' Encoding into a MemoryStream keeps the image off disk. Image.GetInstance reads the PNG
        ' from the stream's byte array.
        bm.Encode(ms, SkiaSharp.SKEncodedImageFormat.Png, 100)
        Return Image.GetInstance(ms.ToArray())
    End Function
    'function to get center full name
    Private Function getccfull(ByVal cc As String) As String
        ' If Open fails the error is ignored. SqlDataAdapter.Fill opens a closed connection
        ' itself, so a real connection failure is raised from Fill below instead.
        Dim dynconstr As String = My.Settings.AgentConnectionString
        Dim dyncon As New SqlConnection(dynconstr)
        Dim retval(1, 5) As String
        Try
            dyncon.Open()
        Catch ex As Exception

        End Try
        Dim dynds As New DataSet
        Dim dyndt As New DataTable
        Dim qry As String
        qry = "select * from f_getccname (@cc)"
        Dim dynda As New SqlDataAdapter(qry, dyncon)
        ' A Nothing argument is sent as an empty string rather than a null parameter.
        dynda.SelectCommand.Parameters.AddWithValue("@cc", If(cc, ""))

        dynda.SelectCommand.CommandType = CommandType.Text
        dynda.SelectCommand.CommandTimeout = 500
        dynda.Fill(dyndt)
        ' Returns the ccentrefull column of the first row. When the function returns no rows, the
        ' input code is returned unchanged.
        If dyndt.Rows.Count > 0 Then
            getccfull = dyndt.Rows(0).Item("ccentrefull")
        Else
            getccfull = cc
        End If
    End Function

    'function to get registration time
    Private Function getregtime(ByVal rno As String) As String
        Dim dynconstr As String = My.Settings.AgentConnectionString
        Dim dyncon As New SqlConnection(dynconstr)
        Dim retval(1, 5) As String
        Try
            dyncon.Open()
        Catch ex As Exception

        End Try
        Dim dynds As New DataSet
        Dim dyndt As New DataTable
        Dim qry As String
        qry = "select * from f_getrtime (@rno)"
        Dim dynda As New SqlDataAdapter(qry, dyncon)
        dynda.SelectCommand.Parameters.AddWithValue("@rno", If(rno, ""))

        dynda.SelectCommand.CommandType = CommandType.Text
        dynda.SelectCommand.CommandTimeout = 500
        dynda.Fill(dyndt)
        ' Returns regtime from the first row, or "00:00" when no row matches rno.
        If dyndt.Rows.Count > 0 Then
            getregtime = dyndt.Rows(0).Item("regtime")
        Else
            getregtime = "00:00"
        End If
    End Function

    'function to get test centre full name
    Private Function gettcfull(ByVal tcc As String) As String
        Dim dynconstr As String = My.Settings.AgentConnectionString
        Dim dyncon As New SqlConnection(dynconstr)
        Dim retval(1, 5) As String
        Try
            dyncon.Open()
        Catch ex As Exception

        End Try
        Dim dynds As New DataSet
        Dim dyndt As New DataTable
        Dim qry As String
        qry = "select * from f_gettcname (@tcc)"
        Dim dynda As New SqlDataAdapter(qry, dyncon)
        dynda.SelectCommand.Parameters.AddWithValue("@tcc", If(tcc, ""))

        dynda.SelectCommand.CommandType = CommandType.Text
        dynda.SelectCommand.CommandTimeout = 500
        dynda.Fill(dyndt)
        ' Returns testcentrefull from the first row, or the input code when nothing matches.
        If dyndt.Rows.Count > 0 Then
            gettcfull = dyndt.Rows(0).Item("testcentrefull")
        Else
            gettcfull = tcc
        End If
    End Function
    ''' <summary>
    ''' Adds the logo image in a cell 40 high; BarcodeText is not read. The relative path is
    ''' resolved against the current directory, and backslashes are swapped for the platform
    ''' separator so the path also resolves where '/' is the separator.
    ''' </summary>
    Public Shared Sub Addimage(ByVal table As PdfPTable, BarcodeText As String, ByVal colspan As Integer, ByVal bordersize As Integer)
        Dim barcodeimage As Image = iTextSharp.text.Image.GetInstance(IO.Path.GetFullPath(Replace("..\..\resources\logoff.png", "\", IO.Path.DirectorySeparatorChar)))
        Dim cell As New PdfPCell(barcodeimage)
        cell.FixedHeight = 40
        cell.Border = bordersize
        cell.Colspan = colspan
        table.AddCell(cell)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim rno = tregno.Text
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim cmd As New SqlCommand("sp_fillregistration")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()


        ' Passes the registration number as NVarChar(20), so longer text is truncated by the
        ' parameter size.
        Dim sparam As New SqlParameter("@rno", SqlDbType.NVarChar, 20)
        sparam.Direction = ParameterDirection.Input
        sparam.Value = rno
        cmd.Parameters.Add(sparam)

        da = New SqlDataAdapter(cmd)
        cmd.Connection = newreg.OpenConnection()
        Try
            ' A failed load does not raise an error. Instead the table gets a single desc column
            ' holding the exception text.
            da.Fill(dt)
        Catch ex As Exception

            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        ' The connection is closed before the hall ticket is generated, and generateslip1 runs even
        ' when the load failed.
        newreg.CloseConnection(cmd.Connection)
        generateslip1(rno)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' At least one of the three mail-preference options must be checked before anything is
        ' sent.
        If Not rbpmail1.Checked And Not rbpmail2.Checked And Not rbpmail3.Checked Then
            MsgBox("There is no preference of mail id.")
            Exit Sub
        End If
        ' An empty or invalid pmail ends the handler with no message.
        If pmail <> "" Then
            If IsValidEmail1(pmail) = True Then
                Dim sparam(3) As SqlParameter
                Dim retval As String
                Dim dt As New DataTable

                retval = ""
                Dim rno = Trim(tregno.Text)
                ' The file move must succeed first; any exception shows "Error 1" and stops before
                ' the mail procedure is called.
                Try
                    ftpmove(fname, rno)
                Catch ex As Exception
                    MsgBox("Error 1")
                    Exit Sub
                End Try

                sparam(0) = New SqlParameter("@regno", SqlDbType.NVarChar, 20)
                sparam(0).Direction = ParameterDirection.Input
                sparam(0).Value = rno

                sparam(1) = New SqlParameter("@stregno", SqlDbType.NVarChar, 20)
                sparam(1).Direction = ParameterDirection.Input
                sparam(1).Value = stregno

                sparam(2) = New SqlParameter("@wac", SqlDbType.NVarChar, 50)
                sparam(2).Direction = ParameterDirection.Input
                ' The web access code is computed from the trimmed registration number by
                ' newreg.webAccesscode.
                sparam(2).Value = newreg.webAccesscode(rno)

                sparam(3) = New SqlParameter("@receivers", SqlDbType.NVarChar, 500)
                sparam(3).Direction = ParameterDirection.Input
                sparam(3).Value = pmail

                dt = newreg.filldatatable1("sp_hallticketmsg", sparam)
                ' A non-empty value in the first cell of the first row is treated as an error
                ' message from sp_hallticketmsg. No rows, or an empty value, counts as success.
                If dt.Rows.Count > 0 Then
                    retval = dt.Rows(0).Item(0).ToString
                End If
                If retval <> "" Then MsgBox("Error in sending hallticket mail" & retval)
            End If
        End If

    End Sub
#End Region

#Region ""
    ''' <summary>
    ''' The Handles clauses attach these handlers to the controls' TextChanged events, so they run
    ''' on every change, but their bodies are empty.
    ''' </summary>
    Private Sub lmark_TextChanged(sender As Object, e As EventArgs) Handles lmark.TextChanged

    End Sub
    Private Sub stestdate_TextChanged(sender As Object, e As EventArgs) Handles stestdate.TextChanged

    End Sub
#End Region
End Class
