' Runs stored procedures against the database named by the connection string in application
' settings and returns their results as DataTables. It also builds Code 128 barcode images and
' places them in iTextSharp PDF table cells. enrcheck takes its connection from OpenConnection and
' releases it through CloseConnection, while getsdata and getsdatap open and close their own
' connections. AddBarCode gets its image from CreateBarcodeImage and adds it to a caller-supplied
' table.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports iTextSharp.text
Imports iTextSharp.text.html
Imports iTextSharp.text.pdf
Imports System.IO.Directory
Imports System.IO

Partial Public Class hallclass
    Private stregno As String = ""
    Private scheduleid As String = ""
    Private pdffname As String
    Private fpath As String = ""
    Private pageno = 0
    Private supertable As New PdfPTable(1)
    ''' <summary>
    ''' Every connection made here is built from this settings value.
    ''' </summary>
    Private CNS As String = My.Settings.Agent
    Public Shared reldate = "200118"
    Public Function OpenConnection4() As SqlConnection
        Dim Cn As New SqlConnection(CNS)
        Try
            Cn.Open()
        Catch myerror As Exception
        End Try
        Return Cn
    End Function
    Public Sub CloseConnection(ByVal conn As SqlConnection)
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Every element of param must be a SqlParameter, because the For Each loop casts each one. A
    ''' failure does not throw; it comes back as data.
    ''' </summary>
    Public Function enrcheck(ByVal spname As String, ByRef param As Object()) As DataTable
        Dim dt As New DataTable
        Dim cmd = New SqlCommand(spname)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 300
        For Each p As SqlParameter In param
            cmd.Parameters.Add(p)
        Next
        Dim sda = New SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        Try
            sda.Fill(dt)
        Catch ex As Exception
            ' If the fill fails, the caller gets a table with a "desc" column whose one row holds
            ' "Error " plus the exception text. Callers can check for that column to detect the
            ' failure.
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " + ex.ToString())
        End Try
        ' The connection is closed on both paths, because the catch lets execution reach this
        ' line.
        CloseConnection(cmd.Connection)
        Return dt
    End Function
    Public Function OpenConnection() As SqlConnection
        Dim Cn As New SqlConnection(CNS)
        Try
            Cn.Open()
        Catch myerror As Exception
        End Try
        Return Cn
    End Function
    ''' <summary>
    ''' Runs a stored procedure with no parameters under the default command timeout. Errors from
    ''' opening the connection or filling the table reach the caller.
    ''' </summary>
    Public Function getsdata(ByVal sp_name) As DataTable
        Dim cn2 As New SqlConnection(CNS)
        cn2.Open()
        Dim sda As New SqlDataAdapter()
        Dim dt As New DataTable()
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = System.Data.CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn2

        sda = New SqlDataAdapter(cmd)
        sda.Fill(dt)
        cmd.Dispose()

        cn2.Close()

        Return dt
    End Function
    ''' <summary>
    ''' cmd is late bound, so the caller supplies a command that already holds its parameters. It is
    ''' disposed after the fill, so callers should not reuse it.
    ''' </summary>
    Public Function getsdatap(ByVal sp_name, ByVal cmd) As DataTable
        Dim cn2 As New SqlConnection(CNS)
        cn2.Open()
        Dim sda As New SqlDataAdapter()
        Dim dt As New DataTable()
        cmd.CommandType = System.Data.CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn2
        cmd.CommandTimeout = 200
        sda = New SqlDataAdapter(cmd)
        sda.Fill(dt)
        cmd.Dispose()

        cn2.Close()

        Return dt
    End Function

    ''' <summary>
    ''' Code 128 with a generated checksum; AltText prints the plain text under the bars. The
    ''' drawing is saved as PNG bytes so iTextSharp can load it as an image.
    ''' </summary>
    Private Shared Function CreateBarcodeImage(ByVal barcodeText As String) As iTextSharp.text.Image
        Dim bc = New Barcode128()
        bc.ChecksumText = True
        bc.GenerateChecksum = True
        bc.StartStopText = True
        bc.Code = barcodeText
        bc.AltText = barcodeText
        bc.GenerateChecksum = True
        bc.BarHeight = 20
        ' The bars are drawn black on white and encoded to PNG in memory.
        Dim bmp = bc.CreateDrawingImage(System.Drawing.Color.Black, System.Drawing.Color.White)
        Dim stream = New MemoryStream()
        bmp.Encode(stream, SkiaSharp.SKEncodedImageFormat.Png, 100)
        ' ToArray copies the whole buffer whatever the stream position is, so the stream needs no
        ' rewind.
        Return iTextSharp.text.Image.GetInstance(stream.ToArray())
    End Function
    Private Shared Sub AddBarCode(ByVal table As PdfPTable, ByVal BarcodeText As String, _
        ByVal colspan As Integer, ByVal bordersize As Integer)
        Dim i As iTextSharp.text.Image = CreateBarcodeImage(BarcodeText)
        Dim cell = New PdfPCell(i)
        cell.FixedHeight = 30
        cell.PaddingTop = 5
        cell.PaddingRight = 40
        cell.PaddingLeft = 95
        cell.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
        cell.VerticalAlignment = iTextSharp.text.Element.ALIGN_RIGHT
        ' A bordersize of 0 gives a borderless cell.
        cell.Border = bordersize
        cell.Colspan = colspan
        table.AddCell(cell)
    End Sub

End Class
