' Builds a two-page A4 PDF hall ticket named after the registration number in the assembly's
' folder, then opens it. Each page calls printhallea1 and adds the shared supertable field. It
' then draws a boxed, fixed-position photo instruction straight onto the page. Opening the
' document, adding content, drawing and closing must happen in that order. The shared pageno field
' is advanced between the two pages.
Partial Public Class hallclass

    Public Sub printhallea(ByVal regno)
        Dim msg As String = ""
        Dim basedir As String
        ' CodeBase is a file URI: its LocalPath is a plain file path, given a trailing separator.
        basedir = System.IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly.CodeBase).LocalPath)
        basedir = Replace(basedir, "file:\", "") & "\"

        Dim FinalPath
        FinalPath = basedir & regno & ".pdf"
        ' Any earlier ticket for the same number is removed so the new file starts empty.
        If My.Computer.FileSystem.FileExists(FinalPath) = True Then
            My.Computer.FileSystem.DeleteFile(FinalPath)
        End If
        Dim doc As iTextSharp.text.Document
        doc = New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 5, 5, 25, 5)
        Dim writer

        ' If the stream cannot be created, msg is set and the method returns before any document
        ' is opened.
        Try
            Dim oFStream As New System.IO.FileStream(FinalPath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            writer = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, oFStream)
        Catch ex As Exception
            msg = "Error in opening file for writing. Please close pdf file if it is already open."
            Exit Sub
        End Try
        doc.Open()
        printhallea1(regno)
        doc.Add(supertable)
        Dim x As Integer = 475
        Dim y As Integer = 695
        ' Eight instruction lines are printed at 7 points inside the photo box on every page.
        Dim lines As String() = New String(7) {"Paste (Do not staple) a recent", "passport size  colored photograph", _
                            "of the  student here. Do not use a", "pre used photograph. Student will", _
                            "not be allowed to write the exam", "without photograph pasted here.", "Please get this hall ticket validated", _
                            "during the exam by Invigilator."}
        Dim bf As iTextSharp.text.pdf.BaseFont = iTextSharp.text.pdf.BaseFont.CreateFont()
        Dim cb1 = writer.DirectContent

        ' This rectangle path is 115 points wide and 139 high, near the top right of the 595 by
        ' 842 A4 page; it is painted only by Stroke after the text.
        cb1.MoveTo(470, 739)
        cb1.LineTo(585, 739)
        cb1.LineTo(585, 600)
        cb1.LineTo(470, 600)
        cb1.ClosePath()

        cb1.BeginText()
        cb1.SetFontAndSize(bf, 7)
        cb1.SetTextMatrix(x, y)

        ' y drops after each SetTextMatrix, so the lines sit at 695, 685 and so on down to 625,
        ' with the last two set without a further drop.
        y -= 10
        cb1.ShowText(lines(0))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(1))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(2))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(3))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(4))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(5))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(6))
        cb1.SetTextMatrix(x, y)
        cb1.ShowText(lines(7))
        cb1.EndText()
        cb1.Stroke()

        ' pageno advances before the second page's content is built.
        pageno = pageno + 1
        doc.NewPage()
        printhallea1(regno)
        doc.Add(supertable)

        ' x and y are reset below so the second page's box and text match the first exactly.
        cb1 = writer.DirectContent

        cb1.MoveTo(470, 739)
        cb1.LineTo(585, 739)
        cb1.LineTo(585, 600)
        cb1.LineTo(470, 600)
        cb1.ClosePath()
        x = 475
        y = 695
        cb1.BeginText()
        cb1.SetFontAndSize(bf, 7)
        cb1.SetTextMatrix(x, y)

        y -= 10
        cb1.ShowText(lines(0))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(1))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(2))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(3))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(4))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(5))
        cb1.SetTextMatrix(x, y)
        y -= 10
        cb1.ShowText(lines(6))
        cb1.SetTextMatrix(x, y)
        cb1.ShowText(lines(7))
        cb1.EndText()
        cb1.Stroke()
        ' The document is closed before launch so the file on disk is complete.
        doc.Close()

        Dim xproc As Process
        xproc = New Process
        ' Starting a process with the PDF path opens it in the program associated with that file
        ' type.
        xproc.StartInfo.FileName = FinalPath
        xproc.StartInfo.CreateNoWindow = True
        xproc.Start()

    End Sub


End Class
