' Shows a cash report form that lists the study centres the signed-in user may see, runs a stored
' procedure for a date range, a data type and the chosen centres, and displays or exports the
' result. Loading the form checks rights and fills the centre list, closing the form if the list
' stays empty. The Show button and the export link each rebuild the filter letter, the dates and
' the centre codes from the controls before calling fillins. The export writes the rows to an
' Excel workbook and splits them across two sheets above 50000 rows. The fields c1, c2, pickups
' and filter carry these values between handlers.
Imports System.Data.SqlClient
Public Class CashMIS

    ''' <summary>
    ''' c1 and c2 hold the yyyy-MM-dd start and end dates, filter holds the data type letter A, B or
    ''' C, and pickups holds a comma-separated centre list. Each handler that queries the database
    ''' recomputes them first.
    ''' </summary>
    Dim c1, c2, pickups, filter As String


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs query s on a new connection built from connection string c. Any exception is caught, the
    ''' error text is shown in a message, and an empty table is returned instead.
    ''' </summary>
    Private Function gread(ByVal s, ByVal c) As DataTable
        Dim sdpt As SqlDataAdapter
        Dim ctx As New SqlConnection(c)
        Dim dtable As New DataTable
        sdpt = New SqlDataAdapter()
        Try
            ctx.Open()
            ' The adapter is built on the connection opened above. Fill then runs the text query
            ' on it, and the Finally block disposes the connection whether or not the query
            ' failed.
            sdpt = New SqlDataAdapter(s, ctx)
            sdpt.SelectCommand.CommandType = CommandType.Text
            sdpt.Fill(dtable)
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
        Finally
            ctx.Dispose()
        End Try
        Return dtable
    End Function

    Private Sub ereportrightscheck()
        clstudy.Items.Clear()
        ' Only an active L2A or L3 account with admissions enabled matches, looked up by the first
        ' five characters of the registering user's text. Column 2 of the first row holds the
        ' centre rights that the branches below read.
        mastersql1("select empcode,actype,centres,'*' from passpass where (actype='L2A' or actype='L3') and active=1 and admissions=1 and empcode='" + Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") + "'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            ' A rights value of "*" grants every centre, loads the whole centre table and shows
            ' the link that opens the detail form.
            If dsMaster1.Tables(0).Rows(0).Item(2) = "*" Then
                LinkLabel3.Visible = True
                Dim dt1 As DataTable = gread("Select studycentrecode+':'+ shortname from studycentres order by studycentrecode asc", CN3)
                For i = 0 To dt1.Rows.Count - 1
                    clstudy.Items.Add(dt1.Rows(i).Item(0))
                Next
            ElseIf dsMaster1.Tables(0).Rows(0).Item(2) <> "" Then
                LinkLabel3.Visible = False
                Dim p As String = ""
                Dim c As String = ""

                Dim dq As String = ""
                Dim dt2 As DataTable

                Dim d As String = ""
                Dim ct As Integer = 0


                p = dsMaster1.Tables(0).Rows(0).Item(2).ToString()

                ' Normalises the rights list so that every entry, the last included, ends in
                ' exactly one comma. That appended comma also makes the test below pass, so each
                ' entry is processed.
                p = p.TrimEnd(",")
                p = p & ","
                If (InStr(p, "*") > 0 Or InStr(p, ",") > 0) Then
                    ' Turns "*" wildcards into SQL LIKE wildcards. For example, "A*,B1" becomes
                    ' "A%,B1," and yields a query for LIKE 'A%' followed by one for LIKE 'B1'.
                    p = Replace(p, "*", "%")

                    Do While (InStr(p, ",") > 0)
                        d = Mid(p, 1, InStr(p, ",") - 1)
                        dt2 = gread("Select  studycentrecode+':'+ shortname from studycentres  where studycentrecode like '" & Replace(d, "'", "''") & "' order by studycentrecode", CN3)
                        For i = 0 To dt2.Rows.Count - 1
                            clstudy.Items.Add(dt2.Rows(i).Item(0))
                        Next
                        ' Removes only the first occurrence of the leading "entry," (start 1,
                        ' count 1), so "A%,B1," becomes "B1," and then "". The loop stops when no
                        ' comma remains.
                        p = Replace(p, Mid(p, 1, InStr(p, ",")), "", 1, 1)
                    Loop

                End If
            End If
        End If


    End Sub
    Private Sub CashMIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' At a 1024x768 primary screen, the two side panels shrink to 1 pixel to leave room for
        ' the grid.
        If Screen.AllScreens(0).Bounds.Height = 768 And Screen.AllScreens(0).Bounds.Width = 1024 Then
            Panel3.Width = 1 : Panel4.Width = 1
        End If
        LinkLabel3.Visible = False

        c1 = "" : c2 = "" : pickups = ""
        DataGridView1.ReadOnly = True
        eby.Text = Form1.regby.Text : cc.Text = DEFAULTRCCODE
        crdate2.Value = Today
        ' The default range covers the last 30 days and ends today.
        crdate1.Value = DateAdd(DateInterval.Day, -30, Today)

        ereportrightscheck()
        ' An empty centre list means the rights check found no account or no matching centres, so
        ' the form closes at once.
        If clstudy.Items.Count = 0 Then
            MsgBox("You are not having enough rights.")
            Me.Close()
        End If


    End Sub

    Private Sub crdate1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles crdate1.ValueChanged
        ' Picking a start date refreshes both date strings. The query handlers recompute them
        ' anyway before use.
        c1 = Convert.ToDateTime(crdate1.Value).ToString("yyyy-MM-dd")
        c2 = Convert.ToDateTime(crdate2.Value).ToString("yyyy-MM-dd")
    End Sub

    Private Sub clstudy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles clstudy.LostFocus

        ' Items read "code:shortname". This builds pickups from the short names (part 1). It uses
        ' every item when none is checked, and only the checked ones otherwise. If nothing is
        ' selected, pickups keeps its previous value.
        If clstudy.SelectedItems.Count > 0 Then
            pickups = ""
            If clstudy.CheckedItems.Count = 0 Then

                For i As Integer = 0 To clstudy.Items.Count - 1
                    Dim splits As String() = clstudy.Items(i).ToString().Split(":")
                    pickups = pickups + splits(1) + ","
                Next
            Else
                For i As Integer = 0 To clstudy.CheckedItems.Count - 1
                    Dim splits As String() = clstudy.CheckedItems(i).ToString().Split(":")
                    pickups = pickups + splits(1) + ","
                Next
            End If
            pickups = pickups.ToString().TrimEnd(",")
        End If

    End Sub

    Private Sub clstudy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clstudy.SelectedIndexChanged

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        Label6.Text = ""
        If RadioButton1.Checked Then
            filter = "A"
        ElseIf RadioButton2.Checked Then
            filter = "B"
        ElseIf RadioButton3.Checked Then
            filter = "C"
        Else
            MsgBox("Please select any one Data type") : Exit Sub
        End If
        c1 = Convert.ToDateTime(crdate1.Value).ToString("yyyy-MM-dd")
        c2 = Convert.ToDateTime(crdate2.Value).ToString("yyyy-MM-dd")

        ' Builds pickups from the centre codes (part 0). For example, with "01:North" and
        ' "02:South" listed and only the second checked, pickups becomes "02". With none checked,
        ' it becomes "01,02".
        If clstudy.SelectedItems.Count > 0 Then
            pickups = ""
            If clstudy.CheckedItems.Count = 0 Then

                For i As Integer = 0 To clstudy.Items.Count - 1
                    Dim splits As String() = clstudy.Items(i).ToString().Split(":")
                    pickups = pickups + splits(0) + ","
                Next
            Else
                For i As Integer = 0 To clstudy.CheckedItems.Count - 1
                    Dim splits As String() = clstudy.CheckedItems(i).ToString().Split(":")
                    pickups = pickups + splits(0) + ","
                Next
            End If
            pickups = pickups.ToString().TrimEnd(",")
        End If



        DataGridView1.DataSource = Nothing
        DataGridView1.Refresh()
        DataGridView1.ReadOnly = True
        ' Turning off the new-row line keeps RowCount equal to the number of returned records for
        ' the total shown below.
        DataGridView1.AllowUserToAddRows = False


        Dim dbeon As New DataTable
        dbeon = fillins(c1, c2, filter, pickups)
        DataGridView1.DataSource = dbeon
        DataGridView1.Refresh()
        Label6.Text = "Total records displaying is " & DataGridView1.RowCount


    End Sub
    ''' <summary>
    ''' Calls the stored procedure with four VarChar parameters. The two dates are read straight
    ''' from the date pickers, not from d1 and d2, while the filter letter and the centre list come
    ''' from f and p.
    ''' </summary>
    Private Function fillins(ByVal d1, ByVal d2, ByVal f, ByVal p) As DataTable
        Dim cnx As New SqlConnection(My.Settings.cashdbConnectionString)
        Dim cty As New SqlCommand
        cty.CommandType = CommandType.StoredProcedure
        cty.CommandText = "readaxisbc"
        cty.Connection = cnx

        Dim ds As New DataSet
        Dim da As Object
        da = New Data.SqlClient.SqlDataAdapter(cty)
        Dim sparam1, sparam2, sparam3, sparam4 As Object

        Dim dtx As DataTable
        cty.Parameters.Clear()

        sparam1 = New System.Data.SqlClient.SqlParameter("@crdate1", SqlDbType.VarChar)
        cty.Parameters.Add(sparam1)
        sparam1.Value = Convert.ToDateTime(crdate1.Value).ToString("yyyy-MM-dd")

        sparam2 = New System.Data.SqlClient.SqlParameter("@crdate2", SqlDbType.VarChar)
        cty.Parameters.Add(sparam2)
        sparam2.Value = Convert.ToDateTime(crdate2.Value).ToString("yyyy-MM-dd")

        sparam3 = New System.Data.SqlClient.SqlParameter("@filter", SqlDbType.VarChar)
        cty.Parameters.Add(sparam3)
        sparam3.Value = f

        sparam4 = New System.Data.SqlClient.SqlParameter("@pickups", SqlDbType.VarChar)
        cty.Parameters.Add(sparam4)
        sparam4.Value = p

        dtx = New DataTable()
        da.SelectCommand = cty
        ' Fill opens the closed connection itself for the duration of the query.
        da.Fill(dtx)
        cnx.Close()
        Return dtx
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If DataGridView1.RowCount > 0 Then

            Dim filename As String
            ' This default path is replaced by the path chosen in the save dialog before the
            ' workbook is saved.
            filename = "c:\AxisCashAdj.xls"
            Dim j, cutc As Integer
            cutc = 0


            If RadioButton1.Checked Then
                filter = "A"
            ElseIf RadioButton2.Checked Then
                filter = "B"
            ElseIf RadioButton3.Checked Then
                filter = "C"
            Else
                MsgBox("Please select any one Data type") : Exit Sub
            End If

            c1 = Convert.ToDateTime(crdate1.Value).ToString("yyyy-MM-dd")
            c2 = Convert.ToDateTime(crdate2.Value).ToString("yyyy-MM-dd")

            If clstudy.SelectedItems.Count > 0 Then
                pickups = ""
                If clstudy.CheckedItems.Count = 0 Then

                    For i As Integer = 0 To clstudy.Items.Count - 1
                        Dim splits As String() = clstudy.Items(i).ToString().Split(":")
                        pickups = pickups + splits(0) + ","
                    Next
                Else
                    For i As Integer = 0 To clstudy.CheckedItems.Count - 1
                        Dim splits As String() = clstudy.CheckedItems(i).ToString().Split(":")
                        pickups = pickups + splits(0) + ","
                    Next
                End If
                pickups = pickups.ToString().TrimEnd(",")
            End If


            Dim dq1 As DataTable
            dq1 = fillins(c1, c2, filter, pickups)

            Dim excel As Microsoft.Office.Interop.Excel.ApplicationClass
            Dim wBook As Microsoft.Office.Interop.Excel.Workbook
            Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim dc As DataColumn
            Dim dr As DataRow
            Dim colIndex As Integer = 0

            excel = New Microsoft.Office.Interop.Excel.ApplicationClass
            wBook = excel.Workbooks.Add()

            wSheet = wBook.ActiveSheet()
            wSheet.Activate()

            colIndex = 0
            j = 0
            Dim cutr As Object
            For Each dc In dq1.Columns

                colIndex = colIndex + 1
                excel.Cells(1, colIndex) = dc.ColumnName
                ' Row 1 holds the column names in bold, so data starts on row 2.
                excel.Rows(1).Font.Bold = True
            Next

            cutr = 0
            ' Sheet 1 takes at most 50000 records, and cutc marks that the rest must go to a
            ' second sheet. For example, 62000 rows put records 0 to 49999 on sheet 1 and records
            ' 50000 to 61999 on sheet 2.
            If dq1.Rows.Count > 50000 Then
                cutr = 50000
                cutc = 1
            Else
                cutr = dq1.Rows.Count
            End If


            For countRows As Object = 0 To cutr - 1
                j = j + 1
                colIndex = 0
                For Each dc In dq1.Columns
                    colIndex = colIndex + 1
                    ' The leading apostrophe makes Excel store every value as text, which keeps
                    ' codes such as leading-zero numbers and dates as they came from the database.
                    excel.Cells(j + 1, colIndex) = "'" & dq1.Rows(countRows).Item(dc.ColumnName)
                Next
            Next
            wSheet.Columns.AutoFit()


            If cutc = 1 Then
                j = 0
                colIndex = 0
                ' A second sheet is added only when the new workbook has fewer than two. Sheet 2
                ' then receives its own header row and all remaining records.
                If wBook.Sheets.Count < 2 Then wBook.Sheets.Add(After:=wSheet)
                wSheet = excel.Sheets(2)
                wSheet.Activate()

                For Each dc In dq1.Columns

                    colIndex = colIndex + 1
                    excel.Cells(1, colIndex) = dc.ColumnName
                    excel.Rows(1).Font.Bold = True
                Next

                For countRows = cutr To dq1.Rows.Count - 1
                    j = j + 1
                    colIndex = 0
                    For Each dc In dq1.Columns
                        colIndex = colIndex + 1
                        excel.Cells(j + 1, colIndex) = "'" & dq1.Rows(countRows).Item(dc.ColumnName)
                    Next
                Next
                wSheet.Columns.AutoFit()

            End If

            Dim rec As Boolean
            rec = False
            Try
                Dim f1 As IO.FileStream = IO.File.OpenWrite(filename)
                f1.Close()
            Catch ex As Exception
                rec = False
            End Try

            With MSSQL.exportmailid.SaveFileDialog1
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    filename = .FileName
                    ' Any existing file at the chosen path is deleted first so that SaveAs does
                    ' not stop on an overwrite. The saved file is then reopened in a visible Excel
                    ' window.
                    If IO.File.Exists(filename) Then
                        IO.File.Delete(filename)
                    End If
                    wBook.SaveAs(filename)
                    excel.Workbooks.Open(filename)
                    excel.Visible = True
                Else
                    ' On cancel, the workbook is closed without saving and the Excel instance
                    ' quits.
                    wBook.Close(False)
                    excel.Quit()
                End If

            End With

        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        ' The detail form needs exactly one selected centre and at least one checked centre. Its
        ' centre code is taken from the first checked item.
        If clstudy.SelectedItems.Count = 1 And clstudy.CheckedItems.Count > 0 Then

        Else
            MsgBox("Please select a single centre.")
            Exit Sub
        End If
        cashMIS1.Show()
        With cashMIS1
            ' Takes the first two characters of the item, so "01:North" gives "01". This assumes
            ' two-character centre codes.
            .cc.Text = clstudy.CheckedItems(0).ToString.Substring(0, 2)
            .eby.Text = eby.Text
            ' Today's date is passed in the same yyyy-MM-dd form used for the query parameters.
            .inserton.Text = Convert.ToDateTime(Today).ToString("yyyy-MM-dd")

        End With


    End Sub


End Class
