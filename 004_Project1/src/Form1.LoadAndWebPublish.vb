Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.VisualBasic.Compatibility
Partial Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Copies WEBPQ rows whose Qpcode starts with the entered code into performancetab61 on the web
    ''' database, stamping each with the centre read from foot. If the web table already has rows
    ''' for that prefix and centre, the user picks 1 to delete and rewrite them, 2 to add alongside
    ''' them, or any other number to write nothing.
    ''' </summary>
    Public Sub uqp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles uqp.Click
        Dim m, i, j, h, k As Object
        Dim rssource As New ADOR.Recordset
        rssource.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ' Resume Next covers only the open of foot, so a failure there shows a message and exits
        ' before any prompt appears.
        On Error Resume Next
        rssource.Open("Select centre from foot", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If Err.Number Then
            MsgBox("Error in getting the default centre code.")
            Err.Clear()
            Exit Sub
        End If
        On Error GoTo 0

        Dim i1 As Object = InputBox("Enter the QP Code", "Exam Details", "")
        ' Cancel or a blank entry both return an empty string here, so nothing is read or written.
        If IsDBNull(i1) Or i1 = "" Then
            rssource.Close()
            Exit Sub
        End If
        ' The entry is trimmed, upper-cased and has its quotes doubled, so " ab'1 " becomes
        ' "AB''1". The trailing % in the LIKE then makes it a prefix match: "AB" matches AB1 and
        ' AB20.
        i1 = UCase(Trim(i1))
        i1 = Replace(i1, "'", "''")
        Dim ex1 As New ADOR.Recordset
        ex1.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ex1.Open("Select * from WEBPQ where Qpcode like '" & UCase(Trim(i1)) & "%'  order by Qpcode", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If ex1.EOF Then
            MsgBox("No data available to copy.")
            ex1.Close()
            rssource.Close()
            Exit Sub
        End If
        Dim ex As New ADOR.Recordset
        ex.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ' The centre comes from the first row of foot. The client-side cursor gives a real
        ' RecordCount, and the check below uses that count to decide whether to ask overwrite or
        ' append.
        ex.Open("select * from performancetab61 where Qpcode like '" & UCase(Trim(i1)) & "%' " & " and  centre='" & rssource.Fields(0).Value & "' order by Qpcode", My.Settings.WebSolrenor, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
        If ex.RecordCount > 0 Then
            k = InputBox("Web data already containg details for the entered Qpcode." & vbCrLf & " If you want to overwrite Please Enter 1 " & vbCrLf & " If you want to append Please Enter 2" & vbCrLf & " If dont want to do anything, Please Enter any other number")
            Select Case k
                Case 1
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = ex1.RecordCount
                    ex.Close()
                    ' The delete uses the same prefix and centre filter as the select, so it
                    ' removes exactly the rows the user was warned about before they are
                    ' rewritten.
                    ex.Open("Delete from performancetab61  where Qpcode like '" & UCase(Trim(i1)) & "%' " & " and  centre='" & rssource.Fields(0).Value & "' ", My.Settings.WebSolrenor, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
                    ex.Open("select * from performancetab61 where Qpcode like '" & UCase(Trim(i1)) & "%' " & " and  centre='" & rssource.Fields(0).Value & "' order by Qpcode", My.Settings.WebSolrenor, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
                    ex1.MoveFirst()
                    ' The loop runs RecordCount times and advances ex1 by hand, so the MoveFirst
                    ' above is needed after the earlier reads.
                    For i = 0 To ex1.RecordCount - 1
                        ex.AddNew()
                        ' Columns are copied by position across every column of ex1, so
                        ' performancetab61 must start with the same columns in the same order as
                        ' WEBPQ.
                        For j = 0 To ex1.Fields.Count - 1
                            ' When column 5 is null, a date is built from characters 10 to 15 of
                            ' column 9 in pairs, so "120324" there gives "12/03/24". That text is
                            ' then passed through VB6.Format with the dd/mm/yyyy pattern.
                            If j = 5 And IsDBNull(ex1.Fields(j).Value) Then
                                h = Mid(ex1.Fields(9).Value, 10, 2) & "/" & Mid(ex1.Fields(9).Value, 12, 2) & "/" & Mid(ex1.Fields(9).Value, 14, 2)
                                ex.Fields(j).Value = VB6.Format(h, "dd/mm/yyyy")
                            Else
                                ex.Fields(j).Value = ex1.Fields(j).Value
                            End If
                        Next
                        ' Position 15 is always overwritten with the centre code after the copy,
                        ' whatever value ex1 supplied for it.
                        ex.Fields(15).Value = rssource.Fields(0).Value
                        ex.Update()
                        ex1.MoveNext()
                        ' This empty loop only spends time before the progress step.
                        For m = 0 To 400000
                        Next
                        ' The bar stops one short of Maximum. With 5 rows it goes 1, 2, 3, 4 and
                        ' then stays at 4. Value is not reset first, so it starts from whatever an
                        ' earlier run left.
                        If ProgressBar1.Value + 1 < ProgressBar1.Maximum Then
                            ProgressBar1.Value += 1
                        End If
                    Next
                    MsgBox("Overwrite Completed.")
                Case 2
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = ex1.RecordCount
                    ex.Close()
                    ' This select is opened only as a target for AddNew, so the existing rows for
                    ' the prefix stay in place and the new ones are added after them.
                    ex.Open("select * from performancetab61 where Qpcode like '999' " & " and  centre ='" & rssource.Fields(0).Value & "' order by Qpcode", My.Settings.WebSolrenor, ADOR.CursorTypeEnum.adOpenKeyset, ADOR.LockTypeEnum.adLockPessimistic)
                    ex1.MoveFirst()
                    For i = 0 To ex1.RecordCount - 1
                        ex.AddNew()
                        For j = 0 To ex1.Fields.Count - 1
                            If j = 5 And IsDBNull(ex1.Fields(j).Value) Then
                                h = Mid(ex1.Fields(9).Value, 10, 2) & "/" & Mid(ex1.Fields(9).Value, 12, 2) & "/" & Mid(ex1.Fields(9).Value, 14, 2)
                                ex.Fields(j).Value = VB6.Format(h, "dd/mm/yyyy")
                            Else
                                ex.Fields(j).Value = ex1.Fields(j).Value
                            End If
                        Next
                        ex.Fields(15).Value = rssource.Fields(0).Value
                        ex.Update()
                        ex1.MoveNext()
                        For m = 0 To 400000
                        Next
                        If ProgressBar1.Value + 1 < ProgressBar1.Maximum Then
                            ProgressBar1.Value += 1
                        End If
                    Next
                    MsgBox("Overwrite Completed.")
                Case Else
            End Select
        Else
            ' No web rows matched, so ex, already open on that empty result, takes the new rows
            ' directly.
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = ex1.RecordCount
            ex1.MoveFirst()
            For i = 0 To ex1.RecordCount - 1
                ex.AddNew()
                For j = 0 To ex1.Fields.Count - 1
                    If j = 5 And IsDBNull(ex1.Fields(j).Value) Then
                        h = Mid(ex1.Fields(9).Value, 10, 2) & "/" & Mid(ex1.Fields(9).Value, 12, 2) & "/" & Mid(ex1.Fields(9).Value, 14, 2)
                        ex.Fields(j).Value = VB6.Format(h, "dd/mm/yyyy")
                    Else
                        ex.Fields(j).Value = ex1.Fields(j).Value
                    End If
                    ex.Fields(15).Value = rssource.Fields(0).Value
                Next
                ex.Update()
                ex1.MoveNext()
                For m = 0 To 400000
                Next
                If ProgressBar1.Value + 1 < ProgressBar1.Maximum Then
                    ProgressBar1.Value += 1
                End If
            Next
            MsgBox("Uploading Completed.")
        End If
        ProgressBar1.Visible = False
        ' ex can end up closed or still open depending on the branch taken, so its State is
        ' checked before closing.
        If ex.State <> 0 Then ex.Close()
        ex1.Close()
        rssource.Close()
    End Sub
    Sub vv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub
    ''' <summary>
    ''' End stops the whole program at once, not just this form.
    ''' </summary>
    Sub xit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles xit.Click
        End
    End Sub
    ''' <summary>
    ''' Closing the main form by any route ends the program.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub
    ''' <summary>
    ''' Adding CS_NOCLOSE to the window class style disables the Close item on the system menu and
    ''' the title-bar close button.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ControlBox = True
        Me.MinimizeBox = True
        Me.MaximizeBox = False
        Me.Cursor = Cursors.WaitCursor
        Change_Resolution(Me, True)
        ' For the two listed machine IDs the security lookup is skipped, and the local connection
        ' settings are used directly.
        If MACHINEID = "90FBA610A3B2" Or MACHINEID = "00016C437B25" Then
            machinename = System.Net.Dns.GetHostName.ToString
            con4 = My.Settings.AcademicsLocal
            sqlcon = My.Settings.LocalSqlServer
        Else
            ' The user ID is the text of regby before its first "-": for "ab12-x", InStr gives 5,
            ' so Substring(0, 4) gives "ab12". regby must therefore contain a "-".
            tempserver("select * from security where userid='" & regby.ToString.Substring(0, InStr(regby, "-") - 1) & "'  and activated=1", "cu")
            If offdsMaster2.Tables(0).Rows.Count > 0 Then
                If IsDBNull(offdsMaster2.Tables(0).Rows(0).Item(2)) = False Then
                    ' Column 2 holds the allowed centres. "*" becomes the LIKE pattern '%', while
                    ' "C1,C2" becomes the list ('C1','C2').
                    If offdsMaster2.Tables(0).Rows(0).Item(2) = "*" Then
                        controlsc = "'%'"
                    Else
                        controlsc = "('" & Replace(offdsMaster2.Tables(0).Rows(0).Item(2), ",", "','") & "')"
                    End If
                    ' The user's controlling centres are known: the centre box lists them (Ccentre_Click).
                    Ccentre.Enabled = True
                End If
                machinename = System.Net.Dns.GetHostName.ToString
                con4 = My.Settings.AcademicsLocal
                sqlcon = My.Settings.LocalSqlServer
            Else
                ' With no active security row, the user is asked for centres and a row is inserted
                ' keyed by the first five characters of regby. The program then ends on every path
                ' through this branch, so the new row takes effect on the next start.
                Dim str As String = InputBox("Please enter the list of controlling centres seperated by comma.", "Controlling Centres", "")
                If Trim(str) <> "" Then
                    Try
                        tempserver("insert into security(userid,rights,applicablecent,applicablemenu,activated) values('" & regby.ToString.Substring(0, 5) & "','R,W,X','" & Replace(Trim(str), "'", "''") & "','*','1')", "cu")
                    Catch Exe As Exception
                        MsgBox(Exe.Message.ToString)
                    End Try

                Else
                    End
                End If
                End
            End If
            ' fill1 runs only after a security row was found, never for the two listed machines.
            Call fill1()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub fill1()
        ' Each label shows the count of rows for defaultsccode in one age table. A query error
        ' leaves the label with just its caption, because fillbalance then returns "".
        LinkLabel1.Text = "One year old - " & fillbalance("Select count(*) from noteval31y where centrecode='" & defaultsccode & "'")
        LinkLabel1.Focus()
        LinkLabel2.Text = "Six months old - " & fillbalance("Select count(*) from noteval36m where centrecode='" & defaultsccode & "'")
        LinkLabel3.Text = "Three months old - " & fillbalance("Select count(*) from noteval33m where centrecode='" & defaultsccode & "'")
        LinkLabel4.Text = "One month old - " & fillbalance("Select count(*) from noteval31m where centrecode='" & defaultsccode & "'")
        LinkLabel5.Text = "Less than a month old - " & fillbalance("Select count(*) from noteval30m where centrecode='" & defaultsccode & "'")

    End Sub
    ''' <summary>
    ''' Runs a count query on con4 through OleDb and returns the first cell as text. The Finally
    ''' block closes the connection on both the success and the error path.
    ''' </summary>
    Private Function fillbalance(ByVal x As String) As String
        Dim cnnt As New OleDbConnection
        Dim adpt As New OleDbDataAdapter
        Dim str1 As String
        Dim cmd As New OleDbCommand
        Dim dst As New DataSet
        Dim cmdb As New OleDbCommandBuilder
        Try
            If cnnt.State = ConnectionState.Open Then
                cnnt.Close()
            End If
            cnnt.ConnectionString = con4
            cnnt.Open()
            adpt = New OleDbDataAdapter(x, cnnt)
            dst.Clear()
            dst.Reset()
            adpt.Fill(dst, "a1")
            cnnt.Close()
        Catch exp As Exception
            MsgBox(exp.Message)
            Return ""
        Finally
            cnnt.Close()
        End Try
        str1 = dst.Tables.Item(0).Rows.Item(0).Item(0).ToString
        Return str1
    End Function
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)

    End Sub

    Private Sub LoginTestPerformanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoginTestPerformanceToolStripMenuItem.Click
        LoginTest.Show()

    End Sub

    ''' <summary>
    ''' Fills Form6's list with distinct batch codes in sorted order and skips nulls. An empty table
    ''' only shows a warning, and Form6 still opens.
    ''' </summary>
    Private Sub bat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bat.Click
        Dim rs15 As New ADOR.Recordset
        rs15.Open("Select distinct batchcode from batchassociation order by batchcode", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs15.EOF Then
            MsgBox("Batch Association Table is Empty.")

        End If
        Form6.text1.Items.Clear()
        While rs15.EOF = False
            If IsDBNull(rs15.Fields(0).Value) = False Then
                Form6.text1.Items.Add(rs15.Fields(0).Value)
            End If
            rs15.MoveNext()
        End While
        rs15.Close()
        Form6.Show()
    End Sub

    ''' <summary>
    ''' Unlike bat_Click, an empty concepts table exits without opening Form16, and null levels are
    ''' added to the list as they are.
    ''' </summary>
    Private Sub cct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cct.Click
        Dim rs15 As New ADOR.Recordset
        rs15.Open("Select distinct levels from concepts", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs15.EOF Then
            MsgBox("Concept Table is empty.")
            rs15.Close()
            Exit Sub
        End If
        Form16.text1.Items.Clear()
        While rs15.EOF = False
            Form16.text1.Items.Add(rs15.Fields(0).Value)
            rs15.MoveNext()
        End While
        rs15.Close()
        Form16.Show()
    End Sub

    Private Sub AllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem.Click
    End Sub
End Class
