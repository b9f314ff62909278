' Publishes a circular for a centre and batch by storing either typed text or, in notice mode, a
' link to an uploaded PDF as a row in the Circular table. The two option buttons switch modes by
' setting flag to 1 (PDF) or 0 (text) and toggling which group boxes show. In PDF mode the user
' browses for a file, Proceed fills txtCircular with the portal URL built from the file name, and
' Save uploads the file over FTP before inserting the row. The success field carries the upload
' result back to cmdSave_Click, which stops without inserting when it is False.
Imports System.IO
Imports System.Data.OleDb
Imports System.Object
Imports Outlook = Microsoft.Office.Interop.Outlook
Public Class StudentCircular
    Dim str, fn, st As String
    Dim dat As Date
    ''' <summary>
    ''' Set to 1 when optY is clicked (PDF notice) and to 0 when optN is clicked or by default;
    ''' cmdSave_Click picks the insert statement by it.
    ''' </summary>
    Dim flag As Integer
    Dim FileName As String
    ''' <summary>
    ''' Full local path of the chosen PDF, set by cmdSave_Click and read by Upload_CircularFile, so
    ''' it must be assigned before the upload call.
    ''' </summary>
    Dim FilePath As String
    Dim success As Boolean
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' Errors from the dialog jump to Error1, which shows the error number and text instead of
        ' throwing.
        On Error GoTo Error1

        With OpenFileDialog1
            .Title = "Browsing for a PDF File"
            .Filter = "pdf files only |*.pdf"
            .FilterIndex = 1
            .InitialDirectory = "c:\"
            .ShowDialog()
        End With
        txtFile.Text = OpenFileDialog1.FileName
        Exit Sub

