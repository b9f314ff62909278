' Builds pieces of a PDF layout with iTextSharp and drives batch printing. The two image helpers
' load pictures from the program's folder and add logo cells to a PdfPTable supplied by the
' caller. Addimagef nests an image-and-text row inside the caller's table, while Addimagefl adds
' logo and blank cells directly to it. getregnos reads rows from a stored procedure and calls
' printhalle once for each row's first-column value.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient


Partial Public Class hallclass
    ''' <summary>
    ''' Adds exactly one cell to the caller's table: a nested two-column table holding the image on
    ''' the left and a fixed notice on the right.
    ''' </summary>
    Private Shared Sub Addimagef(ByVal table As PdfPTable)
        Dim actualdir As String = System.IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly().CodeBase).LocalPath)
        ' The CodeBase is a URI: its LocalPath is a plain file path. The image files are looked
        ' for in the resulting folder.
        Dim filepath As String = Replace(Replace(actualdir, "file:\", ""), "bin\Debug\", "").ToString

        '***********************
        'Create Image

        Dim universityimg As Image
        universityimg = Image.GetInstance(filepath + "\fl.jpg")
        ' ScaleToFit keeps the aspect ratio, so the image ends up at most 25 wide and 20 high.
        universityimg.ScaleToFit(25, 20)

        '***************************
        'add table
        Dim tablecell As PdfPCell
        Dim subtable As PdfPTable = New PdfPTable(2)
        ' Splits the nested table so the image column gets 6 units against 94 for the text.
        subtable.SetTotalWidth(New Single() {6, 94})

        '******************
        'Add Image cell

        tablecell = New PdfPCell(universityimg)
        tablecell.FixedHeight = 29
        tablecell.PaddingTop = 2
        tablecell.PaddingLeft = 2
        ' Right-aligns the logo against the text column.
        tablecell.HorizontalAlignment = Element.ALIGN_RIGHT
        tablecell.VerticalAlignment = 2
        tablecell.Border = Rectangle.NO_BORDER
        subtable.AddCell(tablecell)

        '************
        'add table 2 cell2

        Dim table2Cell2 As PdfPCell
        Dim phrase As New Phrase

        phrase = New Phrase("/SOLRENORIndia123 - Public announcements regarding this test will be done through our Facebook page. Follow us for regular updates.", FontFactory.GetFont("calibri", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.Color.BLACK))
        table2Cell2 = New PdfPCell(phrase)
        table2Cell2.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
        table2Cell2.VerticalAlignment = 2
        table2Cell2.PaddingTop = 5
        table2Cell2.Border = Rectangle.NO_BORDER
        subtable.AddCell(table2Cell2)
        table.AddCell(subtable)

    End Sub

    ''' <summary>
    ''' Adds three cells to the caller's table in this order: the logo, a cell with no text, then
    ''' the same logo cell object again.
    ''' </summary>
    Private Shared Sub Addimagefl(ByVal table As PdfPTable)
        Dim actualdir As String = System.IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly().CodeBase).LocalPath)
        Dim filepath As String = Replace(Replace(actualdir, "file:\", ""), "bin\Debug\", "").ToString
        '***********************
        'Create Image
        Dim universityimg As Image

        universityimg = Image.GetInstance(filepath + "\flogo.png")
        universityimg.ScaleToFit(60, 15)
        universityimg.Border = Rectangle.NO_BORDER
        '***************************
        'add table
        Dim tablecell As PdfPCell
        '******************
        'Add Image cell

        tablecell = New PdfPCell(universityimg)
        tablecell.FixedHeight = 25
        tablecell.PaddingTop = 5
        tablecell.HorizontalAlignment = Element.ALIGN_CENTER
        tablecell.VerticalAlignment = Element.ALIGN_BASELINE
        tablecell.Border = Rectangle.NO_BORDER
        table.AddCell(tablecell)
        '************
        'add table 2 cell4

        Dim table2Cell4 As PdfPCell
        Dim phrase As Phrase

        phrase = New Phrase("", FontFactory.GetFont("calibri", 10, iTextSharp.text.Font.BOLD, iTextSharp.text.Color.BLACK))
        table2Cell4 = New PdfPCell(phrase)
        table2Cell4.Border = Rectangle.NO_BORDER
        table2Cell4.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
        ' Zeroing both the fixed and multiplied leading stops the empty phrase from adding line
        ' height to the cell.
        table2Cell4.SetLeading(0, 0)

        table.AddCell(table2Cell4)
        table.AddCell(tablecell)

    End Sub

    ''' <summary>
    ''' Calls printhalle for each row that getsdata returns from the procedure, so with zero rows
    ''' nothing is printed. The returned string is never assigned and stays empty.
    ''' </summary>
    Public Function getregnos() As String
        Dim str As String = ""
        Dim dt As DataTable = New DataTable()
        dt = getsdata("sp_getemails1")
        If dt.Rows.Count > 0 Then
            ' The Int16 counter caps the loop at 32767 rows, and more rows than that raise an
            ' overflow.
            For i As Int16 = 0 To dt.Rows.Count - 1
                printhalle(dt.Rows(i)(0).ToString())
            Next
        End If
        Return str
    End Function

End Class
