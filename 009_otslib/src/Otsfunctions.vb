Imports System.Data.SqlClient
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System
Imports System.Net
Imports System.Data.Common

''' <summary>
''' Holds the database helpers and PDF builders for the hall ticket slip. generateslip1 overwrites
''' the fields fpath and pdffname on every call, so two slips built on one instance at the same time
''' would share them.
''' </summary>
Public Class Otsfunctions


    Dim stregno As String = ""
    Dim scheduleid As String = ""
    ''' <summary>
    ''' Output file name of the latest generateslip1 call. It is set just before the PDF is created,
    ''' and both writing passes use it.
    ''' </summary>
    Dim pdffname As String
    ''' <summary>
    ''' Copy of the fpath1 argument from the latest generateslip1 call.
    ''' </summary>
    Dim fpath As String = ""
    ''' <summary>
    ''' Connection string for the OpenConnection/filldatatable pair, read from application settings
    ''' when the instance is constructed. insertincoming and insertoutgoing run against it.
    ''' </summary>
    Dim CN3 As String = My.Settings.OnlineTransactions
    ''' <summary>
    ''' Connection string for OpenConnection4/filldatatable4, and for every inline query in
    ''' generateslip1 and its get* lookup helpers.
    ''' </summary>
    Dim CN4 As String = My.Settings.Agent


    ''' <summary>
    ''' Creates a new connection on CN3 on every call, so the caller owns it and must close it. Open
    ''' errors are caught here, so the connection object is returned whether or not it opened;
    ''' CloseConnection checks State for that reason.
    ''' </summary>
    Function OpenConnection() As SqlConnection
        Dim conn As New SqlClient.SqlConnection(CN3) ' connect to database 
        Try
            conn.Open()
        Catch ex As Exception
        End Try
        Return conn
    End Function
    ''' <summary>
    ''' Closes only a connection that is open, so passing one whose Open failed does nothing.
    ''' </summary>
    Sub CloseConnection(ByVal conn As SqlClient.SqlConnection)

        If (conn.State = ConnectionState.Open) Then
            conn.Close()
        End If

    End Sub
    ''' <summary>
    ''' Runs a stored procedure on CN3 and returns its first result set as a detached table. The
    ''' caller's parameters are moved into this command's Parameters collection. A SqlParameter can
    ''' belong to only one collection at a time, so each call needs fresh parameter instances.
    ''' params must not be Nothing, since For Each walks it.
    ''' </summary>
    Public Function filldatatable(ByVal sp_name As String, ByVal params() As SqlClient.SqlParameter) As DataTable
        Dim dt As DataTable
        dt = New DataTable
        Dim cmd As SqlClient.SqlCommand
        ' sp_name is a procedure name rather than SQL text, because CommandType is
        ' StoredProcedure.
        cmd = New SqlClient.SqlCommand(sp_name)
        cmd.CommandType = CommandType.StoredProcedure
        For Each param As SqlClient.SqlParameter In params ' assign params sent by user in cmd.params 
            cmd.Parameters.Add(param)
        Next
        Dim da As SqlClient.SqlDataAdapter
        ' The adapter wraps this same command object, so the connection assigned on the next line
        ' is the one Fill uses.
        da = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        ' Fill reads every row of the first result set. The SqlParameter objects in cmd.Parameters
        ' are the caller's own instances, so any output values appear on them.
        da.Fill(dt)
        ' Closing here returns the connection to the pool. The DataTable returned afterwards stays
        ' fully usable.
        CloseConnection(cmd.Connection)
        filldatatable = dt
    End Function
    ''' <summary>
    ''' Same as OpenConnection but on CN4; Open errors are caught the same way and the object is
    ''' returned either way.
    ''' </summary>
    Function OpenConnection4() As SqlConnection
        Dim conn As New SqlClient.SqlConnection(CN4)
        Try
            conn.Open()
        Catch ex As Exception
        End Try
        Return conn
    End Function
    ''' <summary>
    ''' Twin of filldatatable that runs against CN4; generateslip1 uses it for the sample paper
    ''' status. The same one-collection rule applies to the parameters passed in.
    ''' </summary>
    Public Function filldatatable4(ByVal sp_name As String, ByVal params() As SqlClient.SqlParameter) As DataTable
        Dim dt As DataTable
        dt = New DataTable
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand(sp_name)
        cmd.CommandType = CommandType.StoredProcedure
        For Each param As SqlClient.SqlParameter In params ' assign params sent by user in cmd.params 
            cmd.Parameters.Add(param)
        Next
        Dim da As SqlClient.SqlDataAdapter
        da = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection4()
        da.Fill(dt)
        CloseConnection(cmd.Connection)
        filldatatable4 = dt
    End Function
    ''' <summary>
    ''' Inserts through sp_insert_incoming and returns the first column of the first row that
    ''' procedure selects, as text. Any parameter count other than 11 returns the literal "Error"
    ''' without touching the database. When the count matches, the procedure is expected to return
    ''' at least one row.
    ''' </summary>
    Public Function insertincoming(ByVal params() As SqlClient.SqlParameter) As String
        Dim dt As DataTable
        Dim regno As String = ""
        ' The count is the only check made here; the names, types and order of the 11 parameters
        ' are left to the caller.
        If params.Length = 11 Then
            dt = filldatatable("sp_insert_incoming", params)
            ' ToString turns a DBNull first cell into an empty string rather than raising.
            regno = dt.Rows(0)(0).ToString()
        Else
            regno = "Error"
        End If

        Return regno
    End Function
    ''' <summary>
    ''' Outgoing counterpart of insertincoming. It needs exactly 6 parameters for
    ''' sp_insert_outgoing, otherwise it returns "Error"; the result is again the first cell of the
    ''' first returned row.
    ''' </summary>
    Public Function insertoutgoing(ByVal params() As SqlClient.SqlParameter) As String
        Dim dt As DataTable
        Dim regno As String = ""
        If params.Length = 6 Then
            dt = filldatatable("sp_insert_outgoing", params)
            regno = dt.Rows(0)(0).ToString()
        Else
            regno = "Error"
        End If
        Return regno
    End Function


    ''' <summary>
    ''' Appends one Code 128 barcode cell to table. The fixed height of 30 points and the left
    ''' padding of 95 move the bars right, away from the cell's left edge. colspan lets the barcode
    ''' span several columns of the host table.
    ''' </summary>
    Private Shared Sub AddBarCode(ByVal table As PdfPTable, ByVal BarcodeText As String, _
      ByVal colspan As Integer, ByVal bordersize As Integer)

        Dim BarcodeImage As Image = CreateBarcodeImage(BarcodeText)
        Dim BarcodeCell As New PdfPCell(BarcodeImage)
        BarcodeCell.FixedHeight = 30
        BarcodeCell.PaddingTop = 5
        BarcodeCell.PaddingRight = 40
        BarcodeCell.PaddingLeft = 95
        BarcodeCell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
        BarcodeCell.VerticalAlignment = PdfPCell.ALIGN_RIGHT
        BarcodeCell.Border = bordersize
        BarcodeCell.Colspan = colspan
        table.AddCell(BarcodeCell)
    End Sub
    ''' <summary>
    ''' Builds an inner table of heading/value pairs and adds it to table as a single cell.
    ''' SetWidths needs an array as long as numberOfColumns, so callers must pass 2 to match the
    ''' 18:82 widths. Each heading n is paired with fields(n), so fields needs at least as many
    ''' entries as Headings. With IsLastFieldIsBarcode, the last entry of fields is drawn as a
    ''' barcode instead of text.
    ''' </summary>
    Private Sub AddNestedTable1(ByVal table As PdfPTable, ByVal numberOfColumns As Integer, ByVal IsLastFieldIsBarcode As Boolean, ByVal Headings() As String, ByVal headingcolspan As Integer _
        , ByVal fields() As String, ByVal fieldcolspan As Integer, ByVal colspan As Integer, ByVal fontsize As Single, ByVal style As Integer, ByVal cellborder As Integer)
        Dim NestedTable As New PdfPTable(numberOfColumns)
        Dim cell As PdfPCell
        Dim widths() As Integer = New Integer() {18, 82}
        NestedTable.SetWidths(widths)
        ' style sets both the heading alignment and the weight of the value text. ALIGN_LEFT (0)
        ' gives left headings with normal values. Any other value gives that alignment with bold
        ' values; for example, 1 (ALIGN_CENTER), as printfooter passes, gives centred headings
        ' with bold values.
        If IsLastFieldIsBarcode.Equals(False) Then
            For n As Integer = 0 To Headings.Length - 1

                Dim listField As Phrase = New Phrase(Headings(n), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
                Dim listcell As New PdfPCell(listField)
                listcell.Border = 0
                listcell.HorizontalAlignment = style
                ' headingcolspan and fieldcolspan decide the layout. 1 and 1 put heading and value
                ' side by side in the two columns. 2 and 2, as printfooter passes, give each of
                ' them its own full-width row.
                listcell.Colspan = headingcolspan
                NestedTable.AddCell(listcell)
                Dim hdngValue As Phrase
                If style = Element.ALIGN_LEFT Then
                    hdngValue = New Phrase(fields(n), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
                Else
                    hdngValue = New Phrase(fields(n), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
                End If

                Dim hdncell As PdfPCell
                hdncell = New PdfPCell(hdngValue)
                hdncell.HorizontalAlignment = Element.ALIGN_LEFT
                hdncell.Border = 0
                hdncell.Colspan = fieldcolspan
                NestedTable.AddCell(hdncell)
            Next
        Else
            ' In barcode mode the loop stops one entry early (at Length - 2), because the last
            ' heading/field pair is replaced by the barcode added after the loop.
            For n As Integer = 0 To Headings.Length - 2

                Dim listField As Phrase = New Phrase(Headings(n), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
                Dim listcell As New PdfPCell(listField)
                listcell.Border = 0
                listcell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
                listcell.Colspan = headingcolspan
                NestedTable.AddCell(listcell)


                Dim hdngValue As Phrase
                ' The pair just before the barcode is printed in 12 point bold, against 8 point
                ' for the rest. For example, with 4 fields, index 2 is enlarged and index 3
                ' becomes the barcode.
                If n = Headings.Length - 2 Then
                    hdngValue = New Phrase(fields(n), FontFactory.GetFont("calibri", 12, Font.BOLD, Color.BLACK))
                Else
                    hdngValue = New Phrase(fields(n), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))

                End If

                Dim hdncell As New PdfPCell(hdngValue)
                hdncell.HorizontalAlignment = Element.ALIGN_LEFT
                hdncell.Border = 0
                hdncell.Colspan = fieldcolspan
                NestedTable.AddCell(hdncell)
            Next
            AddBarCode(NestedTable, fields(fields.Length - 1), 3, 0)
        End If


        ' The inner table is wrapped in a cell with no padding, so its rows reach the outer cell's
        ' edges. colspan and cellborder apply only to this wrapper cell.
        Dim cell1 As New PdfPCell(NestedTable)
        cell1.Padding = 0
        cell1.Colspan = colspan
        cell1.Border = cellborder
        table.AddCell(cell1)

    End Sub
    ''' <summary>
    ''' Adds a heading/value inner table as one cell of table. Headings use font style 7, which is
    ''' Font.BOLD + Font.ITALIC + Font.UNDERLINE (1 + 2 + 4), at fontsize. Values are fixed at 9
    ''' point normal. printnextstep and printfooter pass one heading with an empty value to draw a
    ''' section title.
    ''' </summary>
    Private Sub AddNestedTableu(ByVal table As PdfPTable, ByVal numberOfColumns As Integer, ByVal Headings() As String, _
               ByVal fields() As String, _
               ByVal fontsize As Single, _
               ByVal style As Integer, ByVal cellborder As Integer)
        Dim NestedTable As New PdfPTable(numberOfColumns)
        ' Each pass adds two cells, so with numberOfColumns = 2 every heading/value pair fills
        ' exactly one row. fields must have at least Headings.Length entries.
        For n As Integer = 0 To Headings.Length - 1
            Dim listField As Phrase = New Phrase(Headings(n), FontFactory.GetFont("calibri", fontsize, 7, Color.BLACK))
            Dim listcell As New PdfPCell(listField)
            listcell.Border = 0
            listcell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
            NestedTable.AddCell(listcell)


            Dim hdngValue As New Phrase(fields(n), FontFactory.GetFont("calibri", 9, Font.NORMAL, Color.BLACK))
            Dim hdncell As New PdfPCell(hdngValue)
            hdncell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
            hdncell.Border = 0
            NestedTable.AddCell(hdncell)

        Next
        Dim cell As New PdfPCell(NestedTable)
        cell.Padding = 0
        cell.Border = cellborder
        table.AddCell(cell)
    End Sub
    ''' <summary>
    ''' Adds a marker/text list as one cell. Markers come from Headings, right-aligned in italic one
    ''' point below fontsize; texts come from fields and are justified. printfooter uses this for
    ''' its lettered instruction list.
    ''' </summary>
    Private Sub Addlist(ByVal table As PdfPTable, ByVal numberOfColumns As Integer, ByVal Headings() As String, ByVal fields() As String, ByVal fontsize As Single, ByVal style As Integer, ByVal cellborder As Integer)
        Dim NestedTable As New PdfPTable(numberOfColumns)
        ' The two widths give the marker column a narrow 5:95 share beside the text. The array
        ' length has to match numberOfColumns.
        NestedTable.SetTotalWidth(New Single() {5, 95})
        For n As Integer = 0 To Headings.Length - 1

            ' fontsize - 1 keeps the markers slightly smaller than the text: the 8 passed by
            ' printfooter gives 7 point markers.
            Dim listField As Phrase = New Phrase(Headings(n), FontFactory.GetFont("calibri", fontsize - 1, Font.ITALIC, Color.BLACK))
            Dim listcell As New PdfPCell(listField)
            listcell.Border = 0
            listcell.HorizontalAlignment = Element.ALIGN_RIGHT
            NestedTable.AddCell(listcell)
            Dim hdngValue As New Phrase(fields(n), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
            Dim hdncell As New PdfPCell(hdngValue)
            hdncell.HorizontalAlignment = PdfPCell.ALIGN_LEFT

            ' This later assignment is the one that takes effect, so list texts end up justified.
            hdncell.HorizontalAlignment = PdfPCell.ALIGN_JUSTIFIED
            hdncell.Border = 0
            NestedTable.AddCell(hdncell)

        Next
        Dim cell1 As New PdfPCell(NestedTable)
        cell1.Padding = 0
        cell1.Border = cellborder
        table.AddCell(cell1)

    End Sub
    Private Function webAccesscode(ByVal regnot As String) As String
        Dim totwc As Integer
        totwc = CInt(Mid(regnot, 10, 1)) + CInt(Mid(regnot, 11, 1)) + CInt(Mid(regnot, 12, 1)) + CInt(Mid(regnot, 13, 1)) + CInt(Mid(regnot, 14, 1)) + CInt(Mid(regnot, 15, 1))
        totwc = totwc + CInt(Mid(regnot, 5, 1)) + CInt(Mid(regnot, 6, 1))
        Dim coverterdtotwc As String = Mid(regnot, 1, 4) & ("00" & totwc).ToString.Substring("00" & CStr(totwc).ToString.Length - 2) & Mid(regnot, 7, 3) & Mid(regnot, 16, 4)
        Dim c1 As String = CStr(9 - CInt(Mid(coverterdtotwc, 1, 1)))
        Dim c6 As String = CStr(9 - CInt(Mid(coverterdtotwc, 2, 1)))
        Dim c7 As String = CStr(9 - CInt(Mid(coverterdtotwc, 3, 1)))
        Dim c8 As String = CStr(9 - CInt(Mid(coverterdtotwc, 4, 1)))
        Dim c9 As String = CStr(9 - CInt(Mid(coverterdtotwc, 5, 1)))
        Dim c10 As String = CStr(9 - CInt(Mid(coverterdtotwc, 6, 1)))
        Dim c11 As String = CStr(9 - CInt(Mid(coverterdtotwc, 7, 1)))
        Dim c12 As String = CStr(9 - CInt(Mid(coverterdtotwc, 8, 1)))
        Dim c13 As String = CStr(9 - CInt(Mid(coverterdtotwc, 9, 1)))

        Dim c2 As String = CStr(1 - CInt(Mid(coverterdtotwc, 10, 1)))
        Dim c3 As String = CStr(7 - CInt(Mid(coverterdtotwc, 11, 1)))
        Dim c4 As String = CStr(3 - CInt(Mid(coverterdtotwc, 12, 1)))
        Dim c5 As String = CStr(9 - CInt(Mid(coverterdtotwc, 13, 1)))
        Dim sc1c3 As String
        Dim result As String
        If CInt(c3) Mod 2 = 0 And CInt(c11) Mod 2 = 0 Then
            If CInt(c3) - CInt(c11) > 0 Then
                sc1c3 = CStr(CInt(c3) - CInt(c11))
            ElseIf CInt(c3) - CInt(c11) < 0 Then
                sc1c3 = CStr(-1 * (CInt(c3) - CInt(c11)))
            End If
        ElseIf CInt(c3) Mod 2 <> 0 And CInt(c11) Mod 2 <> 0 Then
            sc1c3 = CStr(CInt(c3) + CInt(c11))
        Else
            sc1c3 = CStr(CInt(c3) + (2 * CInt(c11)))
        End If
        Dim sc2c3 As String = CStr(CInt(sc1c3) + CInt(c5))


        If CInt(c1) Mod 2 = 0 And CInt(c13) Mod 2 = 0 Then
            If CInt(c1) - CInt(c13) > 0 Then
                sc1c3 = CStr(CInt(c1) - CInt(c13))
            ElseIf CInt(c1) - CInt(c13) < 0 Then
                sc1c3 = CStr(-1 * (CInt(c1) - CInt(c13)))
            End If
        ElseIf CInt(c1) Mod 2 <> 0 And CInt(c13) Mod 2 <> 0 Then
            sc1c3 = CStr(CInt(c1) + CInt(c13))
        Else
            sc1c3 = CStr(CInt(c1) + (2 * CInt(c13)))
        End If
        Dim sc3c3 As String = CStr(CInt(sc1c3) + CInt(c3))

        If CInt(c6) Mod 2 = 0 And CInt(c10) Mod 2 = 0 Then
            If CInt(c6) - CInt(c10) > 0 Then
                sc1c3 = CStr(CInt(c6) - CInt(c10))
            ElseIf CInt(c6) - CInt(c10) < 0 Then
                sc1c3 = CStr(-1 * (CInt(c6) - CInt(c10)))
            End If
        ElseIf CInt(c6) Mod 2 <> 0 And CInt(c10) Mod 2 <> 0 Then
            sc1c3 = CStr(CInt(c6) + CInt(c10))
        Else
            sc1c3 = CStr(CInt(c6) + (2 * CInt(c10)))
        End If
        Dim sc4c3 As String = CStr(CInt(sc1c3) + CInt(c4))

        If CInt(c12) Mod 2 = 0 And CInt(c5) Mod 2 = 0 Then
            If CInt(c12) - CInt(c5) > 0 Then
                sc1c3 = CStr(CInt(c12) - CInt(c5))
            ElseIf CInt(c12) - CInt(c5) < 0 Then
                sc1c3 = CStr(-1 * (CInt(c12) - CInt(c5)))
            End If
        ElseIf CInt(c12) Mod 2 <> 0 And CInt(c5) Mod 2 <> 0 Then
            sc1c3 = CStr(CInt(c12) + CInt(c5))
        Else
            sc1c3 = CStr(CInt(c12) + (2 * CInt(c5)))
        End If
        Dim sc5c3 As String = CStr(CInt(sc1c3) + CInt(c5))


        If CInt(c7) Mod 2 = 0 And CInt(c8) Mod 2 = 0 Then
            If CInt(c7) - CInt(c8) > 0 Then
                sc1c3 = CStr(CInt(c7) - CInt(c8))
            ElseIf CInt(c7) - CInt(c8) < 0 Then
                sc1c3 = CStr(-1 * (CInt(c7) - CInt(c8)))
            End If
        ElseIf CInt(c7) Mod 2 <> 0 And CInt(c8) Mod 2 <> 0 Then
            sc1c3 = CStr(CInt(c7) + CInt(c8))
        Else
            sc1c3 = CStr(CInt(c7) + (2 * CInt(c8)))
        End If
        Dim sc6c3 As String = CStr(CInt(sc1c3) + CInt(c4))

        If CInt(c4) Mod 2 = 0 And CInt(c9) Mod 2 = 0 Then
            If CInt(c4) - CInt(c9) > 0 Then
                sc1c3 = CStr(CInt(c4) - CInt(c9))
            ElseIf CInt(c4) - CInt(c9) < 0 Then
                sc1c3 = CStr(-1 * (CInt(c4) - CInt(c9)))
            End If
        ElseIf CInt(c4) Mod 2 <> 0 And CInt(c9) Mod 2 <> 0 Then
            sc1c3 = CStr(CInt(c4) + CInt(c9))
        Else
            sc1c3 = CStr(CInt(c4) + (2 * CInt(c9)))
        End If
        Dim sc7c3 As String = CStr(CInt(sc1c3) + CInt(c3))


        result = Trim(sc2c3) & Trim(sc3c3) & Trim(sc4c3) & Trim(sc5c3) & Trim(sc6c3) & Trim(sc7c3) & Trim(c2)
        result = Replace(result, "0", "")
        result = Replace(result, "1", "")
        webAccesscode = result
        webAccesscode = webAccesscode
    End Function
    ''' <summary>
    ''' Turns a registration number into the web access code printed on the slip. Mid is 1-based,
    ''' and it needs digits at positions 1 to 19; a shorter input or a non-digit makes a CInt throw.
    ''' The digits are complemented and paired, then the numbers are joined, and every 0 and 1 is
    ''' dropped from the text. There is no As clause, so the string comes back typed as Object.
    ''' </summary>
    Public Function webcode( _
        regno As Object _
    )
        ' totwc sums positions 10 to 15, then adds positions 5 and 6. For "1234567890123456789"
        ' that is 0+1+2+3+4+5 = 15, plus 5+6, giving 26.
        Dim totwc As Integer
        totwc = CInt(Mid(regno, 10, 1)) + CInt(Mid(regno, 11, 1)) + _
            CInt(Mid(regno, 12, 1)) + CInt(Mid(regno, 13, 1)) + _
            CInt(Mid(regno, 14, 1)) + CInt(Mid(regno, 15, 1))
        totwc = totwc + CInt(Mid(regno, 5, 1)) + CInt(Mid(regno, 6, 1))
        Dim totstring As String
        ' Prefixing "00" and keeping the last two characters always yields two digits: 26 stays
        ' "26", and 7 becomes "07". A sum of eight digits is at most 72, so it never has three
        ' digits.
        totstring = "00" & totwc
        ' The 13-character work string is positions 1 to 4, then the two sum digits, then
        ' positions 7 to 9, then positions 16 to 19. For the example: "1234" & "26" & "789" &
        ' "6789" = "1234267896789".
        Dim coverterdtotwc As String = Mid(regno, 1, 4) & _
            totstring.Substring(totstring.Length - 2) & _
            Mid(regno, 7, 3) & _
            Mid(regno, 16, 4)
        ' The first nine characters become 9 minus the digit, so c1 and c6 to c13 each lie in
        ' 0..9. In the example: c1=8, c6=7, c7=6, c8=5, c9=7, c10=3, c11=2, c12=1, c13=0.
        Dim c1 As String = CStr(9 - CInt(Mid(coverterdtotwc, 1, 1)))
        Dim c6 As String = CStr(9 - CInt(Mid(coverterdtotwc, 2, 1)))
        Dim c7 As String = CStr(9 - CInt(Mid(coverterdtotwc, 3, 1)))
        Dim c8 As String = CStr(9 - CInt(Mid(coverterdtotwc, 4, 1)))
        Dim c9 As String = CStr(9 - CInt(Mid(coverterdtotwc, 5, 1)))
        Dim c10 As String = CStr(9 - CInt(Mid(coverterdtotwc, 6, 1)))
        Dim c11 As String = CStr(9 - CInt(Mid(coverterdtotwc, 7, 1)))
        Dim c12 As String = CStr(9 - CInt(Mid(coverterdtotwc, 8, 1)))
        Dim c13 As String = CStr(9 - CInt(Mid(coverterdtotwc, 9, 1)))
        ' The last four characters are subtracted from 1, 7, 3 and 9. So c2 ranges over -8..1, c3
        ' over -2..7, c4 over -6..3, and c5 over 0..9. In the example: c2=-5, c3=0, c4=-5, c5=0.
        Dim c2 As String = CStr(1 - CInt(Mid(coverterdtotwc, 10, 1)))
        Dim c3 As String = CStr(7 - CInt(Mid(coverterdtotwc, 11, 1)))
        Dim c4 As String = CStr(3 - CInt(Mid(coverterdtotwc, 12, 1)))
        Dim c5 As String = CStr(9 - CInt(Mid(coverterdtotwc, 13, 1)))
        Dim sc1c6 As String
        Dim sc2c6 As String
        Dim sc3c6 As String
        Dim sc4c6 As String
        Dim sc5c6 As String
        Dim result As String
        ' Every pairing block follows one rule. Both even gives the absolute difference; both odd
        ' gives the sum; mixed gives first + 2 × second. VB's Mod keeps the sign, so -5 Mod 2 is
        ' -1 and a negative odd value counts as odd. If both are even and equal, neither inner
        ' branch assigns, so sc1c6 keeps its earlier value. Here that is Nothing, which CInt reads
        ' as 0.
        If CInt(c3) Mod 2 = 0 And CInt(c11) Mod 2 = 0 Then
            If CInt(c3) - CInt(c11) > 0 Then
                sc1c6 = CStr(CInt(c3) - CInt(c11))
            ElseIf CInt(c3) - CInt(c11) < 0 Then
                sc1c6 = CStr(-1 * (CInt(c3) - CInt(c11)))
            End If
        ElseIf CInt(c3) Mod 2 <> 0 And CInt(c11) Mod 2 <> 0 Then
            sc1c6 = CStr(CInt(c3) + CInt(c11))
        Else
            sc1c6 = CStr(CInt(c3) + (2 * CInt(c11)))
        End If
        ' Example: c3=0 and c11=2 are both even, and |0-2| = 2. Adding c5=0 gives sc2c6 = "2".
        sc2c6 = CStr(CInt(sc1c6) + CInt(c5))

        If CInt(c1) Mod 2 = 0 And CInt(c13) Mod 2 = 0 Then
            If CInt(c1) - CInt(c13) > 0 Then
                sc1c6 = CStr(CInt(c1) - CInt(c13))
            ElseIf CInt(c1) - CInt(c13) < 0 Then
                sc1c6 = CStr(-1 * (CInt(c1) - CInt(c13)))
            End If
        ElseIf CInt(c1) Mod 2 <> 0 And CInt(c13) Mod 2 <> 0 Then
            sc1c6 = CStr(CInt(c1) + CInt(c13))
        Else
            sc1c6 = CStr(CInt(c1) + (2 * CInt(c13)))
        End If
        ' Pairs c1 with c13, then adds c3. Example: 8 and 0 are both even, 8-0 = 8, and adding 0
        ' gives "8".
        sc3c6 = CStr(CInt(sc1c6) + CInt(c3))

        If CInt(c6) Mod 2 = 0 And CInt(c10) Mod 2 = 0 Then
            If CInt(c6) - CInt(c10) > 0 Then
                sc1c6 = CStr(CInt(c6) - CInt(c10))
            ElseIf CInt(c6) - CInt(c10) < 0 Then
                sc1c6 = CStr(-1 * (CInt(c6) - CInt(c10)))
            End If
        ElseIf CInt(c6) Mod 2 <> 0 And CInt(c10) Mod 2 <> 0 Then
            sc1c6 = CStr(CInt(c6) + CInt(c10))
        Else
            sc1c6 = CStr(CInt(c6) + (2 * CInt(c10)))
        End If
        ' Pairs c6 with c10, then adds c4. Example: 7 and 3 are both odd, 7+3 = 10, and adding -5
        ' gives "5".
        sc4c6 = CStr(CInt(sc1c6) + CInt(c4))

        If CInt(c12) Mod 2 = 0 And CInt(c5) Mod 2 = 0 Then
            If CInt(c12) - CInt(c5) > 0 Then
                sc1c6 = CStr(CInt(c12) - CInt(c5))
            ElseIf CInt(c12) - CInt(c5) < 0 Then
                sc1c6 = CStr(-1 * (CInt(c12) - CInt(c5)))
            End If
        ElseIf CInt(c12) Mod 2 <> 0 And CInt(c5) Mod 2 <> 0 Then
            sc1c6 = CStr(CInt(c12) + CInt(c5))
        Else
            sc1c6 = CStr(CInt(c12) + (2 * CInt(c5)))
        End If
        ' Pairs c12 with c5, then adds c5 again. Example: 1 is odd and 0 is even, so 1 + 2×0 = 1,
        ' and adding 0 gives "1".
        sc5c6 = CStr(CInt(sc1c6) + CInt(c5))

        If CInt(c7) Mod 2 = 0 And CInt(c8) Mod 2 = 0 Then
            If CInt(c7) - CInt(c8) > 0 Then
                sc1c6 = CStr(CInt(c7) - CInt(c8))
            ElseIf CInt(c7) - CInt(c8) < 0 Then
                sc1c6 = CStr(-1 * (CInt(c7) - CInt(c8)))
            End If
        ElseIf CInt(c7) Mod 2 <> 0 And CInt(c8) Mod 2 <> 0 Then
            sc1c6 = CStr(CInt(c7) + CInt(c8))
        Else
            sc1c6 = CStr(CInt(c7) + (2 * CInt(c8)))
        End If
        ' Pairs c7 with c8, then adds c4. Example: 6 is even and 5 is odd, so 6 + 2×5 = 16, and
        ' adding -5 gives "11".
        Dim sc6c6 As String = CStr(CInt(sc1c6) + CInt(c4))

        If CInt(c4) Mod 2 = 0 And CInt(c9) Mod 2 = 0 Then
            If CInt(c4) - CInt(c9) > 0 Then
                sc1c6 = CStr(CInt(c4) - CInt(c9))
            ElseIf CInt(c4) - CInt(c9) < 0 Then
                sc1c6 = CStr(-1 * (CInt(c4) - CInt(c9)))
            End If
        ElseIf CInt(c4) Mod 2 <> 0 And CInt(c9) Mod 2 <> 0 Then
            sc1c6 = CStr(CInt(c4) + CInt(c9))
        Else
            sc1c6 = CStr(CInt(c4) + (2 * CInt(c9)))
        End If
        ' Pairs c4 with c9, then adds c3. Example: -5 and 7 are both odd, -5+7 = 2, and adding 0
        ' gives "2".
        Dim sc7c6 As String = CStr(CInt(sc1c6) + CInt(c3))


        ' The six block results are followed by c2, and a negative part keeps its minus sign. The
        ' example joins "2", "8", "5", "1", "11", "2", "-5" into "2851112-5".
        result = Trim(sc2c6) & Trim(sc3c6) & Trim(sc4c6) & Trim(sc5c6) & Trim(sc6c6) & Trim(sc7c6) & Trim(c2)
        ' Removing every 0 and then every 1 makes the code's length depend on the input: the
        ' example becomes "2852-5". Parts made only of 0s and 1s would give an empty code.
        result = Replace(result, "0", "")
        result = Replace(result, "1", "")
        webcode = result
    End Function

    Private Sub ftpmove(fname, regno)

        Dim ftpRequest As FtpWebRequest = WebRequest.Create(My.Settings.HallticketFtp & regno & ".pdf")
        ftpRequest.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")
        ftpRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        Dim bytes() As Byte = File.ReadAllBytes(fname)


        Dim stream As System.IO.Stream = ftpRequest.GetRequestStream
        stream.Write(bytes, 0, bytes.Length)
        stream.Close()
        stream.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the hall ticket PDF for regno and writes it to the file named fpath1. The data comes
    ''' from f_ehallcfoil on CN4; when it returns no row, no file is written. cf adds an office-copy
    ''' block and larger fonts. lhead adds the logo and title, page2 the two-printout notice, inst
    ''' the instruction footer and nextstep the account steps. schid &gt; 0 enables the sample-paper
    ''' lookup.
    ''' </summary>
    Public Sub generateslip1(ByVal regno As String, ByVal cf As Boolean, ByVal lhead As Boolean, ByVal page2 As Boolean, ByVal photo As Boolean, ByVal inst As Boolean, ByVal nextstep As Boolean, ByVal fpath1 As String, ByVal schid As Integer)
        ' fpath1 serves two purposes: it is the output file name, and it is the prefix for
        ' flogo.png when lhead is set.
        fpath = fpath1
        ' The main query and the regid lookup below share this connection. Open errors are caught;
        ' if it is still closed, each adapter opens it for its Fill and closes it afterwards.
        Dim conni4 As New SqlClient.SqlConnection(CN4)
        Try
            conni4.Open()
        Catch
        End Try
        Dim pathx As String
        Dim cenCodeSingle As String
        Dim rca(1, 5) As String

        cenCodeSingle = ""
        Dim dt As DataTable
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        dt = New DataTable
        ds = New DataSet

        ' regno is passed as a parameter of the table-valued function. If(regno, "") sends an
        ' empty string instead of Nothing, and the 500 second timeout allows slow lookups.
        Dim strsql As String = "select * from f_ehallcfoil (@regno)"
        da = New SqlClient.SqlDataAdapter(strsql, conni4)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@regno", If(regno, ""))
        da.SelectCommand.CommandTimeout = 500
        da.Fill(dt)

        ' Every dt.Rows(0) read below depends on this check, and only the first row is ever used.
        If dt.Rows.Count > 0 Then
            ' Fixed value printed as the service tax registration number, both in the office copy
            ' and in the fee table.
            cenCodeSingle = "AAAAA0000AST001"
            Dim type As String = "NORMAL"
            Dim document As Document = New Document(PageSize.A4, 10.0F, 10.0F, 5.0F, 5.0F)
            Dim table As PdfPTable = New PdfPTable(1)
            table.WidthPercentage = 100
            ' With cf, the outer table's default cell has no border, so only borders set on the
            ' individual added cells show.
            If cf = True Then
                table.DefaultCell.BorderWidth = 0
                table.DefaultCell.Border = 0
            End If
            ' ''----------------------------------This is the Data Fields 
            Dim phrase As Phrase = New Phrase
            ' These are placeholders: each loop below replaces phrase, field, fieldcell and
            ' fieldvalue with new objects before using them.
            Dim field As Phrase = New Phrase
            Dim fieldcell As PdfPCell = New PdfPCell(field)
            Dim fieldvalue As PdfPCell = New PdfPCell(phrase)
            If cf = True Then
                ' Office-copy block with four columns, so each label/value pair takes two columns
                ' and two pairs share a row. The 20 entries therefore make 10 rows, with column
                ' widths 20, 45, 15 and 20.
                Dim Tbloffice As PdfPTable = New PdfPTable(4)
                Tbloffice.SetTotalWidth(New Single() {20.0F, 45.0F, 15.0F, 20.0F})

                Dim fnames() As String = New String() {"Name of the Student", "Reference number", "Registration number", "Test fee", "Program", "Tax/Ed. cess", "Test date", "Caution deposit", "Test centre", "Amount collected", "Registration centre", "Payment mode", "Date of regn.", "Regn. mode", "Service tax reg no.", "Regby/remark", "Student ID", "Form no.", "", ""}
                ' fvalues is index-aligned with fnames. Fixed texts ("---", "Online", the centre
                ' code) fill pairs that have no query column, and index 4 is filled just below.
                Dim fvalues As String() = New String() {(dt.Rows(0)("cname")).ToString, dt.Rows(0)("ackno").ToString, dt.Rows(0)("regno").ToString, dt.Rows(0)("feepart").ToString, "", dt.Rows(0)("taxpart").ToString, dt.Rows(0)("tdate").ToString, "---", dt.Rows(0)("tcshortname").ToString, dt.Rows(0)("testfee").ToString, "Online", dt.Rows(0)("mode").ToString, dt.Rows(0)("dateregd").ToString, dt.Rows(0)("regmode").ToString, cenCodeSingle, dt.Rows(0)("regby").ToString, dt.Rows(0)("sid").ToString, dt.Rows(0)("applicationno").ToString, "", ""}
                ' Program names longer than 60 characters are cut to their first 60; shorter names
                ' go in unchanged.
                If dt.Rows(0)("pname").ToString.Length > 60 Then
                    fvalues(4) = dt.Rows(0)("pname").ToString.Substring(0, 60)
                Else
                    fvalues(4) = dt.Rows(0)("pname").ToString
                End If

                For n As Integer = 0 To fnames.Length - 1


                    field = New Phrase(fnames(n), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
                    fieldcell = New PdfPCell(field)
                    fieldcell.Border = 0
                    fieldcell.HorizontalAlignment = Element.ALIGN_LEFT
                    Tbloffice.AddCell(fieldcell)
                    phrase = New Phrase(fvalues(n), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
                    fieldvalue = New PdfPCell(phrase)
                    fieldvalue.HorizontalAlignment = Element.ALIGN_LEFT
                    fieldvalue.Border = 0
                    Tbloffice.AddCell(fieldvalue)
                Next
                table.AddCell(Tbloffice)

                ' A single column holding ten empty label/value pairs gives 20 blank rows, which
                ' only adds space below the office copy.
                Dim TblReg As PdfPTable = New PdfPTable(1)
                TblReg.SetTotalWidth(New Single() {100})
                Dim rname() As String = New String() {"", "", "", "", "", "", "", "", "", ""}
                Dim rvalues() As String = New String() {"", "", "", "", "", "", "", "", "", ""}

                For n As Integer = 0 To rname.Length - 1


                    field = New Phrase(rname(n), FontFactory.GetFont("calibri", 8, Font.BOLD, Color.BLACK))
                    fieldcell = New PdfPCell(field)
                    fieldcell.Border = 0
                    fieldcell.HorizontalAlignment = Element.ALIGN_LEFT
                    TblReg.AddCell(fieldcell)
                    phrase = New Phrase(rvalues(n), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
                    fieldvalue = New PdfPCell(phrase)
                    fieldvalue.HorizontalAlignment = Element.ALIGN_LEFT
                    fieldvalue.Border = 0
                    TblReg.AddCell(fieldvalue)
                Next
                table.AddCell(TblReg)
            End If
            'slip image and table head
            If lhead = True Then
                ' "flogo.png" is appended to fpath1 with no separator in between.
                ' Image.GetInstance throws if the file is missing.
                Dim imgl As Image = Image.GetInstance(fpath1 & "flogo.png")
                ' ScaleToFit keeps the aspect ratio within 170 × 50 points, which fits inside the
                ' cell's fixed 60 point height.
                imgl.ScaleToFit(170.0F, 50.0F)
                Dim cl As New PdfPCell(imgl)
                cl.FixedHeight = 60
                cl.PaddingTop = 5
                cl.PaddingLeft = 20
                cl.HorizontalAlignment = Element.ALIGN_LEFT
                cl.VerticalAlignment = Element.ALIGN_RIGHT
                table.AddCell(cl)

                Dim Tblhead As PdfPTable = New PdfPTable(1)

                Tblhead.SetTotalWidth(New Single() {100})
                Dim sname() As String = New String() {"Hall Ticket cum Test Fee Receipt"}
                Dim svalues() As String = New String() {""}

                For n As Integer = 0 To sname.Length - 1


                    field = New Phrase(sname(n), FontFactory.GetFont("calibri", 10, Font.BOLD, Color.BLACK))
                    fieldcell = New PdfPCell(field)
                    fieldcell.Border = 0
                    fieldcell.HorizontalAlignment = Element.ALIGN_CENTER
                    Tblhead.AddCell(fieldcell)
                    phrase = New Phrase(svalues(n), FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
                    fieldvalue = New PdfPCell(phrase)
                    fieldvalue.HorizontalAlignment = Element.ALIGN_LEFT
                    fieldvalue.Border = 0
                    Tblhead.AddCell(fieldvalue)
                Next
                table.AddCell(Tblhead)
            End If
            'other instructions
            If page2 = True Then
                ' Justified notice in its own one-column table, shown only for the page2 layout.
                Dim Tbl3 As PdfPTable = New PdfPTable(1)
                Tbl3.SetTotalWidth(New Single() {100})
                phrase = New Phrase("Please take 2 printouts of this Hallticket and paste your recent passport size photograph on both the copies. Submit one copy to the examination controller during the test and get the 2nd copy validated by the examination controller. Only students who bring both copies of the Hallticket with photographs will be allowed to write the exams.", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
                fieldvalue = New PdfPCell(phrase)
                fieldvalue.HorizontalAlignment = Element.ALIGN_JUSTIFIED
                fieldvalue.Border = 0
                Tbl3.AddCell(fieldvalue)
                table.AddCell(Tbl3)
            End If
            'Hallticket receipt fee tbl start
            Dim Tbl2 As PdfPTable = New PdfPTable(2)
            ' Fee table: labels get the 20 share and values the 80 share of two columns. fnames2
            ' and fvalues2 must keep the same length and order.
            Tbl2.SetTotalWidth(New Single() {20.0F, 80.0F})

            Dim fnames2() As String = New String() {"Test fee ", "Service tax & cess", "Amount collected", "Service tax Regn. No", "Registration centre", "Mode of payment", "Registration number"}
            ' Amounts are printed as "INR <value> /-". An empty payment mode prints "N/A" instead.
            Dim fvalues2() As String = New String() {"INR " + dt.Rows(0)("feepart").ToString + " /-", "INR " + dt.Rows(0)("taxpart").ToString + " /-", "INR " + dt.Rows(0)("testfee").ToString + " /-", cenCodeSingle, "Online", If(dt.Rows(0)("mode").ToString.Length = 0, "N/A", dt.Rows(0)("mode").ToString), dt.Rows(0)("regno").ToString}
            ' Labels and ordinary values use 8 point (with cf, +2 for labels and +1 for values).
            ' The last value, the registration number, is bold at 11 point, or 13 with cf.
            Dim fontsize As Integer = 8
            Dim fontsize2 As Integer = 11
            For n As Integer = 0 To fnames2.Length - 1
                If cf = True Then
                    field = New Phrase(fnames2(n), FontFactory.GetFont("calibri", fontsize + 2, Font.BOLD, Color.BLACK))
                Else
                    field = New Phrase(fnames2(n), FontFactory.GetFont("calibri", fontsize, Font.BOLD, Color.BLACK))
                End If
                fieldcell = New PdfPCell(field)
                fieldcell.Border = 0
                fieldcell.HorizontalAlignment = Element.ALIGN_LEFT
                Tbl2.AddCell(fieldcell)
                ' Index Length - 1 is the registration number, which gets the larger bold font.
                If n = fnames2.Length - 1 Then
                    If cf = True Then
                        phrase = New Phrase(fvalues2(n), FontFactory.GetFont("calibri", fontsize2 + 2, Font.BOLD, Color.BLACK))
                    Else
                        phrase = New Phrase(fvalues2(n), FontFactory.GetFont("calibri", fontsize2, Font.BOLD, Color.BLACK))
                    End If
                Else
                    If cf = True Then
                        phrase = New Phrase(fvalues2(n), FontFactory.GetFont("calibri", fontsize + 1, Font.NORMAL, Color.BLACK))
                    Else
                        phrase = New Phrase(fvalues2(n), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
                    End If
                End If
                fieldvalue = New PdfPCell(phrase)
                fieldvalue.HorizontalAlignment = PdfPCell.ALIGN_LEFT
                fieldvalue.Border = 0
                Tbl2.AddCell(fieldvalue)
            Next
            ' Spaces are removed before encoding, so the bars and the caption under them carry the
            ' registration number without blanks.
            Dim imgi As Image = CreateBarcodeImage(Replace(dt.Rows(0)("regno").ToString, " ", ""))

            Dim ic As PdfPCell = New PdfPCell(imgi)
            ic = New PdfPCell(imgi)
            ' The barcode cell spans both fee-table columns. It has the same 30 point fixed height
            ' as AddBarCode, but 105 points of left padding.
            ic.Colspan = 2
            ic.FixedHeight = 30
            ic.PaddingTop = 5
            ic.PaddingRight = 40
            ic.PaddingLeft = 105
            ic.HorizontalAlignment = Element.ALIGN_LEFT
            ic.VerticalAlignment = Element.ALIGN_RIGHT
            ic.Border = 0
            Tbl2.AddCell(ic)

            Dim webcde As String = ""
            ' webcode reads positions up to 19. A regno of any other length is first mapped
            ' through f_regid2regno on the shared connection; if no row comes back, the original
            ' regno is passed on unchanged.
            If regno.Length <> 19 Then


                Dim dt5 As DataTable
                Dim da5 As SqlDataAdapter
                Dim ds5 As DataSet

                dt5 = New DataTable
                ds5 = New DataSet
                Dim oldregno As String = regno
                Dim strsql15 As String = "select * from f_regid2regno (@regno)"
                da5 = New SqlClient.SqlDataAdapter(strsql15, conni4)
                da5.SelectCommand.CommandType = CommandType.Text
                da5.SelectCommand.Parameters.AddWithValue("@regno", If(oldregno, ""))
                da5.SelectCommand.CommandTimeout = 500
                da5.Fill(dt5)

                If dt5.Rows.Count > 0 Then
                    oldregno = dt5.Rows(0).Item(0).ToString
                End If
                ' The mapped value must meet webcode's 19-position digit requirement. Its Object
                ' result is converted implicitly to String here.
                webcde = webcode(oldregno)
            Else
                webcde = webcode(regno)
            End If
            ' The runs of spaces inside the literal set the gap between the code and the student
            ' ID on this single line.
            field = New Phrase("WebAccessCode                " & webcde & "                     Student ID         " & dt.Rows(0)("sid").ToString, FontFactory.GetFont("calibri", 9, Font.BOLD, Color.BLACK))
            fieldcell = New PdfPCell(field)
            fieldcell.Border = 0
            ' Colspan 2 makes the line span both columns of the fee table.
            fieldcell.Colspan = 2
            fieldcell.HorizontalAlignment = Element.ALIGN_LEFT
            Tbl2.AddCell(fieldcell)
            table.AddCell(Tbl2)
            '------------------------

            Dim sname2() As String = New String() {"Name of the Student", "Address", "E-Mail ID", "Program Opted for", "Test Centre", "Test Date", "Exam Schedule", "Reporting Time", "Type of Test", "Registration Time", "Controlling SOLRENOR Centre", "Sample Papers ", "OMR sheet numbers"}
            ' sname2 and svalues2 are index-aligned; indexes 11 and 12 start empty and are set
            ' below. Substring(0, 3) needs tcshortname to have at least 3 characters. Each get*
            ' helper opens its own connection and falls back to its input, or to "00:00", when no
            ' row matches.
            Dim svalues2() As String = New String() {dt.Rows(0)("cname").ToString, dt.Rows(0)("address").ToString, If(dt.Rows(0)("mailid").ToString.Length > 1, dt.Rows(0)("mailid").ToString, "N/A"), dt.Rows(0)("pname").ToString, gettcfull(dt.Rows(0)("tcshortname").ToString.Substring(0, 3)), dt.Rows(0)("tdate").ToString, dt.Rows(0)("testplan").ToString, "45 Minutes Before The First Examination", dt.Rows(0)("testtype").ToString, getregtime(regno), getccfull(dt.Rows(0)("cc").ToString()), "", ""}
            ' The parameter is built even when schid is 0, but it is sent only when schid > 0.
            Dim params4(0) As SqlClient.SqlParameter
            params4(0) = New SqlClient.SqlParameter("@schedule", SqlDbType.BigInt)
            params4(0).Direction = ParameterDirection.Input
            params4(0).Value = schid
            ' Index 11 ends up as follows. schid ≤ 0, or a first cell of "0", gives "Not Available
            ' - for this Test.". Any other first cell gives the download text. No row at all
            ' leaves it empty.
            If schid > 0 Then
                Dim dtv As DataTable
                dtv = New DataTable
                dtv = filldatatable4("sp_getsamplestatus", params4)
                If dtv.Rows.Count > 0 Then
                    If dtv.Rows(0)(0).ToString <> "0" Then
                        svalues2(11) = "Download from www.solrenor.com/samplepapers.htm."

                    Else
                        svalues2(11) = "Not Available - for this Test."
                    End If
                End If

            Else
                svalues2(11) = "Not Available - for this Test."
            End If
            ' The spaces in the literal place the two session labels apart on one line.
            svalues2(12) = "Session 1                                                           Session 2"

            Dim Tbl4 As PdfPTable = New PdfPTable(2)
            Tbl4.SetTotalWidth(New Single() {20.0F, 80.0F})
            ' Labels are bold and values normal, both at 8 point, or 10 point with cf.
            For n As Integer = 0 To sname2.Length - 1
                If cf = True Then
                    Dim hdngs As Phrase = New Phrase(sname2(n), FontFactory.GetFont("calibri", fontsize + 2, Font.BOLD, Color.BLACK))
                    Dim hdcell As PdfPCell = New PdfPCell(hdngs)
                    hdcell.Border = 0
                    hdcell.HorizontalAlignment = Element.ALIGN_LEFT
                    Tbl4.AddCell(hdcell)
                    phrase = New Phrase(svalues2(n), FontFactory.GetFont("calibri", fontsize + 2, Font.NORMAL, Color.BLACK))
                Else
                    Dim hdngs As Phrase = New Phrase(sname2(n), FontFactory.GetFont("calibri", fontsize, Font.BOLD, Color.BLACK))
                    Dim hdcell As PdfPCell = New PdfPCell(hdngs)
                    hdcell.Border = 0
                    hdcell.HorizontalAlignment = Element.ALIGN_LEFT
                    Tbl4.AddCell(hdcell)
                    phrase = New Phrase(svalues2(n), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
                End If
                fieldvalue = New PdfPCell(phrase)
                fieldvalue.HorizontalAlignment = Element.ALIGN_LEFT
                fieldvalue.Border = 0
                Tbl4.AddCell(fieldvalue)
            Next


            ' Style 1 makes the note bold. It follows the 13 pairs and comes before any remarks
            ' row.
            AddParagraphc(Tbl4, "Please make a note of your OMR number(s) given to you during the test", 0, 4, 8, 1, 0)


            ' The Remarks row is added only when message contains something other than spaces;
            ' with cf its fonts are again 2 points larger.
            Dim remx As String = dt.Rows(0)("message").ToString
            If Trim(remx).Length > 0 Then
                Dim hs() As String = New String() {"Remarks"}
                Dim hv() As String = New String() {remx}
                If cf = True Then
                    phrase = New Phrase(hs(0), FontFactory.GetFont("calibri", fontsize + 2, Font.BOLD, Color.BLACK))
                Else
                    phrase = New Phrase(hs(0), FontFactory.GetFont("calibri", fontsize, Font.BOLD, Color.BLACK))
                End If

                fieldvalue = New PdfPCell(phrase)
                fieldvalue.HorizontalAlignment = Element.ALIGN_LEFT
                fieldvalue.Border = 0
                Tbl4.AddCell(fieldvalue)
                If cf = True Then
                    phrase = New Phrase(hv(0), FontFactory.GetFont("calibri", fontsize + 2, Font.NORMAL, Color.BLACK))
                Else
                    phrase = New Phrase(hv(0), FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
                End If
                fieldvalue = New PdfPCell(phrase)
                fieldvalue.HorizontalAlignment = Element.ALIGN_LEFT
                fieldvalue.Border = 0
                Tbl4.AddCell(fieldvalue)
            End If
            table.AddCell(Tbl4)
            ' Sections are appended in a fixed order: footer instructions, then the next-step
            ' text, then the strip from Addimagef.
            If inst = True Then
                printfooter(table)
            End If
            If nextstep = True Then
                printnextstep(table)
            End If

            ' The folder is the running assembly's CodeBase converted to a local path. The Replace
            ' calls remove any "file:\" prefix and any "bin\Debug\" segment, and Addimagef then
            ' appends "\fl.jpg" to the result.
            Dim s_path As String = Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly().CodeBase).LocalPath)
            pathx = Replace(Replace(s_path, "file:\", ""), "bin\Debug\", "").ToString
            Addimagef(table, pathx)


            document.Open()
            pdffname = fpath
            ' The first pass writes the table into a new file using the default page size. When cf
            ' is False, the same file is then recreated (FileMode.Create truncates it) and written
            ' again with the photo box, so the second pass is what remains on disk. With cf True,
            ' the first pass is the final file.
            Using fStream = File.Create(pdffname)
                Dim pdfDoc As New Document()
                PdfWriter.GetInstance(pdfDoc, fStream)
                pdfDoc.Open()
                pdfDoc.Add(table)
                pdfDoc.Close()
                ' Closes the first pass before the same file name is reopened for writing below.
                fStream.Close()
                Dim posx As Integer
                Dim posy As Integer
                posx = 0
                posy = 0
                ' Photo box for layouts without page2: a 110 × 140 point rectangle at x 450 to 560
                ' and y 590 to 730, with y measured up from the bottom of the page.
                If cf = False And page2 = False Then
                    Dim doc1 As New Document()
                    Dim wr1 As PdfWriter

                    Dim fs As New FileStream(pdffname, FileMode.Create, FileAccess.Write)

                    wr1 = PdfWriter.GetInstance(doc1, fs)
                    doc1.Open()

                    Dim cont2 As PdfContentByte = wr1.DirectContent
                    cont2.MoveTo(450, 730)
                    cont2.LineTo(560, 730)
                    cont2.LineTo(560, 590)
                    cont2.LineTo(450, 590)
                    cont2.ClosePath()
                    ' Text starts one point inside the left edge, and each line moves 10 points
                    ' down. The eight lines sit at y = 690, 680, … 620, all above the box bottom
                    ' at 590.
                    posx = 451
                    posy = 690


                    Dim rt() As String = New String() {"Paste (Do not staple) a recent", "passport size  colored photograph", "of the  student here. Do not use a", "pre used photograph. Student will", "not be allowed to write the exam", "without photograph pasted here.", "Please get this hall ticket validated", "during the exam by Invigilator."}
                    ' CreateFont with no arguments gives the standard Helvetica base font, used
                    ' here at 7 point.
                    Dim bf3 As BaseFont = BaseFont.CreateFont()
                    cont2.BeginText()
                    cont2.SetFontAndSize(bf3, 7)
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(0))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(1))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(2))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(3))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(4))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(5))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(6))
                    cont2.SetTextMatrix(posx, posy)
                    cont2.ShowText(rt(7))
                    cont2.EndText()
                    ' Stroke paints the outline built by MoveTo, LineTo and ClosePath.
                    cont2.Stroke()
                    ' The direct-content box and the table share the first page; the table is laid
                    ' out within the document's default margins.
                    doc1.Add(table)
                    doc1.Close()
                ElseIf cf = False And page2 = True Then
                    ' Same box and text as above, moved down 30 points: the box spans y 560 to 700
                    ' and the lines run from 660 to 590.
                    Dim doc1 As New Document()
                    Dim wr1 As PdfWriter

                    Dim fs As New FileStream(pdffname, FileMode.Create, FileAccess.Write)

                    wr1 = PdfWriter.GetInstance(doc1, fs)
                    doc1.Open()

                    Dim cont2 As PdfContentByte = wr1.DirectContent
                    cont2.MoveTo(450, 700)
                    cont2.LineTo(560, 700)
                    cont2.LineTo(560, 560)
                    cont2.LineTo(450, 560)
                    cont2.ClosePath()
                    posx = 451
                    posy = 660


                    Dim rt() As String = New String() {"Paste (Do not staple) a recent", "passport size  colored photograph", "of the  student here. Do not use a", "pre used photograph. Student will", "not be allowed to write the exam", "without photograph pasted here.", "Please get this hall ticket validated", "during the exam by Invigilator."}
                    Dim bf3 As BaseFont = BaseFont.CreateFont()
                    cont2.BeginText()
                    cont2.SetFontAndSize(bf3, 7)
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(0))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(1))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(2))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(3))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(4))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(5))
                    cont2.SetTextMatrix(posx, posy)
                    posy = posy - 10
                    cont2.ShowText(rt(6))
                    cont2.SetTextMatrix(posx, posy)
                    cont2.ShowText(rt(7))
                    cont2.EndText()
                    cont2.Stroke()
                    doc1.Add(table)
                    doc1.Close()
                End If
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Renders barcodeText as a Code 128 image with 20 point bars. GenerateChecksum adds the check
    ''' character, and AltText sets the caption under the bars to barcodeText itself. The bitmap is
    ''' PNG-encoded at quality 100 into memory and loaded back as an iTextSharp image, so no file is
    ''' written.
    ''' </summary>
    Private Shared Function CreateBarcodeImage(ByVal barcodeText As String) As iTextSharp.text.Image
        ' create a barcode image
        Dim code128 As New Barcode128()
        code128.ChecksumText = True
        code128.GenerateChecksum = True
        code128.StartStopText = True
        code128.Code = barcodeText
        code128.AltText = barcodeText
        code128.GenerateChecksum = True
        code128.BarHeight = 20

        ' convert the barcode to an iTextSharp Image
        Dim bm As SkiaSharp.SKBitmap = code128.CreateDrawingImage(System.Drawing.Color.Black, System.Drawing.Color.White)
        ' CreateDrawingImage draws black bars on white as a SkiaSharp bitmap, which the PNG bytes
        ' below are taken from.
        Dim BarcodeImage As iTextSharp.text.Image
        Dim ms As MemoryStream = New MemoryStream
        bm.Encode(ms, SkiaSharp.SKEncodedImageFormat.Png, 100)
        BarcodeImage = iTextSharp.text.Image.GetInstance(ms.ToArray())
        Return BarcodeImage
    End Function

    ''' <summary>
    ''' Looks up the full name of centre code cc through f_getccname, on a new CN4 connection.
    ''' Returns ccentrefull from the first row, or cc unchanged when there is no row.
    ''' </summary>
    Private Function getccfull(ByVal cc As String) As String

        Dim conni4 As New SqlClient.SqlConnection(CN4)
        Dim rca(1, 5) As String
        Try
            conni4.Open()
        Catch

        End Try

        Dim dt As DataTable
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        dt = New DataTable
        ds = New DataSet

        Dim strsql As String = "select * from f_getccname (@cc)"
        da = New SqlClient.SqlDataAdapter(strsql, conni4)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@cc", If(cc, ""))
        da.SelectCommand.CommandTimeout = 500
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            getccfull = dt.Rows(0)("ccentrefull")
        Else
            getccfull = cc
        End If
    End Function
    ''' <summary>
    ''' Returns regtime for registration rno from f_getrtime, or "00:00" when no row matches.
    ''' </summary>
    Private Function getregtime(ByVal rno As String) As String

        Dim conni4 As New SqlClient.SqlConnection(CN4)
        Dim rca(1, 5) As String
        Try
            conni4.Open()
        Catch

        End Try

        Dim dt As DataTable
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        dt = New DataTable
        ds = New DataSet

        Dim strsql As String = "select * from f_getrtime (@rno)"
        da = New SqlClient.SqlDataAdapter(strsql, conni4)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@rno", If(rno, ""))
        da.SelectCommand.CommandTimeout = 500
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            getregtime = dt.Rows(0)("regtime")
        Else
            getregtime = "00:00"
        End If
    End Function
    ''' <summary>
    ''' Returns testcentrefull for the three-character test centre code from f_gettcname, or the
    ''' code itself when nothing matches.
    ''' </summary>
    Private Function gettcfull(ByVal tcc As String) As String
        Dim conni4 As New SqlClient.SqlConnection(CN4)
        Dim rca(1, 5) As String
        Try
            conni4.Open()
        Catch

        End Try

        Dim dt As DataTable
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        dt = New DataTable
        ds = New DataSet

        Dim strsql As String = "select * from f_gettcname (@tcc)"
        da = New SqlClient.SqlDataAdapter(strsql, conni4)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@tcc", If(tcc, ""))
        da.SelectCommand.CommandTimeout = 500
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            gettcfull = dt.Rows(0)("testcentrefull")
        Else
            gettcfull = tcc
        End If
    End Function
    Private Shared Sub Addimage(ByVal table As PdfPTable)
        Dim s_path As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        Dim imgpath As String = Replace(Replace(s_path, "file:\", ""), "bin\Debug", "").ToString
        Dim img As Image = Image.GetInstance(imgpath & "\flogo.png")
        img.ScaleToFit(170.0F, 50.0F)
        Dim c As New PdfPCell(img)
        c.FixedHeight = 60
        c.PaddingTop = 5
        c.PaddingLeft = 20
        c.HorizontalAlignment = Element.ALIGN_LEFT
        c.VerticalAlignment = Element.ALIGN_RIGHT
        table.AddCell(c)

    End Sub
    Private Shared Sub Addimagef(ByVal table As PdfPTable, ByVal fpathx As String)
        Dim img As Image = Image.GetInstance(fpathx & "\fl.jpg")
        img.ScaleToFit(25.0F, 20.0F)

        Dim Tblbar As PdfPTable = New PdfPTable(2)
        Tblbar.SetTotalWidth(New Single() {6.0F, 94.0F})
        Dim c As New PdfPCell(img)
        c.FixedHeight = 29
        c.PaddingTop = 2
        c.PaddingLeft = 2
        c.HorizontalAlignment = Element.ALIGN_RIGHT
        c.VerticalAlignment = Element.ALIGN_RIGHT
        c.Border = 0
        Tblbar.AddCell(c)
        Dim fbphrase As Phrase = New Phrase
        fbphrase = New Phrase("/SOLRENORIndia123 - Public announcements regarding this test will be done through our Facebook page. Follow us for regular updates.", FontFactory.GetFont("calibri", 9, Font.NORMAL, Color.BLACK))
        Dim fbcell As PdfPCell = New PdfPCell(fbphrase)
        fbcell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
        fbcell.VerticalAlignment = PdfPCell.ALIGN_RIGHT
        fbcell.PaddingTop = 5
        fbcell.Border = 0
        Tblbar.AddCell(fbcell)
        table.AddCell(Tblbar)
    End Sub
    ''' <summary>
    ''' Appends a "Next Step" section to stable1 as a single cell: a bold, italic, underlined title
    ''' from AddNestedTableu, followed by one justified 8 point paragraph.
    ''' </summary>
    Private Sub printnextstep(ByRef stable1 As PdfPTable)
        Dim Tblnst As PdfPTable = New PdfPTable(1)
        Dim nxtname() As String = New String() {"Next Step"}
        Dim nxtvalues() As String = New String() {""}
        ' One heading with an empty value fills exactly one row of the two-column title table.
        AddNestedTableu(Tblnst, 2, nxtname, nxtvalues, 8, 0, 0)
        Dim phrase As Phrase = New Phrase
        phrase = New Phrase("Visit www.solrenorlogin.com and create an online Student / Parent account. Use Add Registration Link on the web page and add your Registration Number mentioned here with the help of web access code. Once you are done with this, update your user profile online. If you already have an account at www.solrenorlogin.com, you need to only add your Registration No. Parents can add Registration / Enrollment numbers of more than one child in the same account.", FontFactory.GetFont("calibri", 8, Font.NORMAL, Color.BLACK))
        Dim pxcell As PdfPCell = New PdfPCell(phrase)
        pxcell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        pxcell.VerticalAlignment = Element.ALIGN_RIGHT
        pxcell.PaddingTop = 5
        pxcell.Border = 0
        Tblnst.AddCell(pxcell)
        stable1.AddCell(Tblnst)
    End Sub
    ''' <summary>
    ''' Appends the instructions section to stable1 as a single cell. Its order is: title, lettered
    ''' list, terms paragraph, then a date/place/signature line.
    ''' </summary>
    Private Sub printfooter(ByRef stable1 As PdfPTable)
        Dim Tblinst As PdfPTable = New PdfPTable(1)

        Dim instname() As String = New String() {"Important Instructions"}
        Dim instvalues() As String = New String() {""}
        AddNestedTableu(Tblinst, 2, instname, instvalues, 8, 0, 0)

        ' ol has ten markers and fol ten texts. Only the first nine pairs hold text, so the tenth
        ' adds an empty row at the end of the list.
        Dim ol() As String = New String() {"a)", "b)", "c)", "d)", "e)", "f)", "g)", "h)", "i)", ""}
        Dim fol As String() = New String() {"", "", "", "", "", "", "", "", "", ""}
        fol(0) = "Please keep this validated Hall Ticket safe and produce it at the time of taking admission / claiming scholarship. If this Hall Ticket is lost / stolen / damaged, you will not be able to claim any of the benefits attached with the test."
        fol(1) = "Test Dates, Examination centre etc. cannot be changed after the registration."
        fol(2) = "Students will not be allowed to enter the examination hall after 15 min of the starting of the exam and will not be allowed to leave the examination hall before the completion of the exam."
        fol(3) = "During the examination you will be given an OMR (Optical Mark Recognition) sheet having bubbles to be darkened. Please carry multiple HB pencils, good quality eraser and sharpener. Please also carry a blue / black pen to fill other information during the examination. Download an Introduction to OMR sheets from http://www.solrenor.com/fillomr.pdf"
        fol(4) = "This Hall ticket is Non refundable, Non Transferable, and Non Renewable and is to be presented in each test for verification."
        fol(5) = "Calculator in any form / slide rule / long sheets etc. will not be permitted during the examination."
        fol(6) = "Mobile Phones are not allowed inside the examination hall."
        fol(7) = "Adoption of any unfair means will render the applicant liable for cancellation of his/ her candidature."
        fol(8) = "The validity of this hall ticket is subject to realisation of payment."
        Addlist(Tblinst, 2, ol, fol, 8, 0, 0)
        ' The two trailing vbCr add blank lines under the terms paragraph, before the signature
        ' line.
        AddParagraph(Tblinst, "By writing this test you agree to the terms and conditions of the online / offline registration available on SOLRENOR website and brochure. The registered office of SOLRENOR is in New Delhi and all disputes, if any, would be vested in the courts of Delhi / New Delhi only." & vbCr & vbCr, 0, 2, 8, 0, 0)
        Dim fnames2() As String = New String() {""}
        ' The spaces inside the literal spread the four captions across one line. The leading and
        ' trailing vbCr leave vertical room for signing.
        Dim fvalues2() As String = New String() {vbCr & "Date                          Place                                        Signature of the Student                                                Signature of the Parent/Guardian" & vbCr & vbCr}
        ' Colspans of 2 put the empty heading and the captions on separate full-width rows. Style
        ' 1 centres the heading and makes the captions bold.
        AddNestedTable1(Tblinst, 2, False, fnames2, 2, fvalues2, 2, 2, 8, 1, 0)
        stable1.AddCell(Tblinst)

    End Sub
    Private Sub printheader(ByRef stable1 As PdfPTable)
        Dim Tblhead As PdfPTable = New PdfPTable(1)

        Dim hname() As String = New String() {"Hall Ticket cum Test Fee Receipt"}
        Dim hvalues() As String = New String() {""}
        AddNestedTable1(Tblhead, 2, False, hname, 2, hvalues, 2, 2, 7, 1, 0)

        stable1.AddCell(Tblhead)
    End Sub

    ''' <summary>
    ''' Adds Text as a justified paragraph cell in 8 point normal (from the caller's fontsize).
    ''' Margintop becomes the top padding and cellborder the border mask, where 0 means no border.
    ''' </summary>
    Private Shared Sub AddParagraph(ByVal table As PdfPTable, ByVal Text As String, ByVal Margintop As Integer, ByVal colspan As Integer, ByVal fontsize As Single, ByVal style As Integer, ByVal cellborder As Integer)
        Dim phrase As New Paragraph(Text, FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
        phrase.Alignment = Element.ALIGN_JUSTIFIED

        Dim cell As New PdfPCell(phrase)
        cell.Colspan = colspan
        cell.PaddingTop = Margintop
        cell.Border = cellborder
        cell.HorizontalAlignment = PdfPCell.ALIGN_JUSTIFIED
        table.AddCell(cell)
    End Sub
    ''' <summary>
    ''' Adds Text as a left-aligned cell indented 105 points, the same left padding as the barcode
    ''' cell in generateslip1. Style 1 selects bold; any other value gives normal.
    ''' </summary>
    Private Shared Sub AddParagraphc(ByVal table As PdfPTable, ByVal Text As String, ByVal Margintop As Integer, ByVal colspan As Integer, ByVal fontsize As Single, ByVal style As Integer, ByVal cellborder As Integer)
        Dim phrase As New Paragraph
        If style = 1 Then
            phrase = New Paragraph(Text, FontFactory.GetFont("calibri", fontsize, Font.BOLD, Color.BLACK))
        Else
            phrase = New Paragraph(Text, FontFactory.GetFont("calibri", fontsize, Font.NORMAL, Color.BLACK))
        End If

        phrase.Alignment = Element.ALIGN_MIDDLE

        Dim cell As New PdfPCell(phrase)
        cell.Colspan = colspan
        cell.PaddingLeft = 105
        cell.PaddingTop = Margintop
        cell.Border = cellborder
        cell.HorizontalAlignment = PdfPCell.ALIGN_LEFT
        table.AddCell(cell)
    End Sub
End Class
