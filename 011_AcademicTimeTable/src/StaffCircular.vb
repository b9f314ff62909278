' Lets a user post a staff circular, either as typed text or as an uploaded PDF, and records it by
' building an INSERT into StaffCircular. The option buttons set flag, which chooses the mode. With
' 1, the user browses for a file, Proceed derives Filename and a timestamped FTP FilePath, and
' Save creates the remote folder, uploads the bytes and stores the path. With 0, Save stores the
' typed text. Save acts only after CentreChecking returns 1 and the centre code, recipient type,
' circular and subject are all filled in.
Imports System.Net
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports system.Drawing
Imports System.Font
Imports System.IO
Public Class StaffCircular
    Dim str As String
    Dim fn As String
    Dim st As String
    ''' <summary>
    ''' Set to Now just before each insert and written into the DOC column as yyyy-MM-dd HH:mm:ss.
    ''' </summary>
    Dim dat As Date
    ''' <summary>
    ''' 1 while the file option (optY) is chosen, 0 for typed text (optN); clear and cmdSave both
    ''' branch on it.
    ''' </summary>
    Dim flag As Integer
    ''' <summary>
    ''' File name part of the chosen PDF, set by cmdProceed and used as the last segment of the
    ''' upload URL.
    ''' </summary>
    Dim Filename As String
    ''' <summary>
    ''' Full FTP location built by cmdProceed; cmdSave stores it in both the Circular and filepath
    ''' columns.
    ''' </summary>
    Dim FilePath As String
    Dim conn As String = CN1
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' Any error while showing the dialog is reported in a message box instead of being raised.
        On Error GoTo ChkErr
        With OpenFileDialog1
            .Title = "Browsing for a PDF File"
            .Filter = "pdf files only |*.pdf"
            .FilterIndex = 1
            .InitialDirectory = "c:\"
            .ShowDialog()
        End With
        ' If the dialog is cancelled, FileName keeps what it held before, so txtFile gets the
        ' earlier choice or stays empty.
        txtFile.Text = OpenFileDialog1.FileName
        Exit Sub
ChkErr:
        If Err.Number <> 0 Then
            MsgBox("Error:" & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "Open")
        End If
    End Sub

    Private Sub StaffCircular_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' Centre codes arrive from the main form as one comma-separated string; "A1,B2" becomes
        ' the two drop-down items A1 and B2, and spaces around commas are kept.
        If Mainfrm.txtCC.Text <> "" Then
            Dim parts As String()
            Dim ccList As String = Mainfrm.txtCC.Text
            Dim pattern As Char() = {","c}
            parts = ccList.Split(pattern)
            Dim i As Integer
            For i = 0 To UBound(parts)
                txtCC.Items.Add(parts(i))
            Next
        End If
        
        ' Starts in typed-text mode; the count label reappears once text changes, the note only
        ' while the employee box has focus.
        optN.Checked = True
        lblCnt.Visible = False
        lblNote.Visible = False

    End Sub

    ''' <summary>
    ''' Empties recipient and subject fields after Proceed or Save. In file mode (flag 1) the
    ''' circular box is kept because it holds the chosen path, which cmdSave requires to be
    ''' non-empty.
    ''' </summary>
    Private Sub clear()
        txtCC.Text = ""
        cmbTW.Text = ""
        txtEID.Text = ""
        cmbSubject.Text = ""
        If flag <> 1 Then
            txtCircular.Text = ""
        End If

    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click

        If txtFile.Text <> "" Then
            GB3.Visible = True
            ' The circular box is locked so the path copied into it below cannot be edited.
            txtCircular.Enabled = False
            If optY.Checked = True Then
                lblCount.Visible = False
                lblCnt.Visible = False
            Else
                lblCount.Visible = True
                lblCnt.Visible = True
            End If
            Dim f() As String
            ' Example: C:\docs\a.pdf splits into C:, docs and a.pdf; only the last piece is used.
            f = Split(txtFile.Text, "\")
            Dim i As Integer
            For i = 0 To UBound(f)
                If i = UBound(f) Then
                    ' A path of this machine may use "/" between its folders.
                    Filename = Path.GetFileName(f(i))
                    txtCircular.Text = txtFile.Text
                    ' The folder name is the current day, month, year, hour and minute as twelve
                    ' digits; cmdSave builds its upload URL from its own reading of Now.
                    FilePath = My.Settings.StaffFtpServer & "/StaffDomain/Circular/" & Format(Now, "ddMMyyyyHHmm") & "/" & Filename
                End If
            Next
            ' Because flag is 1 here, clear leaves the path in txtCircular and empties the other
            ' fields for the user to fill.
            clear()
        Else
            MsgBox("Please select a file to proceed")
            cmdBrowse.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Shows one message per empty field, so several boxes may appear in a row; cmdSave calls it
    ''' when any of the four is blank.
    ''' </summary>
    Private Sub Check()
        If txtCC.Text = "" Then MsgBox("CentreCode Can't be empty")
        If cmbTW.Text = "" Then MsgBox("Please select to whom the circular is to be sent.")
        If txtCircular.Text = "" Then MsgBox("Circular Can't be empty")
        If cmbSubject.Text = "" Then MsgBox("Subject Can't be empty")
    End Sub

    ''' <summary>
    ''' File mode: shows the browse group, hides the other group and forgets any previous file.
    ''' </summary>
    Private Sub optY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optY.Click
        GB2.Visible = True
        GB3.Visible = False
        txtFile.Text = ""
        flag = 1
    End Sub

    ''' <summary>
    ''' Text mode: resets every field, re-enables the subject and circular boxes, and hides the
    ''' counters until text changes.
    ''' </summary>
    Private Sub optN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optN.Click
        GB2.Visible = False
        GB3.Visible = True
        txtCC.Text = ""
        cmbTW.Text = ""
        cmbSubject.Text = ""
        cmbSubject.Enabled = True
        txtCircular.Text = ""
        txtCircular.Enabled = True
        flag = 0
        lblCnt.Visible = False
        lblCount.Visible = False
    End Sub

    ''' <summary>
    ''' KeyPress fires before the key is added, so the count lags by one key; the warning appears
    ''' once 7500 characters are present, and the key is not cancelled.
    ''' </summary>
    Private Sub txtCircular_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCircular.KeyPress

        lblCnt.Visible = True
        lblCnt.Text = Len(txtCircular.Text)
        If Len(txtCircular.Text) > 7499 Then
            MsgBox("Sorry,limit exceeds 7500 Characters")
        Else
        End If
    End Sub

    ''' <summary>
    ''' A second handler for the same Load event; both run when the form loads.
    ''' </summary>
    Private Sub StudentCircular_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optN.Checked = True
        lblCnt.Visible = False

    End Sub

    ''' <summary>
    ''' Keeps the count current for pasted or program-set text, which KeyPress does not see; in file
    ''' mode the counters stay hidden because the box holds a path.
    ''' </summary>
    Private Sub txtCircular_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCircular.TextChanged
        lblCnt.Text = Len(txtCircular.Text)
        If optY.Checked = True Then
            lblCount.Visible = False
            lblCnt.Visible = False
        Else
            lblCount.Visible = True
            lblCnt.Visible = True
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Nothing happens at all unless CentreChecking returns 1 for the centre code.
        If CentreChecking(txtCC.Text) = 1 Then
            If txtCC.Text <> "" And cmbTW.Text <> "" And txtCircular.Text <> "" And cmbSubject.Text <> "" Then
                If flag = 1 Then
                    Dim connected As Boolean = False
                    Dim reqFTP As FtpWebRequest = Nothing
                    Dim stmFTP As Stream = Nothing

                    Dim url As String = My.Settings.StaffFtpServer & "/StaffDomain/Circular/" & Format(Now, "ddMMyyyyHHmm")
                    Dim listRequest = CType(WebRequest.Create(url), FtpWebRequest)
                    listRequest.Credentials = New Net.NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
                    listRequest.Method = "NLST"
                    ' First attempt to create the timestamped folder; any failure, such as the
                    ' folder already existing, is caught and ignored so the upload can go on.
                    Try
                        reqFTP = CType(FtpWebRequest.Create(New Uri(My.Settings.StaffFtpServer & "/StaffDomain/Circular/" & Format(Now, "ddMMyyyyHHmm"))), FtpWebRequest)
                        reqFTP.Method = WebRequestMethods.Ftp.MakeDirectory
                        reqFTP.UseBinary = True
                        reqFTP.Credentials = New Net.NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
                        Dim ftpStream As FtpWebResponse = CType(reqFTP.GetResponse, FtpWebResponse)
                        stmFTP = ftpStream.GetResponseStream
                        stmFTP.Close()
                    Catch ex As Exception
                        If (Not (stmFTP) Is Nothing) Then
                            stmFTP.Close()
                            stmFTP.Dispose()
                        End If
                    End Try
                    Dim reqFTP1 As FtpWebRequest = Nothing
                    Dim stmFTP1 As Stream = Nothing

                    Dim url1 As String = My.Settings.StaffFtpServer & "/StaffDomain/Circular/" & Format(Now, "ddMMyyyyHHmm")
                    Dim listRequest1 = CType(WebRequest.Create(url1), FtpWebRequest)
                    listRequest1.Credentials = New Net.NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
                    listRequest1.Method = "NLST"
                    ' Lists the folder; a successful listing means it exists, while a
                    ' file-unavailable answer leads to creating it below.
                    Try
                        Using WRes As FtpWebResponse = CType(listRequest1.GetResponse(), FtpWebResponse)

                        End Using
                    Catch ex As WebException
                        Dim Wres As FtpWebResponse = CType(ex.Response, FtpWebResponse)
                        If Wres.StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable Then

                            'Directory does not exist, create it
                            Try
                                reqFTP1 = CType(FtpWebRequest.Create(New Uri(My.Settings.StaffFtpServer & "/StaffDomain/Circular/" & Format(Now, "ddMMyyyyHHmm"))), FtpWebRequest)
                                reqFTP1.Method = WebRequestMethods.Ftp.MakeDirectory
                                reqFTP1.UseBinary = True
                                reqFTP1.Credentials = New Net.NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
                                Dim ftpStream1 As FtpWebResponse = CType(reqFTP1.GetResponse, FtpWebResponse)
                                stmFTP1 = ftpStream1.GetResponseStream
                                stmFTP1.Close()
                                ftpStream1.Close()
                            Catch excep As Exception
                                If (Not (stmFTP1) Is Nothing) Then
                                    stmFTP1.Close()
                                    stmFTP1.Dispose()
                                End If
                            End Try
                        End If
                    End Try


                    ' GET THE OBJECT USED TO COMMUNICATE WITH THE SERVER.
                    Dim request As FtpWebRequest = WebRequest.Create(My.Settings.StaffFtpServer & "/StaffDomain/Circular/" & Format(Now, "ddMMyyyyHHmm") & "/" & Filename)
                    request.Credentials = New NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
                    request.Method = WebRequestMethods.Ftp.UploadFile

                    ' READ THE FILE INTO A BYTE ARRAY.
                    Dim bytes() As Byte = System.IO.File.ReadAllBytes(txtFile.Text)
                    ' WRITE THE CONTENTS OF THE FILE TO THE REQUEST STREAM.
                    Dim requestStream As Stream = request.GetRequestStream()

                    Dim fileIndex As Object
                    ' Convert.ToInt16 rounds the size in megabytes to the nearest whole number,
                    ' and the last pass writes everything left. For 2.6 MB, 3 passes run: 1 MB, 1
                    ' MB, then 0.6 MB. For 2.4 MB, 2 passes run: 1 MB, then 1.4 MB. Under 0.5 MB
                    ' rounds to 0 and takes the single write below.
                    If System.Convert.ToInt16(bytes.Length / (1024 * 1024)) > 0 Then
                        For fileIndex = 0 To System.Convert.ToInt16(bytes.Length / (1024 * 1024)) - 1
                            If fileIndex = (System.Convert.ToInt16(bytes.Length / (1024 * 1024)) - 1) Then

                                requestStream.Write(bytes, fileIndex * 1024 * 1024, bytes.Length - (fileIndex * 1024 * 1024))
                            Else

                                requestStream.Write(bytes, fileIndex * 1024 * 1024, (1024 * 1024))
                            End If

                        Next
                        ' Marks the upload as written so the recipient IDs below are filled in.
                        connected = True
                        requestStream.Close()
                        requestStream.Dispose()
                    Else

                        requestStream.Write(bytes, 0, bytes.Length)


                        connected = True
                        requestStream.Close()
                        requestStream.Dispose()
                    End If

                    Dim EID As String
                    Dim FIDD As String
                    If connected Then

                        dat = Now
                        ' ALL stores * for both staff and faculty IDs, and FACULTY uses the typed
                        ' ID for both. Any other type stores the typed ID and the quoted
                        ' four-letter text NULL, not a database null.
                        If cmbTW.Text = "ALL" Then
                            EID = "*"
                            FIDD = "*"
                        Else
                            If cmbTW.Text = "FACULTY" Then
                                EID = txtEID.Text
                                FIDD = txtEID.Text
                            Else
                                EID = txtEID.Text
                                FIDD = "NULL"
                            End If
                        End If
                    End If
                    Dim sub1 As String
                    sub1 = cmbSubject.Text & " - NOTICE"
                    ' Single quotes are doubled so values sit inside SQL string literals. The
                    ' subject gets " - NOTICE" appended and Type is fixed to MANUAL.
                    st = "Insert into StaffCircular(StaffID,Circular,DOC,Subject,filepath,logby,EmpType,FID,Type,cencode) values('" & Replace(EID, "'", "''") & "','" & Replace(FilePath, "'", "''") & "','" & Format(dat, "yyyy-MM-dd HH:mm:ss") & "','" & Replace(sub1, "'", "''") & "','" & Replace(FilePath, "'", "''") & "','" & Replace(Mainfrm.txtLogby.Text, "'", "''") & "','" & Replace(cmbTW.Text, "'", "''") & "' ,'" & Replace(FIDD, "'", "''") & "','MANUAL','" & Replace(txtCC.Text, "'", "''") & "')"
                Else
                    ' Quotes are doubled in the text box itself, so the user sees the doubled
                    ' quotes and TextChanged fires.
                    txtCircular.Text = Replace(txtCircular.Text, "'", "''")
                    '---------------Inserting the messg into StaffCircular Table -----------
                    dat = Now
                    Dim EID As String
                    Dim FIDD As String
                    If cmbTW.Text = "ALL" Then
                        EID = "*"
                        FIDD = "*"
                    Else
                        If cmbTW.Text = "FACULTY" Then
                            EID = txtEID.Text
                            FIDD = txtEID.Text
                        Else
                            EID = txtEID.Text
                            FIDD = "NULL"
                        End If
                    End If
                    ' Unlike the file branch, this insert writes no filepath or Type column, and
                    ' the subject is stored as typed.
                    st = "Insert into StaffCircular(StaffID, Circular, DOC, Subject, logby,EmpType,FID, cencode) values('" & Replace(EID, "'", "''") & "','" & txtCircular.Text & "','" & Format(dat, "yyyy-MM-dd HH:mm:ss") & "','" & Replace(cmbSubject.Text, "'", "''") & "','" & Replace(Mainfrm.txtLogby.Text, "'", "''") & "','" & Replace(cmbTW.Text, "'", "''") & "','" & Replace(FIDD, "'", "''") & "','" & Replace(txtCC.Text, "'", "''") & "')"

                End If

                ' Both branches hand the statement and table name to mastersql71, then clear the
                ' fields.
                mastersql71(st, "StaffCircular")
                clear()
            Else
                Check()
            End If
        End If

    End Sub

    ''' <summary>
    ''' ALL needs no employee ID, so the box is filled with ALL and locked; cmdSave still writes *
    ''' for this case.
    ''' </summary>
    Private Sub cmbTW_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTW.SelectedIndexChanged
        If cmbTW.Text = "ALL" Then
            txtEID.Enabled = False
            txtEID.Text = "ALL"
        Else
            txtEID.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A centre code of * forces the recipient type to ALL and locks it; any other code empties the
    ''' type so it must be chosen again.
    ''' </summary>
    Private Sub txtCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCC.LostFocus
        If txtCC.Text = "*" Then
            cmbTW.Text = "ALL"
            cmbTW.Enabled = False
        Else
            cmbTW.Text = ""
            cmbTW.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The note label shows only while the employee ID box has focus.
    ''' </summary>
    Private Sub txtEID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEID.GotFocus
        lblNote.Visible = True
    End Sub

    Private Sub txtEID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEID.LostFocus
        lblNote.Visible = False
    End Sub

    ''' <summary>
    ''' Every repaint is handed to formback along with its paint arguments.
    ''' </summary>
    Private Sub StaffCircular_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

End Class