Error1:
        If Err.Number Then
            MsgBox("Error:" & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "Open")
        End If

    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        If txtFile.Text <> "" Then
            GB3.Visible = True
            txtCircular.Enabled = False
            If optY.Checked = True Then
                lblCount.Visible = False
                lblCnt.Visible = False
            Else
                lblCount.Visible = True
                lblCnt.Visible = True
            End If


            ' Only the last path segment is used: for "C:\docs\a.pdf" the loop assigns at j = 2,
            ' giving CircularPortal & "/Circular/a.pdf" as the circular text.
            Dim s As String() = Split(txtFile.Text, "\")
            Dim j As Integer
            For j = 0 To UBound(s)
                If j = UBound(s) Then
                    txtCircular.Text = My.Settings.CircularPortal & "/Circular/" & s(j)
                End If
            Next
        Else
            MsgBox("Please select a file to proceed")
            cmdBrowse.Focus()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim subject As String
        ' The rest runs only when CentreChecking returns 1; any other value leaves the handler
        ' with no message.
        Dim b As Integer = CentreChecking(txtCC.Text)
        If b = 1 Then
            If txtCC.Text <> "" And txtBC.Text <> "" And txtCircular.Text <> "" And cmbSubject.Text <> "" Then
                If txtFile.Text <> "" Then
                    FilePath = txtFile.Text
                    FileName = FilePath
                    ' Each pass removes text up to and including the first backslash, so
                    ' "C:\docs\a.pdf" becomes "docs\a.pdf", then "a.pdf", and the loop ends when
                    ' no backslash is left.
                    Do While InStr(FileName, "\") 'remove path
                        FileName = Replace(FileName, FileName.Substring(0, InStr(FileName, "\")), "", 1, 1) 'pick up the file name from file path
                    Loop
                    ' The upload runs whenever a file path is present, whatever the mode, and a
                    ' failed upload ends the save before any row is written.
                    Upload_CircularFile(FileName)
                    If success = False Then
                        Exit Sub
                    End If
                End If


                ' Doubling single quotes keeps the text from ending the SQL string literal below;
                ' the other fields are escaped inline.
                txtCircular.Text = Replace(txtCircular.Text, "'", "''")

                dat = Now

                ' Text mode leaves filepath out, while notice mode tags the subject with " -
                ' NOTICE" and stores the portal URL in both Circular and filepath.
                If flag <> 1 Then
                    st = "Insert into Circular(CentCode,BatchCode,Circular,DOC,Subject,logby) values('" & Replace(txtCC.Text, "'", "''") & "','" & Replace(txtBC.Text, "'", "''") & "','" & txtCircular.Text & "','" & Format(dat, "yyyy-MM-dd") & "','" & Replace(cmbSubject.Text, "'", "''") & "','" & Replace(Mainfrm.txtLogBy.Text, "'", "''") & "')"
                Else
                    subject = cmbSubject.Text + " - NOTICE"
                    st = "Insert into Circular(CentCode,BatchCode,Circular,DOC,Subject,filepath,logby) values('" & Replace(txtCC.Text, "'", "''") & "','" & Replace(txtBC.Text, "'", "''") & "','" & txtCircular.Text & "','" & Format(dat, "yyyy-MM-dd") & "','" & Replace(subject, "'", "''") & "','" & txtCircular.Text & "','" & Replace(Mainfrm.txtLogBy.Text, "'", "''") & "')"
                End If
                mastersql7(st, "Circular")
            Else
                Check()
            End If
        End If
    End Sub

    Private Sub Upload_CircularFile(ByVal FileName)
        Dim ftp As System.Net.FtpWebRequest = Nothing
        Dim ftpStream As IO.Stream = Nothing
        Try
            Dim filesource As String
            ' Only the bare file name is kept, so every upload with the same name targets the same
            ' remote path under Circular_Files.
            filesource = My.Settings.CircularFtpServer & "/Circular_Files/" & FileName
            ftp = System.Net.WebRequest.Create(filesource)
            ftp.Credentials = New System.Net.NetworkCredential("<ftp-user>", "<ftp-password>")
            ftp.Method = System.Net.WebRequestMethods.Ftp.UploadFile
            ' The whole file is read into memory before being written to the request stream.
            Dim buffer() As Byte = System.IO.File.ReadAllBytes(FilePath)
            ftpStream = ftp.GetRequestStream()
            ' Convert.ToInt16 rounds the size in MB to the nearest whole number, so a file under
            ' 0.5 MB gets one write; for 2.3 MB the count is 2, i = 0 writes 1 MB and the last
            ' pass writes the remaining 1.3 MB; for 2.6 MB the count is 3 and the last pass writes
            ' 0.6 MB.
            If Convert.ToInt16(buffer.Length / (1024 * 1024)) > 0 Then
                Dim i
                For i = 0 To Convert.ToInt16(buffer.Length / (1024 * 1024)) - 1
                    If i = Convert.ToInt16(buffer.Length / (1024 * 1024)) - 1 Then
                        ftpStream.Write(buffer, i * 1024 * 1024, buffer.Length - (i * 1024 * 1024))
                    Else
                        ftpStream.Write(buffer, i * 1024 * 1024, 1024 * 1024)
                    End If
                Next
                success = True
            Else
                ftpStream.Write(buffer, 0, buffer.Length)
                success = True
            End If
        Catch ex As Exception
            success = False
            MsgBox("Exception: Unable to upload the file and save. " & ex.Message.ToString)
        Finally
            If ftpStream IsNot Nothing Then
                ftpStream.Close()
                ftpStream.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each empty field gets its own message box, so several can appear in turn.
    ''' </summary>
    Private Sub Check()
        If txtCC.Text = "" Then
            MsgBox("CentreCode Can't be empty")
        End If
        If txtBC.Text = "" Then
            MsgBox("BatchCode Can't be empty")
        End If
        If txtCircular.Text = "" Then
            MsgBox("Circular Can't be empty")
        End If
        If cmbSubject.Text = "" Then
            MsgBox("Subject Can't be empty")
        End If
    End Sub

    ''' <summary>
    ''' Notice mode shows the browse group, hides the details group until Proceed, and clears any
    ''' earlier file.
    ''' </summary>
    Private Sub optY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optY.Click
        GB2.Visible = True
        GB3.Visible = False
        txtFile.Text = ""
        flag = 1
    End Sub

    Private Sub optN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optN.Click
        GB2.Visible = False
        GB3.Visible = True

        ' Text mode clears every entry field and unlocks the circular box that Proceed locks.
        txtCC.Text = ""
        txtBC.Text = ""
        cmbSubject.Text = ""
        cmbSubject.Enabled = True
        txtCircular.Text = ""
        txtCircular.Enabled = True

        flag = 0
        lblCnt.Visible = False
        lblCount.Visible = False

    End Sub


    Private Sub txtCircular_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCircular.KeyPress
        lblCnt.Visible = True
        ' KeyPress fires before the key is added, so the count shown leaves out the current key,
        ' and the 7500 warning appears without blocking the key.
        lblCnt.Text = Len(txtCircular.Text)
        If Len(txtCircular.Text) > 7499 Then
            MsgBox("Sorry,limit exceeds 7500 Characters")
        End If
    End Sub

    Private Sub StudentCircular_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' Setting Checked here does not raise Click, so flag keeps its default 0.
        optN.Checked = True
        lblCnt.Visible = False
        lblNote.Visible = False

    End Sub

    Private Sub txtCircular_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCircular.TextChanged
        ' Keeps the count current after any change, including pasted text, and hides it in notice
        ' mode, where the box holds a URL.
        lblCnt.Text = Len(txtCircular.Text)
        If optY.Checked = True Then
            lblCount.Visible = False
            lblCnt.Visible = False
        Else
            lblCount.Visible = True
            lblCnt.Visible = True
        End If

    End Sub

    Private Sub txtBC_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBC.GotFocus
        lblNote.Visible = True
    End Sub

    Private Sub txtBC_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBC.LostFocus
        lblNote.Visible = False
    End Sub

    Private Sub StudentCircular_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
