Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Compression
Imports System.Net
''' <summary>
''' Session state of the centre office (set by login, Home and the hosted screens) and the data
''' functions every screen calls. 003_Enrollment reaches the same module as penr.
''' </summary>
Public Module global1
    ''' <summary>
    ''' Set by login's flogin to the typed user name, only after sp_login has accepted it.
    ''' </summary>
    Public DEFAULTUSER As String = ""
    Public DEFAULTRCCODE As String = ""
    ''' <summary>
    ''' SPLR, CENTRES and ACTYPE are taken from columns 1, 2 and 3 of sp_login's first row, and only
    ''' when that row has more than three columns. Otherwise they keep their earlier values, which
    ''' are empty at start.
    ''' </summary>
    Public SPLR As String = ""
    Public CENTRES As String = ""
    Public ACTYPE As String = ""
    Public current_AA As String = ""
    Public htreldate As String = "200118"
    ''' <summary>
    ''' IP, DB1, USER1 and PASS1 are copied from My.Settings when the module is first used. A later
    ''' change to the settings does not reach them.
    ''' </summary>
    Public IP As String = My.Settings.IP
    Public DB1 As String = My.Settings.DB1
    Public USER1 As String = My.Settings.USER1
    Public PASS1 As String = My.Settings.PASS1

    ''' <summary>
    ''' login clears this field just before it shows Home.
    ''' </summary>
    Public current_screen As String = ""
    Public current_eno As String = ""
    Public current_regno As String = ""
    Public current_centre As String = ""
    Public current_program As String = ""
    Public current_feeplan As String = ""
    Public current_formdate As String = ""
    Public current_say As String = ""
    Public current_batch As String = ""
    Public e_exception As String = ""
    Public TAB_option As String = ""
    Public enr_STATUS As String = ""
    Public way As String = ""
    Public neft_payment_found As Integer = 0
    Public STRATE As Double = 18
    Public REPORTNUMBER As Integer = 0
    Public schol_head As String = ""
    Public schol_per As String = ""
    Public schol_type As String = ""
    Public date1 As String = ""
    Public date2 As String = ""
    Public dg As DataGridView
    Public dg1 As DataGridView
    Public ls1 As Label
    Public ls2 As Label

    ''' <summary>
    ''' Returns an opened connection on the Sovereign setting, or a closed one if Open failed (see
    ''' opencn). The caller owns it and closes it with CloseConnection.
    ''' </summary>
    Public Function OpenConnection() As SqlConnection
        Return opencn(My.Settings.Sovereign)
    End Function
    Public Function OpenConnection4() As SqlConnection
        ' The same as OpenConnection, on the Onlinetransactions connection string.
        Return opencn(My.Settings.Onlinetransactions)
    End Function
    ''' <summary>
    ''' An error from Open is swallowed, so the caller always gets a connection object. Its State
    ''' tells whether it opened.
    ''' </summary>
    Private Function opencn(ByVal cs As String) As SqlConnection
        Dim cn As New SqlConnection(cs)
        Try
            cn.Open()
        Catch ex As Exception
        End Try
        Return cn
    End Function
    Public Sub CloseConnection(ByVal conn As SqlConnection)
        ' Only an open connection is closed, so a connection whose Open failed passes through.
        ' conn must not be Nothing, or the State check throws.
        If conn.State = ConnectionState.Open Then conn.Close()
    End Sub

    ''' <summary>Runs a stored procedure; a failure comes back as a one-column row "Error ...".</summary>
    Public Function enrcheck(ByVal spname As String, ByVal param() As SqlParameter) As DataTable
        ' Tables(0) always exists: runproc adds an empty table when the procedure returns no
        ' result set, and one error row when it fails. A caller therefore tests Rows.Count and the
        ' "Error" prefix instead of catching exceptions.
        Return runproc(My.Settings.Sovereign, spname, param).Tables(0)
    End Function
    Public Function enrcheck1(ByVal spname As String) As DataTable
        ' Takes no parameters; runproc accepts Nothing and adds none.
        Return runproc(My.Settings.Sovereign, spname, Nothing).Tables(0)
    End Function
    Public Function enrcheck2(ByVal spname As String, ByVal param() As SqlParameter) As DataTable
        Return runproc(My.Settings.Sovereign, spname, param).Tables(0)
    End Function
    Public Function enrcheck4(ByVal spname As String, ByVal param() As SqlParameter) As DataTable
        Return runproc(My.Settings.Sovereign, spname, param).Tables(0)
    End Function
    Public Function enrcheck14J(ByVal spname As String, ByVal param() As SqlParameter) As DataTable
        ' The only wrapper here on the Agent connection string; the others use Sovereign.
        Return runproc(My.Settings.Agent, spname, param).Tables(0)
    End Function
    Public Function enrcheckF(ByVal spname As String, ByVal param() As SqlParameter) As DataTable
        Return runproc(My.Settings.Sovereign, spname, param).Tables(0)
    End Function
    Public Function enrcheckFds(ByVal spname As String, ByVal param() As SqlParameter) As DataSet
        ' Returns every result set of the procedure, not only the first.
        Return runproc(My.Settings.Sovereign, spname, param)
    End Function
    ''' <summary>
    ''' Builds the command on a connection from opencn, fills a DataSet and turns any failure into
    ''' data instead of an exception. Each call opens and closes its own connection.
    ''' </summary>
    Private Function runproc(ByVal cs As String, ByVal spname As String, ByVal param() As SqlParameter) As DataSet
        Dim ds As New DataSet
        Dim cmd As New SqlCommand(spname, opencn(cs))
        cmd.CommandType = CommandType.StoredProcedure
        ' Allows up to 300 seconds, for long export procedures.
        cmd.CommandTimeout = 300
        ' param may be Nothing, as enrcheck1 passes.
        If param IsNot Nothing Then cmd.Parameters.AddRange(param)
        Try
            Dim sda As New SqlDataAdapter(cmd)
            ' If opencn could not open the connection, Fill opens it again itself, and a second
            ' failure lands in the Catch below.
            sda.Fill(ds)
        Catch ex As Exception
            ' A fresh DataSet drops any tables filled before the failure, so the error row is
            ' always the only row of the only table. Callers (prepareexport, prepareexcel, flogin)
            ' test InStr(..., "Error") = 1 against that row.
            ds = New DataSet
            ds.Tables.Add().Columns.Add("desc", GetType(String))
            ds.Tables(0).Rows.Add("Error " & ex.ToString())
        End Try
        ' A procedure that returns no result set still yields one empty table, so Tables(0) in the
        ' wrappers cannot fail.
        If ds.Tables.Count = 0 Then ds.Tables.Add()
        ' An SqlParameter can belong to only one command's collection at a time. Clearing releases
        ' the caller's array, so the same parameters can be added to another command.
        cmd.Parameters.Clear()
        CloseConnection(cmd.Connection)
        Return ds
    End Function

    Public Sub clearpanel11()
        ' clearpanel11, 12, 21 and 22 empty the four panels of Eform1's two split containers
        ' before a screen is hosted in them.
        clearpanel(Eform1.SplitContainer1.Panel1)
    End Sub
    Public Sub clearpanel12()
        clearpanel(Eform1.SplitContainer1.Panel2)
    End Sub
    Public Sub clearpanel21()
        clearpanel(Eform1.SplitContainer2.Panel1)
    End Sub
    Public Sub clearpanel22()
        clearpanel(Eform1.SplitContainer2.Panel2)
    End Sub
    Private Sub clearpanel(ByVal p As Control)
        ' The loop runs over a copied list because disposing a child removes it from p.Controls,
        ' which would change the collection during enumeration.
        For Each c As Control In p.Controls.Cast(Of Control).ToList()
            c.Dispose()
        Next
        ' Empties the collection of anything left after the disposals.
        p.Controls.Clear()
    End Sub

    ''' <summary>Fills the server-side export table of a date range.</summary>
    Public Sub prepareexport(ByVal fromdate As String, ByVal todate As String, ByVal spname As String)
        Dim p(1) As SqlParameter
        ' Both dates travel as VarChar(10) strings; the procedure parses them.
        p(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        p(0).Value = fromdate
        p(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        p(1).Value = todate
        Dim t As DataTable = enrcheck(spname, p)
        ' Only a first cell starting with "Error" raises. A procedure that returns no rows, or any
        ' other rows, passes silently.
        If t.Rows.Count > 0 AndAlso InStr(t.Rows(0)(0).ToString, "Error") = 1 Then Throw New Exception(t.Rows(0)(0).ToString)
    End Sub

    ''' <summary>
    ''' Has the server export a view as a sheet packed in rarname on its FTP area, then fetches and
    ''' unpacks it, so that the temp folder's SovereignFTP\&lt;sheet&gt; exists.
    ''' </summary>
    Public Sub prepareexcel(ByVal db As String, ByVal viewname As String, ByVal serverfile As String, ByVal spname As String, ByVal rarname As String)
        Dim p(3) As SqlParameter
        p(0) = New SqlParameter("@dbname", SqlDbType.VarChar, 100)
        p(0).Value = db
        p(1) = New SqlParameter("@viewname", SqlDbType.VarChar, 100)
        p(1).Value = viewname
        p(2) = New SqlParameter("@filename", SqlDbType.VarChar, 500)
        p(2).Value = serverfile
        p(3) = New SqlParameter("@rarname", SqlDbType.VarChar, 100)
        p(3).Value = rarname
        Dim t As DataTable = enrcheck(spname, p)
        ' Also requires exactly one column, the shape runproc gives an error row. A multi-column
        ' result whose first cell starts with "Error" is therefore not taken as a failure.
        If t.Columns.Count = 1 AndAlso t.Rows.Count > 0 AndAlso InStr(t.Rows(0)(0).ToString, "Error") = 1 Then Throw New Exception(t.Rows(0)(0).ToString)

        ' GetTempPath ends with a path separator, so names are joined by plain concatenation
        ' below.
        Dim tempo As String = Path.GetTempPath()
        ' Removing the old extraction folder and the old archive first means the sheet found
        ' afterwards comes from this run, not a stale earlier one.
        If Directory.Exists(tempo & "SovereignFTP") Then Directory.Delete(tempo & "SovereignFTP", True)
        If File.Exists(tempo & rarname) Then File.Delete(tempo & rarname)
        ' The order matters: UnRar reads the archive file that Download has just written into the
        ' same folder.
        Download(tempo, rarname)
        UnRar(tempo, rarname)
    End Sub

    ''' <summary>Fetches a file of the server's FTP area into dir.</summary>
    Public Sub Download(ByVal dir As String, ByVal filename As String)
        ' My.Settings.FTP is the prefix that filename is appended to, so it must form the file's
        ' full FTP address.
        Dim req As FtpWebRequest = WebRequest.Create(My.Settings.FTP & filename)
        req.Method = WebRequestMethods.Ftp.DownloadFile
        req.Credentials = New NetworkCredential(My.Settings.FTPUser, My.Settings.FTPPass)
        ' Using disposes the response, the network stream and the local file even if the copy
        ' fails. File.Create overwrites an existing file.
        Using resp = req.GetResponse(), s = resp.GetResponseStream(), f = File.Create(dir & filename)
            s.CopyTo(f)
        End Using
    End Sub

    ''' <summary>Unpacks an archive of dir into dir (its sheets are under SovereignFTP\).</summary>
    Public Sub UnRar(ByVal dir As String, ByVal rarname As String)
        ' ZipFile reads the archive as a zip, whatever rarname's extension says.
        Using z = ZipFile.OpenRead(dir & rarname)
            For Each en In z.Entries
                ' An entry with an empty Name is a folder entry; its folders are made by
                ' CreateDirectory below, so it is skipped.
                If en.Name = "" Then Continue For
                ' Entry paths stay relative to dir. For example, an entry "SovereignFTP/a.xls"
                ' becomes the temp folder plus "SovereignFTP/a.xls".
                Dim target As String = dir & en.FullName
                Directory.CreateDirectory(Path.GetDirectoryName(target))
                en.ExtractToFile(target, True)
            Next
        End Using
    End Sub

    Public Function InsertImage(ByRef imgName As String, ByRef storedProc As String) As Boolean
        Try
            Using cn As SqlConnection = OpenConnection(), cmd As New SqlCommand(storedProc, cn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddWithValue("@image_data", File.ReadAllBytes(imgName.Trim))
                cmd.Parameters.AddWithValue("@enrollmentno", Path.GetFileNameWithoutExtension(Replace(imgName, "\", "/")))
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            MessageBox.Show(Left(ex.ToString, 120))
            Return False
        End Try
    End Function
End Module
