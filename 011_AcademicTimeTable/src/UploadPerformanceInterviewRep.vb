Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net

''' <summary>
''' A form that imports an Excel sheet into PerformIntRepT under a new batch number, and then
''' uploads a chosen local folder's files to an FTP folder named after that same number. FolderName
''' links the two steps: cmdImport_Click sets it, and cmdImportFolder_Click builds its FTP paths
''' from it.
''' </summary>
Public Class UploadPerformanceInterviewRep
    ''' <summary>
    ''' Batch number for the current import: the largest Folder value already in PerformIntRepT plus
    ''' one, or 1 when that table has none.
    ''' </summary>
    Dim FolderName As Long
    ''' <summary>
    ''' Database server time, read once when the form loads, so every row imported while this form
    ''' is open gets the same DatOfImport.
    ''' </summary>
    Dim DOImport As Date
    Dim ds As DataSet
    Dim da As SqlDataAdapter
    Dim Str As String
    Dim SqlConn As New SqlConnection
    Dim Conn As String = My.Settings.TimeTableConnectionString

    Private Sub cmdBrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrows.Click
        Dim dlg As New OpenFileDialog
        dlg.Title = "Select an Excel File"
        dlg.Filter = "Excel files (*.xls)|*.xls|All files (*.*)|*.*"
        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.txtFileName.Text = dlg.FileName
        End If
        ' Hiding GB2 keeps the folder-upload step out of reach until a new import has finished and
        ' shown it again.
        GB2.Visible = False
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim FName As String
        If txtFileName.Text <> "" Then
            Dim SqlConn As New SqlConnection
            ' The loop keeps only the last piece after splitting on "\", so "C:\Data\rep.xls"
            ' gives FName = "rep.xls".
            Dim Document As Array = Split(txtFileName.Text, "\")
            For i = 0 To Document.Length - 1
                If i = Document.Length - 1 Then
                    FName = Document(i)
                End If
            Next
            Dim ds As New DataSet
            Dim OleCon As New OleDbConnection

            ' With the Jet provider, HDR=Yes treats the sheet's first row as column names, so that
            ' row is not imported, and IMEX=1 reads mixed-type columns as text.
            OleCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FName & ";Extended Properties=""Excel 8.0;HDR=Yes;IMEX=1"""
            OleCon.Open()
            Dim oleDa As New OleDbDataAdapter
            Dim OleCmd As New OleDbCommand
            Dim olecb As New OleDbCommandBuilder
            Try
                ' Only a sheet named sheet1 is read. If reading fails, the user sees the message
                ' and the sub ends, and Finally still closes the connection.
                OleCmd = New OleDbCommand("Select * from [sheet1$]", OleCon)
                oleDa.SelectCommand = OleCmd
                ds.Clear()
                oleDa.Fill(ds, "sheet1")
            Catch ex As Exception
                MessageBox.Show(" Could not read sheet1: " & ex.Message)
                Exit Sub
            Finally
                OleCon.Close()
            End Try
            ProgressBar1.Visible = True
            lblPercent.Visible = True
            lblP.Visible = True
            ProgressBar1.Minimum = 0
            ' The bar's maximum is the data-row count, so each inserted row advances it by one
            ' step.
            ProgressBar1.Maximum = ds.Tables(0).Rows.Count
            ProgressBar1.Value = 0
            Dim Query As String = ""
            Dim Enroll As String = ""
            Dim SubName As String = ""
            Dim DesCr As String = ""

            If ds.Tables(0).Rows.Count > 0 Then

                ' A new batch number comes from the current maximum Folder. For example, a maximum
                ' of 7 gives 8, and an empty table returns NULL, which gives 1.
                Str = "Select Max(Folder) As FolderName from PerformIntRepT"
                SqlConn = New SqlConnection
                SqlConn.ConnectionString = Conn
                SqlConn.Open()
                ' Me.ds is the form field and holds this query's result. The unqualified ds in
                ' this method is the local DataSet that holds the sheet rows.
                Me.ds = New DataSet
                da = New SqlDataAdapter(Str, SqlConn)
                da.Fill(Me.ds, "Table1")
                SqlConn.Close()
                If IsDBNull(Me.ds.Tables(0).Rows(0)(0)) = False Then
                    FolderName = Val(Me.ds.Tables(0).Rows(0)(0)) + 1
                Else
                    FolderName = 1
                End If
                For j As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    For i As Integer = 0 To ds.Tables(0).Columns.Count - 1
                        If i = 0 Then
                            ' The first cell is split on "/" into enrollment, subject and
                            ' description. For example, "E101/Maths/Oral" fills all three, "E101"
                            ' leaves subject and description empty, and any parts after the third
                            ' are ignored.
                            Dim StrA As Array = Split(ds.Tables(0).Rows(j)(i), "/")
                            ' SubName and DesCr are reset for each row, so values from the
                            ' previous row never carry over. Split returns at least one element,
                            ' so Enroll is always overwritten.
                            SubName = ""
                            DesCr = ""
                            For k As Integer = 0 To StrA.Length - 1
                                If k = 0 Then
                                    Enroll = StrA(k)
                                End If
                                If k = 1 Then
                                    SubName = StrA(k)
                                End If
                                If k = 2 Then
                                    DesCr = StrA(k)
                                End If
                            Next
                            ' Each value is wrapped in single quotes with embedded quotes doubled,
                            ' so a name like O'Neil stays one SQL literal.
                            Query = Query & "'" & Replace(Enroll, "'", "''") & "','" & Replace(SubName, "'", "''") & "','" & Replace(DesCr, "'", "''") & "',"
                        Else
                            ' Every other column is added as text in sheet order. The insert lists
                            ' six columns, so the values line up only when the sheet has exactly
                            ' two columns: the split first column plus one column for ImgFileName.
                            Query = Query & "'" & Replace(ds.Tables(0).Rows(j)(i).ToString(), "'", "''") & "',"
                        End If
                    Next
                    ' The batch number and import time are appended. Each value ends with a comma,
                    ' so the string always has one trailing comma.
                    Query = Query & "'" & FolderName & "','" & Format(DOImport, "yyyy-MM-dd HH:mm:ss") & "',"
                    ' Mid drops that final comma; for example, "'a','b'," becomes "'a','b'".
                    Query = "Insert into PerformIntRepT(Enrollment,Subject,Descriptions,ImgFileName,Folder,DatOfImport) Values(" & Mid(Query, 1, Len(Query) - 1) & ")"
                    ' Each row goes to mastersql as its own INSERT statement, one row at a time.
                    Call mastersql(Query, "PerformIntRepT")
                    ' Query is cleared so the next row's values start empty.
                    Query = ""
                    ProgressBar1.Value = ProgressBar1.Value + 1
                    ' The percentage is truncated, so 3 of 8 rows shows 37. Maximum cannot be zero
                    ' here because this branch runs only when there are rows.
                    lblPercent.Text = Int((ProgressBar1.Value * 100) / ProgressBar1.Maximum)
                    lblPercent.Refresh()
                Next
                Call MsgBox("You have successfully Imported. Thank You.")
                ' txtBN holds the batch number, and cmdImportFolder_Click refuses to run while it
                ' is empty.
                txtBN.Text = FolderName
                ProgressBar1.Visible = False
                lblPercent.Visible = False
                lblP.Visible = False
                GB2.Visible = True
            Else
                Call MsgBox("Sorry, No record is found in your Excel sheet.")
            End If
        Else
            Call MsgBox("Please select an Excel File to be imported.")
        End If
    End Sub

    Private Sub UploadPerformanceInterviewRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The database server's clock is used for import times, not the local machine's.
        Call Change_Resolution(Me, True)
        Me.StartPosition = FormStartPosition.CenterParent
        Str = "Select Getdate()"
        SqlConn = New SqlConnection
        SqlConn.ConnectionString = Conn
        SqlConn.Open()
        ds = New DataSet
        da = New SqlDataAdapter(Str, SqlConn)
        da.Fill(ds, "Table1")
        SqlConn.Close()
        DOImport = ds.Tables(0).Rows(0)(0)
        lblPercent.Visible = False
        lblP.Visible = False
        ProgressBar1.Visible = False
        GB2.Visible = False
        PictureBox1.Visible = False
    End Sub

    Private Sub cmdImportFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportFolder.Click
        Dim errorcheck As Boolean = False
        Dim requestDir As FtpWebRequest = Nothing
        Dim stream As Stream = Nothing
        If txtBN.Text <> "" Then
            ' The FTP path is built from the FolderName field, not from the text in txtBN.
            Dim folder As String = My.Settings.StaffFtpServer & "/PerformanceIntRep/" & FolderName.ToString() & "/"
            Dim requestFTP As Object = DirectCast(FtpWebRequest.Create(folder), FtpWebRequest)
            requestFTP.Credentials = New NetworkCredential(My.Settings.FtpUser, My.Settings.FtpPassword)
            ' NLST is used only to test whether the folder exists. A successful listing is
            ' discarded and the upload goes ahead.
            requestFTP.Method = "NLST"

            Try
                Using response As FtpWebResponse = requestFTP.GetResponse()
                End Using
            Catch errord As WebException
                Dim responde As FtpWebResponse = DirectCast(errord.Response, FtpWebResponse)
                ' An FTP 550 reply (ActionNotTakenFileUnavailable) is taken to mean the batch
                ' folder does not exist yet, so MKD creates it. Any other error shows a message
                ' and stops.
                If responde IsNot Nothing AndAlso responde.StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable Then
                    Try
                        requestDir = DirectCast(FtpWebRequest.Create(New Uri(My.Settings.StaffFtpServer & "/PerformanceIntRep/" + FolderName.ToString())), FtpWebRequest)
                        requestDir.Method = "MKD"
                        requestDir.UseBinary = True
                        requestDir.Credentials = New NetworkCredential(My.Settings.FtpUser, My.Settings.FtpPassword)
                        Dim resp As FtpWebResponse = DirectCast(requestDir.GetResponse(), FtpWebResponse)
                        stream = resp.GetResponseStream()
                        stream.Close()
                        resp.Close()
                    Catch ex As Exception
                        If (stream IsNot Nothing) Then
                            stream.Close()
                            stream.Dispose()
                        End If
                        ' The failure is rethrown with only its message, which ends this handler
                        ' before any file is sent.
                        Throw New Exception(ex.Message.ToString())
                    End Try
                Else
                    Call MsgBox("Sorry, Unable to Import your file. " + errord.Message)
                    Exit Sub
                End If
            End Try

            If (FolderBrowserDialog1.ShowDialog() = DialogResult.OK) Then
                Dim path As String = FolderBrowserDialog1.SelectedPath
                My.Computer.FileSystem.CurrentDirectory = path
                PictureBox1.Visible = True
                Call MsgBox("Please remember your Batch Name: " + txtBN.Text, , "Folder Created in the Server")
                ' GetFiles returns only the files directly inside the chosen folder, not those in
                ' subfolders.
                For Each foundfile As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.CurrentDirectory)
                    Dim filename As Object = foundfile
                    While InStr(filename, "\") > 0
                        ' Each pass removes the text up to and including the first remaining "\",
                        ' so "C:\a\b.jpg" becomes "a\b.jpg" and then "b.jpg".
                        filename = Replace(filename, filename.Substring(0, InStr(filename, "\")), "", 1, 1)
                    End While
                    ' A path of this machine may use "/" between its folders.
                    filename = System.IO.Path.GetFileName(filename)
                    Dim destinationdirectory As String = (My.Settings.StaffFtpServer & "/PerformanceIntRep/" + FolderName.ToString() & "/") & filename
                    Dim ftprequest As FtpWebRequest = DirectCast(FtpWebRequest.Create(destinationdirectory), FtpWebRequest)
                    ftprequest.Credentials = New NetworkCredential(My.Settings.FtpUser, My.Settings.FtpPassword)
                    ftprequest.Method = WebRequestMethods.Ftp.UploadFile
                    ' The whole file is read into memory before any of it is written.
                    Dim bytes As Byte() = File.ReadAllBytes(foundfile)
                    Using rs As Stream = ftprequest.GetRequestStream()
                    ' The size in megabytes is rounded by Convert.ToInt16, not truncated. For
                    ' example, 2.6 MB gives 3 passes (two full MB, then the remaining 0.6 MB), and
                    ' 2.4 MB gives 2 passes, the last writing 1.4 MB. Files that round to 0 go in
                    ' a single write.
                    If (Convert.ToInt16(bytes.Length / (1024 * 1024)) > 0) Then
                        Dim k As Object
                        For k = 0 To Convert.ToInt16((bytes.Length / (1024 * 1024))) - 1
                            If k = Convert.ToInt16((bytes.Length / (1024 * 1024))) - 1 Then
                                rs.Write(bytes, ((k * 1024) * 1024), (bytes.Length - ((k * 1024) * 1024)))
                            Else
                                rs.Write(bytes, ((k * 1024) * 1024), ((1024) * 1024))
                            End If
                        Next
                        ' errorcheck becomes True once any file has been written. It stays False
                        ' only when the folder has no files, which leads to the failure message
                        ' below.
                        errorcheck = True
                        rs.Close()
                        rs.Dispose()
                    Else
                        rs.Write(bytes, 0, bytes.Length)
                        errorcheck = True
                        rs.Close()
                        rs.Dispose()
                    End If
                    End Using
                Next

                If (errorcheck = True) Then
                    PictureBox1.Visible = False
                    ' Clearing txtBN means the same batch cannot be uploaded again without a new
                    ' sheet import.
                    txtBN.Text = ""
                    GB2.Visible = False
                    Call MsgBox("Successfully Imported")
                Else
                    GB2.Visible = False
                    Call MsgBox("Sorry, Unable to Import your file.")
                End If
            Else
                Call MsgBox("Sorry, You have cancelled the process.")
            End If
        Else
            Call MsgBox("Please import Excel file to get your Batch Name.")
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Downloads the blank template workbook from the institute FTP server, saves it to a
            ' fixed local path and opens it.
            Dim path As String = My.Settings.InstituteFtpServer & "/PerformanceIntRep/PerformIntRep.xls"

            Dim request As FtpWebRequest = DirectCast(FtpWebRequest.Create(path), FtpWebRequest)
            request.Credentials = New NetworkCredential(My.Settings.FtpUser, My.Settings.FtpPassword)
            request.KeepAlive = False
            request.UseBinary = True
            request.Method = WebRequestMethods.Ftp.DownloadFile
            Using response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)

                Using responseStream As Stream = response.GetResponseStream()
                    Using FSImage As New FileStream("C:\Program Files\SOLRENOR\PerformIntRep.xls", FileMode.Create)
                        ' The file is copied in 2 KB blocks until Read returns 0. The last Write,
                        ' with a count of 0, writes nothing.
                        Dim buf As Byte() = New Byte(2047) {}
                        Dim offset As Integer = 0

                        Do
                            offset = responseStream.Read(buf, 0, buf.Length)
                            FSImage.Write(buf, 0, offset)
                        Loop While offset <> 0
                        responseStream.Close()
                        FSImage.Flush()
                        FSImage.Close()
                    End Using
                    responseStream.Close()
                End Using

                response.Close()
            End Using
            ' Process.Start opens the saved workbook in whichever program the system associates
            ' with .xls files.
            System.Diagnostics.Process.Start("C:/Program Files/SOLRENOR/PerformIntRep.xls")

        Catch ex As Exception

            ' If any step of the download or open fails, the workbook's web address is opened
            ' instead.
            System.Diagnostics.Process.Start(My.Settings.InstituteWebSite & "/PerformanceInterviewRep/PerformIntRep.xls")
        End Try

    End Sub
End Class
