' Builds a per-enrollment acknowledgement PDF in the temp folder and opens it in the system's PDF
' viewer. createACK fetches payment rows and dues rows through enrcheck, then walks six
' institution codes in a fixed order: FF, SU, HC, RC, UQ, FL. Each code that has dues rows gets
' its own page or pages, with output from printenrollmentdetails, a semi-transparent logo cached
' as a PNG, a reference line from its first payment row, and a schedule drawn by fillduepay or
' fillduepay1. The first section that has rows opens the document, so the order of codes decides
' which institution comes first, and every later section starts a new page. All sections share the
' writer, the one-column table, and the dt, dt1 and count variables, which each section resets
' before use.
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Imports MySql.Data.MySqlClient
Partial Public Class str15_each
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the enrollment number as Object and uses it both as the stored procedure parameter
    ''' and, through string concatenation, as part of the output file name. If the file cannot be
    ''' opened, it shows a message and returns before any query runs. Otherwise it ends in one of
    ''' two ways: it launches the PDF, or, when no dues section produced a page, it closes the empty
    ''' file and returns.
    ''' </summary>
    Private Sub createACK(ByVal enn As Object)
        Dim iTextCell, cellwidth, tot_crip_pay As Object
        Dim doc As iTextSharp.text.Document
        Dim dt_annex, dt3 As Data.DataTable
        Dim temp_dir As String
        Dim p1 As Object
        ' Stored in the class field before the queries, so the parameters below, and any other
        ' member that reads current_regno during this call, see the same enrollment number.
        current_regno = enn
        temp_dir = System.IO.Path.GetTempPath()
        ' GetTempPath returns a folder path that ends in a separator, so plain concatenation below
        ' forms a file path; the Replace removes a "file:\" prefix wherever it appears.
        temp_dir = Replace(temp_dir, "file:\", "")
        ' For enn = "E1001" and a temp folder of C:\Temp\, the output is C:\Temp\E1001_st.pdf, so
        ' running again for the same enrollment targets the same file.
        Dim file_path As Object = temp_dir & enn & "_st.pdf"
        ' A4 page, 595 by 842 points, with margins of 5 left, 5 right, 25 top and 5 bottom; the
        ' logo and Ref line below are placed by absolute coordinates and ignore these margins.
        doc = New Document(PageSize.A4, 5, 5, 25, 5)
        Dim table As Object
        Dim writer, fs As Object
        Try
            ' FileMode.Create truncates an existing file, and opening fails if another program
            ' still holds it, typically a viewer showing the last run. GetInstance binds the
            ' writer to the document, so later Open, NewPage and Close calls write into this
            ' stream.
            fs = New System.IO.FileStream(file_path, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            writer = PdfWriter.GetInstance(doc, fs)
        Catch ex As Exception
            ' Returning here means no query runs and no viewer is started.
            MsgBox("Error in opening file for writing. Please close pdf file if it is already open.")
            Exit Sub
        End Try
        ' One-column table reused by every section for its Ref line; each section flushes it
        ' before adding its own cell.
        table = New PdfPTable(1)
        iTextCell = New PdfPCell(New Phrase("Service Tax Revision - 2015 Acknowledgement", FontFactory.GetFont("calibri", 11, Font.BOLD, New Color(196, 23, 27))))
        Dim cellwidths() As Single = {85.0F, 120.0F, 85.0F, 160.0F}
        cellwidth = cellwidths
        dt_annex = New Data.DataTable
        dt3 = New Data.DataTable
        Dim arr__prm(0) As SqlClient.SqlParameter
        Dim arr(18) As String
        arr(0) = "Enrollment No."
        arr(1) = "Registration No."
        arr(2) = "Student ID"
        arr(3) = "Enrollment Date"
        arr(4) = "Name of the Student"
        arr(5) = "Enrolled by"
        arr(6) = "Date of Birth"
        arr(7) = "Sex"
        arr(8) = "Mobile Number"
        arr(9) = "Email ID"
        arr(10) = "Father Name"
        arr(11) = "Mother Name"
        arr(12) = "Program"
        arr(13) = "Studycentre"
        arr(14) = "Feeplan"
        arr(15) = "Admission Batch"
        arr(16) = "Induction Prog."
        arr(17) = "Course Commen."
        arr(18) = "Mailing Address"
        Dim arr1(arr.Length - 1) As String
        Dim path_str As Object = ""
        Dim dt As Data.DataTable
        dt = New Data.DataTable
        Dim dt1 As Data.DataTable
        dt1 = New Data.DataTable
        ' A 25-character NVarChar input parameter carrying current_regno, which was set from enn
        ' above.
        arr__prm(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 25)
        arr__prm(0).Direction = ParameterDirection.Input
        arr__prm(0).Value = current_regno
        Dim dues_dtl, dt4 As Data.DataTable
        ' These counters are Object, so the comparisons with 40 further down are late-bound at run
        ' time; they start at 0 and are overwritten per section.
        Dim due_head_cnt As Object = 0
        Dim cnt_df_pg As Object = 0
        Dim cnt_ff_pg As Object = 0
        dt4 = New Data.DataTable
        ' Payment rows for the enrollment across all institutions; each section later filters them
        ' by the cn column. If this is empty, every section skips its Ref line and passes the
        ' initial empty dt1 with cnt_df_pg still 0.
        dt4 = enrcheck("sp_getpayreport", arr__prm)
        If dt4.Rows.Count > 0 Then
            cnt_df_pg = (dt4.Rows.Count - 1)
        End If
        ' A fresh parameter object is built for the second call; if enrcheck attached the first
        ' one to a command's parameter collection, adding that same object to another command
        ' would throw.
        arr__prm(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 25)
        arr__prm(0).Direction = ParameterDirection.Input
        arr__prm(0).Value = current_regno
        dues_dtl = New Data.DataTable
        ' Dues rows for the enrollment across all institutions; every section depends on them, so
        ' an empty result means no page is produced.
        dues_dtl = enrcheck("sp_getduesreport", arr__prm)
        If dues_dtl.Rows.Count > 0 Then
            cnt_ff_pg = (dues_dtl.Rows.Count - 1)
            Dim pg_dtl As Object = New DataSet()
            pg_dtl.Tables.Add(New DataTable)
            Try
                ' CopyToDataTable throws when the filter matches no rows, so an institution with
                ' no dues skips its whole section through the empty Catch below, and the If after
                ' it is reached only with at least one row. Because the filter fixes cn, sorting
                ' by cn, feehead1 effectively orders by feehead1.
                dt = dues_dtl.Select("cn = 'FF'", "cn, feehead1").CopyToDataTable()
                If dt.Rows.Count > 0 Then
                    ' Counts are stored as rows minus one, so 3 dues rows give 2; the comparisons
                    ' with 40 further down use this reduced value.
                    cnt_ff_pg = (dt.Rows.Count - 1)
                    ' The first section with rows opens the document and fills the first page;
                    ' every later section starts a fresh page, so each institution's content
                    ' begins on its own page. Nothing can be added before Open.
                    If doc.IsOpen Then doc.NewPage() Else doc.Open()
                    tot_crip_pay = "FF"
                    ' The institution code travels in tot_crip_pay; this call runs before the logo
                    ' and Ref line are drawn on the page.
                    printenrollmentdetails(doc, writer, tot_crip_pay)
                    ' Clears rows that a previous section left in the shared table, so its cell is
                    ' not drawn again.
                    table.FlushContent()
                    Dim Path_str1 As Object = temp_dir & "ff.png"

                    ' The logo is fetched once per code and cached as a PNG in the temp folder;
                    ' while the file exists, later runs reuse it and do not pick up a changed logo
                    ' in the companies table.
                    If (Not System.IO.File.Exists(Path_str1)) Then
                        Dim con1 As New SqlClient.SqlConnection
                        ' The logo query runs over a new connection built from the CN3 connection
                        ' string.
                        con1.ConnectionString = CN3
                        Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='FF'")
                        cmd.Connection = con1
                        cmd.CommandType = CommandType.Text
                        Dim da As New SqlClient.SqlDataAdapter(cmd)
                        Dim dt19 As New DataTable
                        ' Fill opens the closed connection for the query and closes it again
                        ' afterwards.
                        da.Fill(dt19)
                        Dim i1 As Object
                        Dim i2 As New PictureBox
                        ' Column 0 of the first row must hold image bytes. If there is no row for
                        ' the code, or the value is not a byte array, this line throws, and the
                        ' outer Catch ends the section after printenrollmentdetails has already
                        ' run for this page.
                        Dim ms As Object = New System.IO.MemoryStream(CType(dt19.Rows(0).Item(0), Byte()))
                        i2.Image = Drawing.Image.FromStream(ms)
                        i1 = i2.Image
                        ' The image is written to disk because iTextSharp loads it from this path
                        ' below.
                        i1.Save(Path_str1)
                        ' The GDI+ image is disposed before its MemoryStream, since an image
                        ' created by FromStream needs its stream open for as long as the image
                        ' lives.
                        i2.Image.Dispose()
                        i2.Dispose()
                        ms.Dispose()
                    End If


                    ' Loaded from the cached file, whether it was just written or left by an
                    ' earlier run.
                    Dim p As Object = iTextSharp.text.Image.GetInstance(Path_str1)

                    ' Scaled to 40 percent and placed with its lower-left corner 30 points from
                    ' the left and 805 points up, which on an 842-point A4 page is near the
                    ' top-left corner.
                    p.ScalePercent(40.0F)
                    p.SetAbsolutePosition(30, 805)
                    Dim ff As Object
                    ff = New PdfGState
                    ' Fill and stroke opacity of 0.8 make the logo slightly transparent.
                    ff.FillOpacity = 0.8F
                    ff.StrokeOpacity = 0.8F
                    Dim wmt As Object
                    ' DirectContentUnder draws beneath the page's normal content, so anything
                    ' added through the document or DirectContent is drawn over the logo.
                    ' SaveState and RestoreState keep the opacity from affecting later drawing on
                    ' this layer.
                    wmt = writer.DirectContentUnder
                    wmt.SaveState()
                    wmt.SetGState(ff)
                    wmt.AddImage(p)
                    wmt.RestoreState()

                    ' With no payment rows at all, this block is skipped in every section, and dt1
                    ' and cnt_df_pg keep their initial empty table and 0.
                    If (dt4.Rows.Count > 0) Then
                        Dim pg_dtl4 As Object = New DataSet()
                        pg_dtl4.Tables.Add(New DataTable)
                        ' This institution's payment rows, unsorted. If the student has payments
                        ' with other institutions but none here, dt1 is an empty table and
                        ' cnt_df_pg is 0, so the reference line is skipped and the schedule drawn.
                        ' The header and logo are already on the page by then.
                        Dim pay_rows() As DataRow = dt4.Select("cn = 'FF'")
                        If pay_rows.Length > 0 Then
                            dt1 = pay_rows.CopyToDataTable()
                        Else
                            dt1 = New Data.DataTable
                            cnt_df_pg = 0
                        End If
                        If dt1.Rows.Count > 0 Then
                            ' cnt_df_pg is set from dt1 only when this institution has
                            ' payments. With no payment rows, dt1 is empty and cnt_df_pg is 0.
                            cnt_df_pg = (dt1.Rows.Count - 1)
                            table.FlushContent()
                            ' A locked total width is set because WriteSelectedRows places the
                            ' table by absolute coordinates outside the document flow and needs a
                            ' known width to lay out the cell.
                            table.SetTotalWidth(New Single() {540})
                            table.LockedWidth = True
                            ' The reference text is the seventh column (index 6) of this
                            ' institution's first payment row, in a 5-point font.
                            iTextCell = New PdfPCell(New Phrase("Ref : " & dt1.Rows(0).Item(6).ToString, FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                            iTextCell.HorizontalAlignment = Element.ALIGN_LEFT
                            iTextCell.Border = 0
                            iTextCell.VerticalAlignment = Element.ALIGN_MIDDLE
                            table.AddCell(iTextCell)
                            Try
                                ' Rows 0 to -1 means all rows. The table's top-left corner goes at
                                ' x 400, y 798, which is 7 points below the logo's lower edge at
                                ' 805. Any failure is swallowed, so the schedule below is still
                                ' drawn.
                                table.WriteSelectedRows(0, -1, 400, 798, writer.DirectContent)
                            Catch ex As Exception
                            End Try
                        End If
                    End If

                    ' For example, 41 dues rows give cnt_ff_pg 40, which counts as within 40,
                    ' while 42 rows give 41. With dues within 40, fillduepay1 is chosen when the
                    ' payment count exceeds 40, and fillduepay when both are within 40.
                    If ((cnt_ff_pg > 40) And (cnt_df_pg > 40)) Then
                    ElseIf ((cnt_ff_pg > 40) And (cnt_df_pg <= 40)) Then
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg > 40)) Then
                        ' Passes this institution's sorted dues in dt, its payment rows in dt1,
                        ' and both reduced counts.
                        fillduepay1(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg <= 40)) Then
                        fillduepay(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    End If
                End If
            Catch ex As Exception
            End Try

            pg_dtl = New DataSet()
            pg_dtl.Tables.Add(New DataTable)
            Try
                ' Same steps as the FF section, for code SU; a failure in the FF section does not
                ' stop this one, because each section has its own Try.
                dt = dues_dtl.Select("cn = 'SU'", "cn, feehead1").CopyToDataTable()
                If dt.Rows.Count > 0 Then
                    cnt_ff_pg = (dt.Rows.Count - 1)
                    If doc.IsOpen Then doc.NewPage() Else doc.Open()
                    tot_crip_pay = "SU"
                    printenrollmentdetails(doc, writer, tot_crip_pay)
                    table.FlushContent()
                    Dim Path_str1 As Object = temp_dir & "SU.png"

                    If (Not System.IO.File.Exists(Path_str1)) Then
                        Dim con1 As New SqlClient.SqlConnection
                        con1.ConnectionString = CN3
                        Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='SU'")
                        cmd.Connection = con1
                        cmd.CommandType = CommandType.Text
                        Dim da As New SqlClient.SqlDataAdapter(cmd)
                        Dim dt19 As New DataTable
                        da.Fill(dt19)
                        Dim i1 As Object
                        Dim i2 As New PictureBox
                        Dim ms As Object = New System.IO.MemoryStream(CType(dt19.Rows(0).Item(0), Byte()))
                        i2.Image = Drawing.Image.FromStream(ms)
                        i1 = i2.Image
                        i1.Save(Path_str1)
                        i2.Image.Dispose()
                        i2.Dispose()
                        ms.Dispose()
                    End If

                    Dim p As Object = iTextSharp.text.Image.GetInstance(Path_str1)

                    ' The SU logo is scaled to 30 percent instead of the 40 percent used by the
                    ' other codes.
                    p.ScalePercent(30.0F)
                    p.SetAbsolutePosition(30, 805)
                    Dim ff As Object
                    ff = New PdfGState
                    ff.FillOpacity = 0.8F
                    ff.StrokeOpacity = 0.8F
                    Dim wmt As Object
                    wmt = writer.DirectContentUnder
                    wmt.SaveState()
                    wmt.SetGState(ff)
                    wmt.AddImage(p)
                    wmt.RestoreState()

                    If (dt4.Rows.Count > 0) Then
                        Dim pg_dtl4 As Object = New DataSet()
                        pg_dtl4.Tables.Add(New DataTable)
                        ' When SU has no payments, dt1 is replaced by an empty table below, so the
                        ' previous section's payment rows are not passed on.
                        Dim pay_rows() As DataRow = dt4.Select("cn = 'SU'")
                        If pay_rows.Length > 0 Then
                            dt1 = pay_rows.CopyToDataTable()
                        Else
                            dt1 = New Data.DataTable
                            cnt_df_pg = 0
                        End If
                        If dt1.Rows.Count > 0 Then
                            cnt_df_pg = (dt1.Rows.Count - 1)
                            table.FlushContent()
                            table.SetTotalWidth(New Single() {540})
                            table.LockedWidth = True
                            iTextCell = New PdfPCell(New Phrase("Ref : " & dt1.Rows(0).Item(6).ToString, FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                            iTextCell.HorizontalAlignment = Element.ALIGN_LEFT
                            iTextCell.Border = 0
                            iTextCell.VerticalAlignment = Element.ALIGN_MIDDLE
                            table.AddCell(iTextCell)
                            Try
                                table.WriteSelectedRows(0, -1, 400, 798, writer.DirectContent)
                            Catch ex As Exception
                            End Try
                        End If
                    End If

                End If
                ' This choice sits after the End If but inside the Try, so, as in the other
                ' sections, it runs only when the Select above found rows.
                If ((cnt_ff_pg > 40) And (cnt_df_pg > 40)) Then
                ElseIf ((cnt_ff_pg > 40) And (cnt_df_pg <= 40)) Then
                ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg > 40)) Then
                    fillduepay1(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg <= 40)) Then
                    fillduepay(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                End If
            Catch ex As Exception
            End Try

            pg_dtl = New DataSet()
            pg_dtl.Tables.Add(New DataTable)
            Try
                ' HC section, with the same steps as FF and its logo cached as HC.png.
                dt = dues_dtl.Select("cn = 'HC'", "cn, feehead1").CopyToDataTable()
                If dt.Rows.Count > 0 Then
                    cnt_ff_pg = (dt.Rows.Count - 1)
                    If doc.IsOpen Then doc.NewPage() Else doc.Open()
                    tot_crip_pay = "HC"
                    printenrollmentdetails(doc, writer, tot_crip_pay)
                    table.FlushContent()
                    Dim Path_str1 As Object = temp_dir & "HC.png"

                    If (Not System.IO.File.Exists(Path_str1)) Then
                        Dim con1 As New SqlClient.SqlConnection
                        con1.ConnectionString = CN3
                        Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='HC'")
                        cmd.Connection = con1
                        cmd.CommandType = CommandType.Text
                        Dim da As New SqlClient.SqlDataAdapter(cmd)
                        Dim dt19 As New DataTable
                        da.Fill(dt19)
                        Dim i1 As Object
                        Dim i2 As New PictureBox
                        Dim ms As Object = New System.IO.MemoryStream(CType(dt19.Rows(0).Item(0), Byte()))
                        i2.Image = Drawing.Image.FromStream(ms)
                        i1 = i2.Image
                        i1.Save(Path_str1)
                        i2.Image.Dispose()
                        i2.Dispose()
                        ms.Dispose()
                    End If

                    Dim p As Object = iTextSharp.text.Image.GetInstance(Path_str1)

                    p.ScalePercent(40.0F)
                    p.SetAbsolutePosition(30, 805)
                    Dim ff As Object
                    ff = New PdfGState
                    ff.FillOpacity = 0.8F
                    ff.StrokeOpacity = 0.8F
                    Dim wmt As Object
                    wmt = writer.DirectContentUnder
                    wmt.SaveState()
                    wmt.SetGState(ff)
                    wmt.AddImage(p)
                    wmt.RestoreState()

                    If (dt4.Rows.Count > 0) Then
                        Dim pg_dtl4 As Object = New DataSet()
                        pg_dtl4.Tables.Add(New DataTable)
                        Dim pay_rows() As DataRow = dt4.Select("cn = 'HC'")
                        If pay_rows.Length > 0 Then
                            dt1 = pay_rows.CopyToDataTable()
                        Else
                            dt1 = New Data.DataTable
                            cnt_df_pg = 0
                        End If
                        If dt1.Rows.Count > 0 Then
                            cnt_df_pg = (dt1.Rows.Count - 1)
                            table.FlushContent()
                            table.SetTotalWidth(New Single() {540})
                            table.LockedWidth = True
                            iTextCell = New PdfPCell(New Phrase("Ref : " & dt1.Rows(0).Item(6).ToString, FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                            iTextCell.HorizontalAlignment = Element.ALIGN_LEFT
                            iTextCell.Border = 0
                            iTextCell.VerticalAlignment = Element.ALIGN_MIDDLE
                            table.AddCell(iTextCell)
                            Try
                                table.WriteSelectedRows(0, -1, 400, 798, writer.DirectContent)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                    If ((cnt_ff_pg > 40) And (cnt_df_pg > 40)) Then
                    ElseIf ((cnt_ff_pg > 40) And (cnt_df_pg <= 40)) Then
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg > 40)) Then
                        fillduepay1(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg <= 40)) Then
                        fillduepay(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    End If
                End If
            Catch ex As Exception
            End Try

            pg_dtl = New DataSet()
            pg_dtl.Tables.Add(New DataTable)
            Try
                ' RC section, with the same steps; dt1 and cnt_df_pg are reset from dt4 here, so
                ' values left by an earlier section are not reused when the payment report has
                ' rows.
                dt = dues_dtl.Select("cn = 'RC'", "cn, feehead1").CopyToDataTable()
                If dt.Rows.Count > 0 Then
                    cnt_ff_pg = (dt.Rows.Count - 1)
                    If doc.IsOpen Then doc.NewPage() Else doc.Open()
                    tot_crip_pay = "RC"
                    printenrollmentdetails(doc, writer, tot_crip_pay)
                    table.FlushContent()
                    Dim Path_str1 As Object = temp_dir & "RC.png"

                    If (Not System.IO.File.Exists(Path_str1)) Then
                        Dim con1 As New SqlClient.SqlConnection
                        con1.ConnectionString = CN3
                        Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='RC'")
                        cmd.Connection = con1
                        cmd.CommandType = CommandType.Text
                        Dim da As New SqlClient.SqlDataAdapter(cmd)
                        Dim dt19 As New DataTable
                        da.Fill(dt19)
                        Dim i1 As Object
                        Dim i2 As New PictureBox
                        Dim ms As Object = New System.IO.MemoryStream(CType(dt19.Rows(0).Item(0), Byte()))
                        i2.Image = Drawing.Image.FromStream(ms)
                        i1 = i2.Image
                        i1.Save(Path_str1)
                        i2.Image.Dispose()
                        i2.Dispose()
                        ms.Dispose()
                    End If

                    Dim p As Object = iTextSharp.text.Image.GetInstance(Path_str1)

                    p.ScalePercent(40.0F)
                    p.SetAbsolutePosition(30, 805)
                    Dim ff As Object
                    ff = New PdfGState
                    ff.FillOpacity = 0.8F
                    ff.StrokeOpacity = 0.8F
                    Dim wmt As Object
                    wmt = writer.DirectContentUnder
                    wmt.SaveState()
                    wmt.SetGState(ff)
                    wmt.AddImage(p)
                    wmt.RestoreState()

                    If (dt4.Rows.Count > 0) Then
                        Dim pg_dtl4 As Object = New DataSet()
                        pg_dtl4.Tables.Add(New DataTable)
                        Dim pay_rows() As DataRow = dt4.Select("cn = 'RC'")
                        If pay_rows.Length > 0 Then
                            dt1 = pay_rows.CopyToDataTable()
                        Else
                            dt1 = New Data.DataTable
                            cnt_df_pg = 0
                        End If
                        If dt1.Rows.Count > 0 Then
                            cnt_df_pg = (dt1.Rows.Count - 1)
                            table.FlushContent()
                            table.SetTotalWidth(New Single() {540})
                            table.LockedWidth = True
                            iTextCell = New PdfPCell(New Phrase("Ref : " & dt1.Rows(0).Item(6).ToString, FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                            iTextCell.HorizontalAlignment = Element.ALIGN_LEFT
                            iTextCell.Border = 0
                            iTextCell.VerticalAlignment = Element.ALIGN_MIDDLE
                            table.AddCell(iTextCell)
                            Try
                                table.WriteSelectedRows(0, -1, 400, 798, writer.DirectContent)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                    If ((cnt_ff_pg > 40) And (cnt_df_pg > 40)) Then
                    ElseIf ((cnt_ff_pg > 40) And (cnt_df_pg <= 40)) Then
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg > 40)) Then
                        fillduepay1(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg <= 40)) Then
                        fillduepay(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    End If
                End If
            Catch ex As Exception
            End Try


            pg_dtl = New DataSet()
            pg_dtl.Tables.Add(New DataTable)

            Try
                ' UQ section, with the same steps as FF and its logo cached as UQ.png.
                dt = dues_dtl.Select("cn = 'UQ'", "cn, feehead1").CopyToDataTable()
                If dt.Rows.Count > 0 Then
                    cnt_ff_pg = (dt.Rows.Count - 1)
                    If doc.IsOpen Then doc.NewPage() Else doc.Open()
                    tot_crip_pay = "UQ"
                    printenrollmentdetails(doc, writer, tot_crip_pay)
                    table.FlushContent()
                    Dim Path_str1 As Object = temp_dir & "UQ.png"

                    If (Not System.IO.File.Exists(Path_str1)) Then
                        Dim con1 As New SqlClient.SqlConnection
                        con1.ConnectionString = CN3
                        Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='UQ'")
                        cmd.Connection = con1
                        cmd.CommandType = CommandType.Text
                        Dim da As New SqlClient.SqlDataAdapter(cmd)
                        Dim dt19 As New DataTable
                        da.Fill(dt19)
                        Dim i1 As Object
                        Dim i2 As New PictureBox
                        Dim ms As Object = New System.IO.MemoryStream(CType(dt19.Rows(0).Item(0), Byte()))
                        i2.Image = Drawing.Image.FromStream(ms)
                        i1 = i2.Image
                        i1.Save(Path_str1)
                        i2.Image.Dispose()
                        i2.Dispose()
                        ms.Dispose()
                    End If

                    Dim p As Object = iTextSharp.text.Image.GetInstance(Path_str1)

                    p.ScalePercent(40.0F)
                    p.SetAbsolutePosition(30, 805)
                    Dim ff As Object
                    ff = New PdfGState
                    ff.FillOpacity = 0.8F
                    ff.StrokeOpacity = 0.8F
                    Dim wmt As Object
                    wmt = writer.DirectContentUnder
                    wmt.SaveState()
                    wmt.SetGState(ff)
                    wmt.AddImage(p)
                    wmt.RestoreState()

                    If (dt4.Rows.Count > 0) Then
                        Dim pg_dtl4 As Object = New DataSet()
                        pg_dtl4.Tables.Add(New DataTable)
                        Dim pay_rows() As DataRow = dt4.Select("cn = 'UQ'")
                        If pay_rows.Length > 0 Then
                            dt1 = pay_rows.CopyToDataTable()
                        Else
                            dt1 = New Data.DataTable
                            cnt_df_pg = 0
                        End If
                        If dt1.Rows.Count > 0 Then
                            cnt_df_pg = (dt1.Rows.Count - 1)
                            table.FlushContent()
                            table.SetTotalWidth(New Single() {540})
                            table.LockedWidth = True
                            iTextCell = New PdfPCell(New Phrase("Ref : " & dt1.Rows(0).Item(6).ToString, FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                            iTextCell.HorizontalAlignment = Element.ALIGN_LEFT
                            iTextCell.Border = 0
                            iTextCell.VerticalAlignment = Element.ALIGN_MIDDLE
                            table.AddCell(iTextCell)
                            Try
                                table.WriteSelectedRows(0, -1, 400, 798, writer.DirectContent)
                            Catch ex As Exception
                            End Try

                        End If
                    End If
                    If ((cnt_ff_pg > 40) And (cnt_df_pg > 40)) Then
                    ElseIf ((cnt_ff_pg > 40) And (cnt_df_pg <= 40)) Then
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg > 40)) Then
                        fillduepay1(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg <= 40)) Then
                        fillduepay(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    End If
                End If
            Catch ex As Exception
            End Try

            pg_dtl = New DataSet()
            pg_dtl.Tables.Add(New DataTable)
            Try
                ' FL section, the last one; if it is the only code with dues rows, it opens the
                ' document and its page is the first.
                dt = dues_dtl.Select("cn = 'FL'", "cn, feehead1").CopyToDataTable()
                If dt.Rows.Count > 0 Then
                    cnt_ff_pg = (dt.Rows.Count - 1)
                    If doc.IsOpen Then doc.NewPage() Else doc.Open()
                    tot_crip_pay = "FL"
                    printenrollmentdetails(doc, writer, tot_crip_pay)
                    table.FlushContent()
                    Dim Path_str1 As Object = temp_dir & "FL.png"
                    If (Not System.IO.File.Exists(Path_str1)) Then
                        Dim con1 As New SqlClient.SqlConnection
                        con1.ConnectionString = CN3
                        Dim cmd As New SqlClient.SqlCommand("select logo from companies where companycode='FL'")
                        cmd.Connection = con1
                        cmd.CommandType = CommandType.Text
                        Dim da As New SqlClient.SqlDataAdapter(cmd)
                        Dim dt19 As New DataTable
                        da.Fill(dt19)
                        Dim i1 As Object
                        Dim i2 As New PictureBox
                        Dim ms As New System.IO.MemoryStream(CType(dt19.Rows(0).Item(0), Byte()))
                        i2.Image = Drawing.Image.FromStream(ms)
                        i1 = i2.Image
                        i1.Save(Path_str1)
                        i2.Image.Dispose()
                        i2.Dispose()
                        ms.Dispose()
                    End If

                    Dim p As Object = iTextSharp.text.Image.GetInstance(Path_str1)

                    p.ScalePercent(40.0F)
                    p.SetAbsolutePosition(30, 805)
                    Dim ff As Object
                    ff = New PdfGState
                    ff.FillOpacity = 0.8F
                    ff.StrokeOpacity = 0.8F
                    Dim wmt As Object
                    wmt = writer.DirectContentUnder
                    wmt.SaveState()
                    wmt.SetGState(ff)
                    wmt.AddImage(p)
                    wmt.RestoreState()

                    If (dt4.Rows.Count > 0) Then
                        Dim pg_dtl4 As Object = New DataSet()
                        pg_dtl4.Tables.Add(New DataTable)
                        Dim pay_rows() As DataRow = dt4.Select("cn = 'FL'")
                        If pay_rows.Length > 0 Then
                            dt1 = pay_rows.CopyToDataTable()
                        Else
                            dt1 = New Data.DataTable
                            cnt_df_pg = 0
                        End If
                        If dt1.Rows.Count > 0 Then
                            cnt_df_pg = (dt1.Rows.Count - 1)
                            table.FlushContent()
                            table.SetTotalWidth(New Single() {540})
                            table.LockedWidth = True
                            iTextCell = New PdfPCell(New Phrase("Ref : " & dt1.Rows(0).Item(6).ToString, FontFactory.GetFont("calibri", 5, iTextSharp.text.Font.NORMAL, Color.BLACK)))
                            iTextCell.HorizontalAlignment = Element.ALIGN_LEFT
                            iTextCell.Border = 0
                            iTextCell.VerticalAlignment = Element.ALIGN_MIDDLE
                            table.AddCell(iTextCell)
                            Try
                                table.WriteSelectedRows(0, -1, 400, 798, writer.DirectContent)
                            Catch ex As Exception
                            End Try

                        End If
                    End If
                    If ((cnt_ff_pg > 40) And (cnt_df_pg > 40)) Then
                    ElseIf ((cnt_ff_pg > 40) And (cnt_df_pg <= 40)) Then
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg > 40)) Then
                        fillduepay1(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    ElseIf ((cnt_ff_pg <= 40) And (cnt_df_pg <= 40)) Then
                        fillduepay(doc, writer, dt, cnt_ff_pg, cnt_df_pg, dt1)
                    End If
                End If
            Catch ex As Exception
            End Try
        End If


        ' Close is needed to finish the PDF. It is skipped when no section opened the document,
        ' which leaves the file created above empty. The writer leaves the file's stream open.
        If doc.IsOpen Then
            doc.Close()
        Else
            fs.Close()
            ' Returns without starting a viewer, since no section produced a page.
            Exit Sub
        End If
        ' The stream is closed before the viewer is launched, so the finished file can be read.
        fs.Close()
        p1 = New Process()
        ' Starting a process with a document path as its file name opens that file, through the
        ' shell, in the program associated with .pdf files.
        p1.StartInfo.FileName = file_path
        p1.StartInfo.CreateNoWindow = True
        p1.Start()
        ' Dispose releases only the Process object; the viewer keeps running.
        p1.Dispose()
    End Sub

End Class
