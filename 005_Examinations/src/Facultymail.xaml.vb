Imports System
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Facultymail
    Inherits System.Windows.Window

    ''' <summary>
    ''' Reverses Encrypt_QueryString: Base64-decodes the text, DES-decrypts it with the same key and
    ''' IV, and reads the result as UTF-8. It is Shared, so it can be called without a window
    ''' instance. Malformed Base64 or data from another key raises an exception that is not caught
    ''' here and reaches the caller.
    ''' </summary>
    Public Shared Function Decrypt_QueryString(ByVal str As String) As String
        ' Encrypted values are put into links as raw Base64. A '+' in such a value comes back as a
        ' space after URL decoding, so spaces are turned back into '+' before decoding. Base64
        ' text never contains a real space.
        str = str.Replace(" ", "+")

        Dim Key As String = "KEY_PLACEHOLDER"
        ' Must stay byte-for-byte equal to the IV in Encrypt_QueryString. DES works on 8-byte
        ' blocks, so the IV must be exactly eight bytes.
        Dim IV() As Byte = {18, 52, 86, 120, 144, 171, 205, 239}
        Dim inputByteArray(str.Length - 1) As Byte
        ' DES takes an 8-byte key, so only the first eight characters are used. These give eight
        ' bytes only when each is a single-byte UTF-8 character. A key string shorter than eight
        ' characters makes Substring throw.
        Dim rgbKey() As Byte = System.Text.Encoding.UTF8.GetBytes(Key.Substring(0, 8))
        Dim DCSP As New DESCryptoServiceProvider
        inputByteArray = Convert.FromBase64String(str)
        Dim mStream As New MemoryStream()
        Dim cStream As New CryptoStream(mStream, DCSP.CreateDecryptor(rgbKey, IV), CryptoStreamMode.Write)
        cStream.Write(inputByteArray, 0, inputByteArray.Length)
        ' Decrypts the last block and strips its padding. Without this call the final block never
        ' reaches mStream. A wrong key or damaged data fails here with a CryptographicException.
        cStream.FlushFinalBlock()
        Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
        Decrypt_QueryString = encoding.GetString(mStream.ToArray())

    End Function

    ''' <summary>
    ''' Turns text into a link-ready value: UTF-8 bytes are DES-encrypted with a fixed key and IV,
    ''' then Base64-encoded. Because key and IV never change, equal inputs always give equal
    ''' outputs. For example, the 6-character code "ABC123" is 6 bytes and pads to one 8-byte block,
    ''' giving 12 Base64 characters. An exactly 8-byte input gains a full padding block, so it
    ''' becomes 16 bytes and 24 characters.
    ''' </summary>
    Public Shared Function Encrypt_QueryString(ByVal str As String) As String
        Dim Key As String = "KEY_PLACEHOLDER"
        Dim IV() As Byte = {18, 52, 86, 120, 144, 171, 205, 239}
        Dim rgbKey() As Byte = System.Text.Encoding.UTF8.GetBytes(Key.Substring(0, 8))
        Dim DCSP As New DESCryptoServiceProvider
        Dim inputByteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(str)
        Dim mStream As New MemoryStream()
        Dim cStream As New CryptoStream(mStream, DCSP.CreateEncryptor(rgbKey, IV), CryptoStreamMode.Write)
        cStream.Write(inputByteArray, 0, inputByteArray.Length)
        cStream.FlushFinalBlock()
        Return Convert.ToBase64String(mStream.ToArray())
    End Function


    ''' <summary>
    ''' Fills the centre list when the window loads. An applicablecentres value of "*" selects every
    ''' centre. Any other value is passed as a parameter to the filtering table function. If the
    ''' connection cannot open, a message is shown and the list stays empty. Errors from Fill are
    ''' not caught here.
    ''' </summary>
    Private Sub facultymail1_Loaded(sender As Object, e As RoutedEventArgs) Handles facultymail1.Loaded
        Dim cnl As New SqlConnection(CN1)
        Try
            cnl.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return
        End Try
        'load applicable centres
        Dim dtcentres = New DataTable()
        Dim dacentres = New SqlDataAdapter()

        ' "*" is handled in code rather than passed on, because the two cases use different table
        ' functions.
        If applicablecentres = "*" Then
            dacentres = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", cnl)
        Else
            dacentres = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", cnl)
            dacentres.SelectCommand.Parameters.AddWithValue("@centres", applicablecentres)
        End If
        dacentres.SelectCommand.CommandType = System.Data.CommandType.Text
        dacentres.Fill(dtcentres)
        cnl.Close()
        clcentres.Items.Clear()
        For Each rr As DataRow In dtcentres.Rows
            ' Only the first column is shown. Other handlers later take the first two characters
            ' of each item as the centre code.
            clcentres.Items.Add(rr.Item(0).ToString)
        Next
    End Sub
    ''' <summary>
    ''' Reloads the batch list for one centre whenever the centre list loses focus. With nothing
    ''' selected, defaultsccode is used. With more than one centre selected, a message is shown and
    ''' the batch list keeps its old contents.
    ''' </summary>
    Private Sub clcentres_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles clcentres.LostFocus
        Dim A1 As String = ""
        If clcentres.SelectedItems.Count = 0 Then
            A1 = defaultsccode
        Else
            If clcentres.SelectedItems.Count <> 1 Then
                MsgBox("Please select only one centre.")
                Exit Sub
            End If
        End If
        ' With nothing selected the loop does not run, so A1 stays defaultsccode. With one item
        ' such as "07 North", A1 becomes "07". An item shorter than two characters makes Substring
        ' throw.
        For Each itm As String In clcentres.SelectedItems
            A1 = A1 & itm.Substring(0, 2)
        Next
        Dim cnb As New SqlConnection(CN3)
        'open cn3.
        Try
            cnb.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Return
        End Try
        'load batch codes
        Dim dtbcodes = New DataTable()
        Dim dabcodes = New SqlDataAdapter()
        ' The two-character code is passed as a parameter, unquoted, unlike the quoted literals
        ' built in fmail_Click.
        dabcodes = New SqlDataAdapter("SELECT * FROM fn_bcodes (@codes)", cnb)
        dabcodes.SelectCommand.Parameters.AddWithValue("@codes", A1)
        dabcodes.SelectCommand.CommandType = System.Data.CommandType.Text
        dabcodes.Fill(dtbcodes)
        cnb.Close()
        ' Clearing the list drops any batches the user had already selected, so batches must be
        ' picked after the centre.
        clbatch.Items.Clear()
        For Each rr As DataRow In dtbcodes.Rows
            clbatch.Items.Add(rr.Item(0).ToString)
        Next
        End Sub

    ''' <summary>
    ''' Sends faculty mails for one question paper. It checks the code, builds quoted SQL literals
    ''' for the centre and batches, and counts the matching students. If qpbatch has no rows for the
    ''' paper, it fills them through a stored procedure, then hands off to cpiurllink. Every early
    ''' exit shows a message and sends nothing.
    ''' </summary>
    Private Sub fmail_Click(sender As Object, e As RoutedEventArgs) Handles fmail.Click
        ' The trimmed code must be exactly six characters. The same trimmed value is used for
        ' every query below.
        If Trim(tqpcode.Text).Length <> 6 Then
            MsgBox("Enter proper Qpcode.")
            Exit Sub
        End If
        ' A1 becomes a quoted literal that is spliced straight into SQL text, e.g. "'07'". Exactly
        ' one centre is allowed, or none, which falls back to defaultsccode.
        Dim A1 As String = ""
        If clcentres.SelectedItems.Count = 0 Then
            A1 = "'" & defaultsccode & "'"
        Else
            If clcentres.SelectedItems.Count <> 1 Then
                MsgBox("Please select only one centre.")
                Exit Sub
            End If
            A1 = "'"
            For Each itm As String In clcentres.SelectedItems
                A1 = A1 & itm.Substring(0, 2) & "'"
            Next
        End If
        ' Builds a quoted, comma-separated list for an IN clause. Batches B1 and B2 first give
        ' "'B1','B2','". Trimming trailing quotes gives "'B1','B2',", and trimming the comma gives
        ' "'B1','B2'". A single batch ends as "'B1'". With no batches selected, A2 stays empty.
        Dim A2 As String = ""
        If clbatch.SelectedItems.Count = 0 Then
        Else
            A2 = "'"
            For Each itm As String In clbatch.SelectedItems
                A2 = A2 & itm & "','"
            Next
        End If
        A2 = A2.TrimEnd("'")
        A2 = A2.TrimEnd(",")
        Dim cnd As New SqlConnection(CN3)
        'open cn3.
        Try
            cnd.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Return
        End Try
        Dim dtdetail = New DataTable()
        Dim dadetail = New SqlDataAdapter()

        ' A comma appears only when two or more batches are selected. That case counts distinct
        ' students in performancetab61 for those batches. Zero or one batch uses fn_finalised1
        ' with only the paper and centre, so a single batch does not narrow this count.
        If InStr(A2, ",") > 0 Then
            dadetail = New SqlDataAdapter("SELECT distinct(studentid) FROM dbo.performancetab61 where qpcode=@qpcode and centre=" & A1 & " and batchlot in (" & A2 & ")", cnd)
        Else
            dadetail = New SqlDataAdapter("SELECT * FROM dbo.fn_finalised1(@qpcode," & A1 & ")", cnd)
        End If
        dadetail.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(tqpcode.Text))

        dadetail.SelectCommand.CommandType = System.Data.CommandType.Text
        dadetail.Fill(dtdetail)
        cnd.Close()
        ' An empty result stops the whole send here, before any qpbatch check or links.
        If dtdetail.Rows.Count = 0 Then
            MsgBox("Details not found.")
            Return
        End If
        Label1.Content = dtdetail.Rows.Count.ToString & " records found."
        dadetail.Dispose()
        dtdetail = New DataTable()
        dadetail = New SqlDataAdapter()
        ' cnd was closed above. SqlDataAdapter.Fill opens a closed connection itself and closes it
        ' again afterwards.
        If A2 <> "" Then
            dadetail = New SqlDataAdapter("SELECT count(*) FROM dbo.qpbatch where qpcode=@qpcode and centrecode=" & A1 & " and batchcode in (" & A2 & ")", cnd)
        Else
            dadetail = New SqlDataAdapter("SELECT count(*) FROM dbo.qpbatch where qpcode=@qpcode and centrecode=" & A1, cnd)
        End If
        dadetail.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(tqpcode.Text))
        dadetail.SelectCommand.CommandType = System.Data.CommandType.Text
        dadetail.Fill(dtdetail)
        ' The result is compared loosely with 0. A zero count means qpbatch has no rows for this
        ' paper, centre and batch filter. In that case fillqpbatch is run with only the paper
        ' code.
        If dtdetail.Rows(0).Item(0) = 0 Then
            Try
                Dim cncap As New SqlClient.SqlConnection(CN3)
                Dim commd12 As SqlCommand = New SqlCommand
                commd12.CommandType = CommandType.StoredProcedure
                commd12.CommandText = "fillqpbatch"
                Dim commzz12 As SqlParameter = New SqlParameter("@qpcodein", SqlDbType.VarChar)
                commd12.Parameters.Add(commzz12)
                commzz12.Value = Trim(tqpcode.Text)
                commd12.Connection = cncap
                ' CommandTimeout is in seconds, so the procedure may run for well over an hour
                ' before timing out.
                commd12.CommandTimeout = 5000
                Try
                    cncap.Open()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    ' This Return leaves fmail_Click entirely, so no links or mails are produced.
                    Return
                End Try
                Try
                    commd12.ExecuteNonQuery()
                Finally
                    cncap.Close()
                End Try
            Catch ex As Exception
                MsgBox("Error in inserting Qpcode and batch details. please try again.")
                Return
            End Try
        End If
        ' Passes the trimmed code, the quoted centre literal and the possibly empty batch list.
        ' The two lists are spliced into SQL text there.
        cpiurllink(Trim(tqpcode.Text), A1, A2)
        Return
    End Sub
    ''' <summary>
    ''' For each centre/batch pair of the paper, it loads the faculty emails and builds one
    ''' encrypted link per email. Each link is stored in cpif_urllink, then Pmailfaculty1 runs once
    ''' for the pair. cn3q serves the pair query, CNIURLL serves the email queries, and each insert
    ''' opens its own connection.
    ''' </summary>
    Private Sub cpiurllink(ByVal qp1, ByVal cc1, ByVal bc1)
        Dim CNIURLL As New SqlClient.SqlConnection(CN3)
        Try
            CNIURLL.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return
        End Try

        Dim qp As Object = qp1
        Dim cc As Object = cc1
        Dim bc As Object = bc1
        Dim cn3q As New SqlConnection(CN3)
        'open cn3.
        Try
            cn3q.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return
        End Try
        Dim dtqp = New DataTable()
        Dim daqp = New SqlDataAdapter
        ' cc and bc arrive as ready-quoted SQL literals, so they are spliced in unchanged. An
        ' empty value drops that filter.
        If bc = "" Then
            If cc = "" Then
                daqp = New SqlDataAdapter("select distinct centrecode,batchcode from qpbatch where qpcode like @qp", cn3q)
            Else
                daqp = New SqlDataAdapter("select distinct centrecode,batchcode from qpbatch where qpcode like @qp and centrecode=" & cc & "", cn3q)
            End If
        Else
            If cc = "" Then
                daqp = New SqlDataAdapter("select distinct centrecode,batchcode from qpbatch where qpcode like @qp and bathcode in (" & bc & ")", cn3q)
            Else
                daqp = New SqlDataAdapter("select distinct centrecode,batchcode from qpbatch where qpcode like @qp and centrecode=" & cc & " and batchcode in (" & bc & ")", cn3q)
            End If
        End If
        ' The trailing "%" makes this a prefix match: code "ABC123" matches any qpcode beginning
        ' with it. The email and insert queries below compare qp exactly.
        daqp.SelectCommand.Parameters.AddWithValue("@qp", qp & "%")
        daqp.SelectCommand.CommandType = System.Data.CommandType.Text
        daqp.Fill(dtqp)
        For Z2 = 0 To dtqp.Rows.Count - 1
            ' cc and bc are overwritten with the plain, unquoted row values. From here on they are
            ' passed only as parameters.
            cc = dtqp.Rows(Z2).Item(0).ToString
            bc = dtqp.Rows(Z2).Item(1).ToString
            Dim emailids As String = ""
            Dim dtid1 = New DataTable()
            Dim daid1 = New SqlDataAdapter()
            If emailids = "" Then
                daid1 = New SqlDataAdapter("select email from facultymailv1N where  qpcode=@qp and centrecode=@cc and batchcode=@bc", CNIURLL)
                daid1.SelectCommand.Parameters.AddWithValue("@qp", qp)
                daid1.SelectCommand.Parameters.AddWithValue("@cc", cc)
                daid1.SelectCommand.Parameters.AddWithValue("@bc", bc)
                daid1.SelectCommand.CommandType = System.Data.CommandType.Text
                daid1.Fill(dtid1)
                ' A pair with no emails gets no links and no mail.
                If dtid1.Rows.Count = 0 Then
                Else
                    ' Each link is the MailPortal setting plus keys E (email), Q, B, C and t. Each
                    ' value is encrypted separately, and t is "F" followed by the batch code. The
                    ' Base64 values are not URL-escaped, which is why Decrypt_QueryString turns
                    ' spaces back into '+'.
                    For bvv15 = 0 To dtid1.Rows.Count - 1
                        'send
                        Dim lnk1 As String = My.Settings.MailPortal & "?E=" & Encrypt_QueryString(dtid1.Rows(bvv15).Item(0).ToString) & "&Q=" & Encrypt_QueryString(qp) & "&B=" & Encrypt_QueryString(bc) & "&C=" & Encrypt_QueryString(cc) & "&t=" & Encrypt_QueryString("F" & bc)
                        Dim CN3u As New SqlConnection(CN3)
                        Try
                            CN3u.Open()
                        Catch ex As Exception
                            MsgBox("Error in connection. Please check the network connection or try again.")
                            ' Returning here ends the whole run without the completion message.
                            ' Pairs handled earlier keep their stored links and sent mails.
                            Return
                        End Try
                        Dim dtu = New DataTable()
                        Dim dau = New SqlDataAdapter()
                        ' The INSERT runs through the adapter's SelectCommand. Fill executes it,
                        ' and dtu stays empty.
                        dau = New SqlDataAdapter("Insert into cpif_urllink(qpcode,centrecode,batchcode,urllink) values(@qp,@cc,@bc,@link)", CN3u)
                        dau.SelectCommand.Parameters.AddWithValue("@qp", qp)
                        dau.SelectCommand.Parameters.AddWithValue("@cc", cc)
                        dau.SelectCommand.Parameters.AddWithValue("@bc", bc)
                        dau.SelectCommand.Parameters.AddWithValue("@link", lnk1)
                        dau.SelectCommand.CommandType = System.Data.CommandType.Text
                        Try
                            dau.Fill(dtu)
                        Catch ex As Exception
                            ' A unique-key violation means the link is already stored, so a repeat
                            ' run passes over it silently. Any other failure shows a message, and
                            ' the loop goes on to the next email.
                            If InStr(ex.ToString, "UNIQUE KEY") > 0 Then
                            Else
                                MsgBox("Error in insert link ")
                            End If
                        End Try
                        CN3u.Close()
                        'INsert link
                    Next
                    'sendmail
                    sendmail(qp, cc, bc)
                End If
            End If
        Next
        cn3q.Close()
        CNIURLL.Close()
        ' Shown after the loop even if some inserts or mails failed, since those only report their
        ' own messages.
        MsgBox("Completed Sending mail to faculties.")
        Return
    End Sub
    ''' <summary>
    ''' Runs Pmailfaculty1 for one paper, centre and batch, all as varchar. ExecuteReader is used
    ''' only for its side effects, and no rows are read. Any failure, including opening the
    ''' connection, is shown as the full exception text and is not rethrown, so cpiurllink carries
    ''' on.
    ''' </summary>
    Private Sub sendmail(ByVal qp, ByVal cc, ByVal bc)
        Dim cnm As New SqlConnection(CN3)
        Dim cpim As SqlCommand = New SqlCommand
        cpim.CommandType = CommandType.StoredProcedure
        cpim.CommandText = "Pmailfaculty1"

        Dim pm1 As SqlParameter = New SqlParameter("@qpcode", SqlDbType.VarChar)
        cpim.Parameters.Add(pm1)
        pm1.Value = qp

        Dim pm2 As SqlParameter = New SqlParameter("@centre", SqlDbType.VarChar)
        cpim.Parameters.Add(pm2)
        pm2.Value = cc

        Dim pm3 As SqlParameter = New SqlParameter("@batchcode", SqlDbType.VarChar)
        cpim.Parameters.Add(pm3)
        pm3.Value = bc
        Try
            cpim.Connection = cnm
            cpim.CommandTimeout = 5000
            cnm.Open()
            cpim.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cnm.Close()
    End Sub

    ''' <summary>
    ''' Sends mails to centre heads. It checks the code, then calls cpichurl once per selected
    ''' centre, or once with "" for all centres.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        If Trim(tqpcode.Text).Length <> 6 Then
            MsgBox("Enter proper Qpcode.")
            Exit Sub
        End If
        Dim A1 As String = ""
        ' Centres "07 North" and "12 South" first give "'07','12','". The two trims reduce it to
        ' "'07','12'". Split then yields "'07'" and "'12'", each still quoted for the IN clause in
        ' cpichurl.
        If clcentres.SelectedItems.Count > 0 Then
            A1 = "'"
            For Each itm As String In clcentres.SelectedItems
                A1 = A1 & itm.Substring(0, 2) & "','"
            Next
        End If
        A1 = A1.ToString.TrimEnd("'")
        A1 = A1.ToString.TrimEnd(",")
        If A1 <> "" Then
            Dim slist() As String = Split(A1, ",")

            For tzz As Object = 0 To slist.Length - 1
                cpichurl(Trim(tqpcode.Text), slist(tzz))
            Next
        Else
            cpichurl(Trim(tqpcode.Text), "")
        End If
        ' Shown regardless of failures inside cpichurl, which reports its own errors.
        MsgBox("Complted Sending Mails to HEADS.")
    End Sub
    ''' <summary>
    ''' For each centre/batch pair of the paper, it stores one link per head email in cpih_urllink.
    ''' Pmailchead1 runs once each time the centre changes from the previous row, and once more
    ''' after the loop for the last centre.
    ''' </summary>
    Private Sub cpichurl(ByVal qp1, ByVal cc1)
        Dim bc = ""
        Dim cnh As New SqlConnection(CN3)
        'open cn3.
        Try
            cnh.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return
        End Try
        Dim qp As Object = qp1
        Dim cc As Object = cc1
        Dim cn3q As New SqlConnection(CN3)
        'open cn3.
        Try
            cn3q.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return
        End Try
        Dim dtqp = New DataTable()
        Dim daqp = New SqlDataAdapter
        ' cc is "" for all centres, or one quoted code such as "'07'" that fits inside the IN
        ' list.
        If cc = "" Then
            daqp = New SqlDataAdapter("select distinct centrecode,batchcode from qpbatch where qpcode like @qp", cn3q)
        Else
            daqp = New SqlDataAdapter("select distinct centrecode,batchcode from qpbatch where qpcode like @qp and centrecode in (" & cc & ")", cn3q)
        End If
        daqp.SelectCommand.Parameters.AddWithValue("@qp", qp & "%")
        daqp.SelectCommand.CommandType = System.Data.CommandType.Text
        daqp.Fill(dtqp)
        Dim ypm As String = ""
        ' ypm keeps the previous row's centre. For rows (07,B1), (07,B2), (12,B1), the first two
        ' rows leave ypm and cc both 07, so no mail is sent. The third row sets ypm to 07 and cc
        ' to 12, so centre 07 is mailed then. Centre 12 is mailed after the loop.
        For Z2 = 0 To dtqp.Rows.Count - 1
            If Z2 = 0 Then
                ypm = dtqp.Rows(Z2).Item(0).ToString
                cc = dtqp.Rows(Z2).Item(0).ToString
            Else
                ypm = cc
                cc = dtqp.Rows(Z2).Item(0).ToString
            End If
            bc = dtqp.Rows(Z2).Item(1).ToString
            Dim emailids As String = ""
            Dim dtid1 = New DataTable()
            Dim daid1 = New SqlDataAdapter()
            If emailids = "" Then
                daid1 = New SqlDataAdapter("SELECT emailid from chmailsv where centrecode like @cc", cnh)
                ' The pattern matches any centrecode that contains cc anywhere in it.
                daid1.SelectCommand.Parameters.AddWithValue("@cc", "%" & cc & "%")
                daid1.SelectCommand.CommandType = System.Data.CommandType.Text
                daid1.Fill(dtid1)
                If dtid1.Rows.Count = 0 Then
                Else
                    ' The link uses the same keys as the faculty link, but t is "H" followed by
                    ' the batch code.
                    For dx = 0 To dtid1.Rows.Count - 1
                        'send
                        Dim lnk1 As String = My.Settings.MailPortal & "?E=" & Encrypt_QueryString(dtid1.Rows(dx).Item(0).ToString) & "&Q=" & Encrypt_QueryString(qp) & "&B=" & Encrypt_QueryString(bc) & "&C=" & Encrypt_QueryString(cc) & "&t=" & Encrypt_QueryString("H" & bc)
                        Dim CN3u As New SqlConnection(CN3)
                        Try
                            CN3u.Open()
                        Catch ex As Exception
                            MsgBox("Error in connection. Please check the network connection or try again.")
                            Return
                        End Try
                        Dim dtu = New DataTable()
                        Dim dau = New SqlDataAdapter()
                        ' This table also stores the email, so each recipient gets its own row.
                        dau = New SqlDataAdapter("Insert into cpih_urllink(qpcode,centrecode,batchcode,urllink,emailid) values(@qp,@cc,@bc,@link,@email)", CN3u)
                        dau.SelectCommand.Parameters.AddWithValue("@qp", qp)
                        dau.SelectCommand.Parameters.AddWithValue("@cc", cc)
                        dau.SelectCommand.Parameters.AddWithValue("@bc", bc)
                        dau.SelectCommand.Parameters.AddWithValue("@link", lnk1)
                        dau.SelectCommand.Parameters.AddWithValue("@email", dtid1.Rows(dx).Item(0).ToString)
                        dau.SelectCommand.CommandType = System.Data.CommandType.Text
                        Try
                            dau.Fill(dtu)
                        Catch ex As Exception
                            If InStr(ex.ToString, "UNIQUE KEY") > 0 Then
                            Else
                                MsgBox("Error in insert link ")
                            End If
                        End Try
                        CN3u.Close()
                        'INsert link
                    Next
                End If
            End If
            If ypm <> cc Then
                sendchmail(qp, ypm)
            End If
        Next
        cn3q.Close()
        cnh.Close()
        ' This mails the last centre. If qpbatch returned no rows, cc is still the argument, such
        ' as "'07'". sendchmail then strips the quotes, so the procedure still runs, with "07" or
        ' with "".
        sendchmail(qp, cc)
        Return

    End Sub
    Private Sub sendchmail(ByVal qp, ByVal cc)
        Dim cnc As New SqlConnection(CN3)
        Dim cpim As SqlCommand = New SqlCommand
        cpim.CommandType = CommandType.StoredProcedure
        cpim.CommandText = "Pmailchead1"

        Dim pm1 As SqlParameter = New SqlParameter("@qpcode", SqlDbType.VarChar)
        cpim.Parameters.Add(pm1)
        pm1.Value = qp

        Dim pm2 As SqlParameter = New SqlParameter("@centre", SqlDbType.VarChar)
        cpim.Parameters.Add(pm2)
        ' Quotes are removed because cc may still be the quoted literal passed from Button1_Click.
        pm2.Value = Replace(cc, "'", "")


        Try
            cpim.Connection = cnc
            cpim.CommandTimeout = 5000
            cnc.Open()
            ' As in sendmail, any error is shown and swallowed, so the caller continues.
            cpim.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cnc.Close()
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this one does not check the code length before sending.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        cpinhurl(Trim(tqpcode.Text))
    End Sub
    ''' <summary>
    ''' Builds one link per distinct centre of the paper for a single fixed recipient and stores it
    ''' in cpin_urllink. After the loop, PmailNhead runs once for the paper.
    ''' </summary>
    Private Sub cpinhurl(ByVal qp1)
        Dim cnn As New SqlConnection(CN3)
        'open cn3.
        Try
            cnn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return
        End Try
        Dim qp As Object = qp1
        Dim bc As String = ""
        Dim cn3q As New SqlConnection(CN3)
        'open cn3.
        Try
            cn3q.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return
        End Try
        Dim dtqp = New DataTable()
        Dim daqp = New SqlDataAdapter
        daqp = New SqlDataAdapter("select distinct centrecode from qpbatch where qpcode like @qp", cn3q)
        daqp.SelectCommand.Parameters.AddWithValue("@qp", qp & "%")
        daqp.SelectCommand.CommandType = System.Data.CommandType.Text
        daqp.Fill(dtqp)

        For Z2 = 0 To dtqp.Rows.Count - 1
            ' Despite its name, bc holds the centre code. It fills both the C key and @cc.
            bc = dtqp.Rows(Z2).Item(0).ToString
            Dim emailids As String = "national.head@mailportal.example"
            Dim dtid1 = New DataTable()
            ' The link has no B key, and t is "N" followed by the fixed address.
            Dim daid1 = New SqlDataAdapter()
            'send
            Dim lnk1 As String = My.Settings.MailPortal & "?E=" & Encrypt_QueryString(emailids) & "&Q=" & Encrypt_QueryString(qp) & "&C=" & Encrypt_QueryString(bc) & "&t=" & Encrypt_QueryString("N" & emailids)
            Dim CN3u As New SqlConnection(CN3)
            Try
                CN3u.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Return
            End Try
            Dim dtu = New DataTable()
            Dim dau = New SqlDataAdapter()
            dau = New SqlDataAdapter("Insert into cpin_urllink(qpcode,centrecode,urllink) values(@qp,@cc,@link)", CN3u)
            dau.SelectCommand.Parameters.AddWithValue("@qp", qp)
            dau.SelectCommand.Parameters.AddWithValue("@cc", bc)
            dau.SelectCommand.Parameters.AddWithValue("@link", lnk1)
            dau.SelectCommand.CommandType = System.Data.CommandType.Text
            Try
                dau.Fill(dtu)
            Catch ex As Exception
                ' Duplicate links from a repeat run are passed over silently, as in the other link
                ' loops.
                If InStr(ex.ToString, "UNIQUE KEY") > 0 Then
                Else
                    MsgBox("Error in insert link ")
                End If
            End Try
            CN3u.Close()
            'INsert link
        Next
        cn3q.Close()
        cnn.Close()
        ' Runs even when no centres were found or some inserts failed.
        sendnhmail(qp)
        Return

    End Sub
    ''' <summary>
    ''' Runs PmailNhead with only the paper code. Errors are shown and swallowed, like the other
    ''' mail senders.
    ''' </summary>
    Private Sub sendnhmail(ByVal qp)
        Dim cnx As New SqlConnection(CN3)
        Dim cpim As SqlCommand = New SqlCommand
        cpim.CommandType = CommandType.StoredProcedure
        cpim.CommandText = "PmailNhead"

        Dim pm1 As SqlParameter = New SqlParameter("@qpcode", SqlDbType.VarChar)
        cpim.Parameters.Add(pm1)
        pm1.Value = qp
        Try
            cpim.Connection = cnx
            cpim.CommandTimeout = 5000
            cnx.Open()
            cpim.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cnx.Close()
    End Sub
End Class
