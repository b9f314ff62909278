' Builds pieces of a PDF with iTextSharp: a nested three-column table filled from a
' stored-procedure result, helpers that wrap text in thin-bordered Calibri 9 cells, and footers
' drawn at a fixed spot on the page. enrcheck runs a named stored procedure with the given
' parameters into a DataTable. If the call fails, enrcheck returns a one-row table whose text
' begins with "Error", and buildNestedTables tests for that before using the data. The footers
' write straight to the writer's DirectContent, so they sit at a fixed position outside the normal
' document flow.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Partial Public Class str15_each
    Inherits System.Windows.Forms.Form

    'nested table added in pdf
    Private Sub buildNestedTables(ByVal outerTable) ' define nested table in seperate method
nesttable:   'from here
        Dim param(0) As SqlClient.SqlParameter 'for paramters 
        param(0) = New SqlClient.SqlParameter("@regno", SqlDbType.NVarChar, 20)
        param(0).Direction = ParameterDirection.Input
        ' The registration number is a fixed value here, so every call looks up the same record.
        param(0).Value = "1001010972812140020"
        Dim dt As New DataTable
        dt = enrcheck("sp_getfeecalcdet", param)
        ' An empty result, or a first cell containing "Error" (enrcheck's failure row), ends the
        ' method before anything is added to outerTable.
        If dt.Rows.Count > 0 Then
            If InStr(dt.Rows(0).Item(0).ToString, "Error") > 0 Then MsgBox(dt.Rows(0).Item(0).ToString) : Exit Sub
        Else
            Exit Sub
        End If
        ' Widths 10 + 95 + 280 give a fixed 385-point table. The three cells added below (blank
        ' spacer, label, value) fill exactly one row.
        Dim nestedTable As Object = New PdfPTable(3) 'define this table as 3 columns
        nestedTable.setTotalWidth(New Single() {10, 95, 280}) ' set column widths
        nestedTable.LockedWidth = True
        nestedTable.HorizontalAlignment = Element.ALIGN_LEFT
        nestedTable.DefaultCell.Border = 0
        addphrase1(nestedTable, "  ", True)
        addphrase(nestedTable, "Name of the student", True)
        addphrase(nestedTable, dt.Rows(0).Item(0).ToString, False)
        ' The whole nested table goes into a single cell of the outer table.
        outerTable.addCell(nestedTable)
        'till here
    End Sub

    ''' <summary>
    ''' The bold variant has zero top and bottom padding, which keeps spacer or label cells tight.
    ''' </summary>
    Private Sub addphrase1(ByRef table, ByVal phr, ByVal boldt)
        If boldt = True Then
            Dim c31 As Object = New PdfPCell(New Phrase(phr, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))) 'take a string and convert into cell using font
            c31.Border = 1
            c31.BorderWidth = 0.25F
            c31.BorderWidthLeft = 0.25
            c31.BorderWidthRight = 0.25
            c31.BorderWidthTop = 0.25
            c31.BorderWidthBottom = 0.25
            c31.PaddingTop = 0
            c31.PaddingBottom = 0
            table.AddCell(c31)
        Else
            Dim c31 As Object = New PdfPCell(New Phrase(phr, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))) 'take a string and convert into cell using font
            c31.Border = 1
            c31.BorderWidth = 0.25F
            c31.BorderWidthLeft = 0.25
            c31.BorderWidthRight = 0.25
            c31.BorderWidthTop = 0.25
            c31.BorderWidthBottom = 0.25
            c31.PaddingTop = 2
            ' Padding = 2 sets all four sides, so it supersedes the PaddingTop line just above.
            c31.Padding = 2
            table.AddCell(c31)
        End If
        'the cells are not separated as we need a content with bold and normal font continuous in a cell
    End Sub
    ''' <summary>
    ''' The bold and normal branches differ only in font style, and both use 2-point top and bottom
    ''' padding.
    ''' </summary>
    Private Sub addphrase(ByRef table, ByVal phr, ByVal boldt)
        If boldt = True Then
            Dim c31 As Object = New PdfPCell(New Phrase(phr, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))) 'take a string and convert into cell using font
            c31.Border = 1
            c31.BorderWidth = 0.25F
            c31.BorderWidthLeft = 0.25F
            c31.BorderWidthRight = 0.25F
            c31.BorderWidthTop = 0.25F
            c31.BorderWidthBottom = 0.25F
            c31.PaddingTop = 2
            c31.PaddingBottom = 2
            table.AddCell(c31)
        Else
            Dim c31 As Object = New PdfPCell(New Phrase(phr, FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))) 'take a string and convert into cell using font
            c31.Border = 1
            c31.BorderWidth = 0.25F
            c31.BorderWidthLeft = 0.25F
            c31.BorderWidthRight = 0.25F
            c31.BorderWidthTop = 0.25F
            c31.BorderWidthBottom = 0.25F
            c31.PaddingTop = 2
            c31.PaddingBottom = 2
            table.AddCell(c31)
        End If
        'the cells are not separated as we need a content with bold and normal font continuous in a cell
    End Sub
    Private Sub addfooter(ByRef writer, ByVal ca)
        ' Column widths 500 + 40 give a 540-point row: the caller's text at 5 points on the left,
        ' a blank cell on the right.
        Dim toa As New PdfPTable(2)
        toa.SetTotalWidth(New Single() {500, 40})
        toa.LockedWidth = True
        toa.DefaultCell.Border = 0
        toa.DefaultCell.BorderWidth = 0
        Dim c1 As Object = New PdfPCell(New Phrase(ca, FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.HorizontalAlignment = 5
        c1.Border = 1
        c1.BorderWidthTop = 0.05
        c1.VerticalAlignment = 1
        toa.AddCell(c1)
        c1 = New PdfPCell(New Phrase(" ", FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.HorizontalAlignment = 5
        c1.Border = 1
        c1.BorderWidthTop = 0.05
        c1.VerticalAlignment = 1
        toa.AddCell(c1)
        Try
            ' WriteSelectedRows(0, -1, ...) draws every row with the table's top-left corner at
            ' (20, 20) on the page, which needs the locked total width set above. Any error is
            ' ignored, so a footer failure does not stop the PDF.
            toa.WriteSelectedRows(0, -1, 20, 20, writer.DirectContent)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses the same layout as addfooter, but always prints the fixed acknowledgement sentence.
    ''' </summary>
    Private Sub addfooter1(ByRef writer, ByVal ca)
        Dim toa As New PdfPTable(2)
        toa.SetTotalWidth(New Single() {500, 40})
        toa.LockedWidth = True
        toa.DefaultCell.Border = 0
        toa.DefaultCell.BorderWidth = 0
        Dim c1 As Object = New PdfPCell(New Phrase("This is an auto generated acknowledgement, No signature is needed.", FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.HorizontalAlignment = 5
        c1.Border = 1
        c1.BorderWidthTop = 0.05
        c1.VerticalAlignment = 1
        toa.AddCell(c1)
        c1 = New PdfPCell(New Phrase(" ", FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK)))
        c1.HorizontalAlignment = 5
        c1.Border = 1
        c1.BorderWidthTop = 0.05
        c1.VerticalAlignment = 1
        toa.AddCell(c1)
        Try
            toa.WriteSelectedRows(0, -1, 20, 20, writer.DirectContent)
        Catch ex As Exception

        End Try
    End Sub
    Public Function enrcheck(ByVal spname, ByRef param()) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand(spname)
        cmd.CommandType = CommandType.StoredProcedure
        ' Each supplied parameter is attached to this command in the order given.
        For Each p As SqlClient.SqlParameter In param
            cmd.Parameters.Add(p)
        Next
        Dim da As Object = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = openconnection()
        Try
            ' Fill runs the procedure and loads its first result set into dt. Any exception is
            ' caught and turned into a returned row instead of being thrown.
            da.Fill(dt)
        Catch ex As Exception
            ' The failure table has one "desc" column and one row holding "Error " plus the
            ' exception text, which callers detect by looking for "Error".
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        ' The connection is closed on both the success and failure paths, because the Catch does
        ' not rethrow.
        newreg.CloseConnection(cmd.Connection)
        Return dt
    End Function
End Class
