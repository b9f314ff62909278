' A Windows form that lets a user load test dates within a date range, tick some of them and a
' control centre, and then see either a total registration count or a detail grid, both returned
' by stored procedures. Button2 fills the test-date list from the range in DateTimePicker1 and
' DateTimePicker2. Button3 and Button4 rebuild the class-level strings tds, ccs and modes from the
' ticked items and from DateTimePicker3 and DateTimePicker4, then call the count or detail helper.
' Button5 writes the grid to an Excel workbook through Office interop. Each database helper opens
' a connection through newreg and fills a DataTable. On failure it returns a one-column table
' whose first cell starts with "Error", and callers look for that text with InStr.
Imports System.Data.SqlClient
Public Class Nregcount1
    ''' <summary>
    ''' Holds the ticked test dates as yyyy-MM-dd values, each followed by a comma, so two ticked
    ''' dates give "yyyy-MM-dd,yyyy-MM-dd,". It is rebuilt from scratch on every count or detail
    ''' request.
    ''' </summary>
    Dim tds = ""
    ''' <summary>
    ''' Either empty or modGlob.DEFAULTRCCODE, depending on whether any control-centre item is
    ''' ticked.
    ''' </summary>
    Dim ccs = ""
    Dim tcs = ""
    Dim pcs = ""
    ''' <summary>
    ''' Holds the DateTimePicker3 and DateTimePicker4 values as "start,end", with no trailing comma.
    ''' </summary>
    Dim modes = ""
    ''' <summary>
    ''' Sends the DateTimePicker1 to DateTimePicker2 range to sp_gettestdates and returns its rows.
    ''' On any Fill failure it returns the one-column error table that Button2_Click checks for.
    ''' </summary>
    Private Function gettestdate() As DataTable
        Dim dtdetails As New DataTable

        Dim cmdcf As New SqlCommand("sp_gettestdates")
        cmdcf.CommandType = CommandType.StoredProcedure

        cmdcf.Parameters.Clear()



        Dim pa As Object = New SqlParameter("@testdate1", SqlDbType.NVarChar, 10)
        pa.Direction = ParameterDirection.Input
        ' The yyyy-MM-dd pattern always yields exactly 10 characters, which matches the declared
        ' parameter size.
        pa.Value = Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd")
        cmdcf.Parameters.Add(pa)


        Dim pa1 As Object = New SqlParameter("@testdate2", SqlDbType.NVarChar, 10)
        pa1.Direction = ParameterDirection.Input
        pa1.Value = Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd")
        cmdcf.Parameters.Add(pa1)


        Dim daall As Object = New SqlDataAdapter(cmdcf)
        ' The adapter fills through the command's connection, so it must be assigned before Fill.
        ' It is closed after the Try block, on both success and failure.
        cmdcf.Connection = newreg.OpenConnection()

        Try
            daall.Fill(dtdetails)

        Catch ex As Exception
            ' The error text goes into the first column of the first row, because that is the cell
            ' callers inspect with Rows(0)(0).
            dtdetails.Columns.Add("desc", Type.GetType("System.String"))
            dtdetails.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmdcf.Connection)

        Return dtdetails
    End Function
    ''' <summary>
    ''' Passes a comma-separated date list of up to 1500 characters to sp_getregcentres and returns
    ''' the rows, or the same one-row error table used by the other helpers.
    ''' </summary>
    Private Function getregcentre(ByVal testdates As String) As DataTable
        Dim dtccdetails As New DataTable

        Dim cmdcc As New SqlCommand("sp_getregcentres")
        cmdcc.CommandType = CommandType.StoredProcedure

        cmdcc.Parameters.Clear()
        Dim pa As Object = New SqlParameter("@testdates", SqlDbType.NVarChar, 1500)
        pa.Direction = ParameterDirection.Input
        pa.Value = testdates
        cmdcc.Parameters.Add(pa)

        Dim daall As Object = New SqlDataAdapter(cmdcc)
        cmdcc.Connection = newreg.OpenConnection()

        Try
            daall.Fill(dtccdetails)
        Catch ex As Exception
            dtccdetails.Columns.Add("desc", Type.GetType("System.String"))
            dtccdetails.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmdcc.Connection)
        Return dtccdetails
    End Function
    ''' <summary>
    ''' Sends all five filter strings to regcount and writes the first cell of the result into
    ''' Label4. Any failure, including an empty result, ends in the "Error in finding count" text.
    ''' </summary>
    Private Sub getcount(ByVal tds As String, ByVal ccs As String, ByVal tcs As String, ByVal pcs As String, ByVal modes As String)
        Dim dtdetails As New DataTable
        Dim cmdcf As New SqlCommand("regcount")
        cmdcf.CommandType = CommandType.StoredProcedure
        cmdcf.Parameters.Clear()
        Dim pa As Object = New SqlParameter("@controlcentre", SqlDbType.NVarChar, 1500)
        pa.Direction = ParameterDirection.Input
        pa.Value = ccs
        cmdcf.Parameters.Add(pa)

        Dim pa1 As Object = New SqlParameter("@testcentrecode", SqlDbType.NVarChar, 1500)
        pa1.Direction = ParameterDirection.Input
        pa1.Value = tcs
        cmdcf.Parameters.Add(pa1)

        Dim pa2 As Object = New SqlParameter("@programcode", SqlDbType.NVarChar, 1500)
        pa2.Direction = ParameterDirection.Input
        pa2.Value = pcs
        cmdcf.Parameters.Add(pa2)


        Dim pa3 As Object = New SqlParameter("@testdate", SqlDbType.NVarChar, 1500)
        pa3.Direction = ParameterDirection.Input
        pa3.Value = tds
        cmdcf.Parameters.Add(pa3)

        Dim pa4 As Object = New SqlParameter("@mode", SqlDbType.NVarChar, 50)
        pa4.Direction = ParameterDirection.Input
        pa4.Value = modes
        cmdcf.Parameters.Add(pa4)


        Dim daall As Object = New SqlDataAdapter(cmdcf)
        cmdcf.Connection = newreg.OpenConnection()
        Try
            daall.Fill(dtdetails)
            ' On an empty result, Rows(0) throws, so zero rows also ends up in the Catch block
            ' instead of showing a count.
            Label4.Text = "Total count is " & dtdetails.Rows(0)(0).ToString
        Catch ex As Exception
            Label4.Text = "Error in finding count"
        End Try
        newreg.CloseConnection(cmdcf.Connection)

    End Sub
    ''' <summary>
    ''' Sends the same five filters to regcount_details and returns the detail rows for the grid, or
    ''' the one-row error table.
    ''' </summary>
    Private Function getcountdetails(ByVal tds As String, ByVal ccs As String, ByVal tcs As String, ByVal pcs As String, ByVal modes As String) As DataTable
        Dim dtdetails As New DataTable
        Dim cmdcf As New SqlCommand("regcount_details")
        cmdcf.CommandType = CommandType.StoredProcedure
        cmdcf.Parameters.Clear()
        Dim pa As Object = New SqlParameter("@controlcentre", SqlDbType.NVarChar, 1500)
        pa.Direction = ParameterDirection.Input
        pa.Value = ccs
        cmdcf.Parameters.Add(pa)

        Dim pa1 As Object = New SqlParameter("@testcentrecode", SqlDbType.NVarChar, 1500)
        pa1.Direction = ParameterDirection.Input
        pa1.Value = tcs
        cmdcf.Parameters.Add(pa1)

        Dim pa2 As Object = New SqlParameter("@programcode", SqlDbType.NVarChar, 1500)
        pa2.Direction = ParameterDirection.Input
        pa2.Value = pcs
        cmdcf.Parameters.Add(pa2)


        Dim pa3 As Object = New SqlParameter("@testdate", SqlDbType.NVarChar, 1500)
        pa3.Direction = ParameterDirection.Input
        pa3.Value = tds
        cmdcf.Parameters.Add(pa3)

        Dim pa4 As Object = New SqlParameter("@mode", SqlDbType.NVarChar, 50)
        pa4.Direction = ParameterDirection.Input
        pa4.Value = modes
        cmdcf.Parameters.Add(pa4)


        Dim daall As Object = New SqlDataAdapter(cmdcf)
        cmdcf.Connection = newreg.OpenConnection()
        Try
            daall.Fill(dtdetails)
        Catch ex As Exception
            dtdetails.Columns.Add("desc", Type.GetType("System.String"))
            dtdetails.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmdcf.Connection)
        Return dtdetails
    End Function
    Private Sub SplitContainer4_Panel1_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer4.Panel1.Paint

    End Sub

    ''' <summary>
    ''' Clears the grid first and queries only when the start date is not after the end date. A
    ''' reversed range leaves the date list unchanged and shows no message.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        dgdetails.DataSource = Nothing
        dgdetails.Refresh()
        If DateTimePicker1.Value <= DateTimePicker2.Value Then
            Dim dtdetails As New DataTable
            dtdetails = gettestdate()
            ' With no rows returned, the list is emptied.
            If dtdetails.Rows.Count > 0 Then
                ' Any first cell containing "Error" is treated as a failed query, including a
                ' genuine value that happens to contain that text.
                If InStr(dtdetails.Rows(0)(0).ToString, "Error") > 0 Then
                    MsgBox("Error in getting testdates.")
                    Exit Sub
                End If
                cltestdate.Items.Clear()
                For i As Integer = 0 To dtdetails.Rows.Count - 1
                    ' Items are stored in lower case. Later parsing reads only the text before the
                    ' first hyphen, so case does not affect the dates sent to the database.
                    cltestdate.Items.Add(dtdetails.Rows(i)(0).ToString.ToLowerInvariant)
                Next
           Else
                cltestdate.Items.Clear()
           End If
           
            
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds tds from the ticked dates when the list loses focus and resets the control-centre
    ''' list. Nothing happens when no date is ticked.
    ''' </summary>
    Private Sub cltestdate_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cltestdate.LostFocus

      If cltestdate.CheckedItems.Count > 0 Then
            tds = ""
            For i As Int16 = 0 To cltestdate.CheckedItems.Count - 1
                ' InStr is 1-based, so for an item "ab-cd" it returns 3 and Substring(0, 2) keeps
                ' "ab". An item with no hyphen gives length -1, and Substring throws.
                Dim testdate = cltestdate.CheckedItems(i).ToString.Substring(0, InStr(cltestdate.CheckedItems(i).ToString, "-") - 1)
                tds = tds & Convert.ToDateTime(testdate).ToString("yyyy-MM-dd") & ","
            Next

            ' The control-centre list is reduced to the single default entry, so ticking that
            ' entry is what later sets ccs.
            clcontrolcentres.Items.Clear()
            clcontrolcentres.Items.Add(modGlob.defaultrname)
            
        
        End If
    End Sub

    ''' <summary>
    ''' Clicking an item clears both the select-all and clear-all boxes, so neither stays ticked
    ''' after a manual change.
    ''' </summary>
    Private Sub cltestdate_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cltestdate.SelectedIndexChanged
        cltd1.Checked = False
        cltd2.Checked = False
        
    End Sub

   
    ''' <summary>
    ''' Enables the detail and export buttons, then builds fresh filter strings and asks regcountr
    ''' for a total. At least one test date must be ticked.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button4.Enabled = True
        Button5.Enabled = True

        
        tds = ""
        ccs = ""
        modes = ""
        
        dgdetails.DataSource = Nothing
        dgdetails.Refresh()

        ' date

        modes = modes & Convert.ToDateTime(DateTimePicker3.Value).ToString("yyyy-MM-dd") & ","
        ' For example, start and end pickers give modes = "yyyy-MM-dd,yyyy-MM-dd", which is sent
        ' as @mode with its 50-character limit.
        modes = modes & Convert.ToDateTime(DateTimePicker4.Value).ToString("yyyy-MM-dd")
        ' tds is rebuilt here from the current ticks rather than reused from the LostFocus
        ' handler, so it reflects the list at the moment of the click.
        If cltestdate.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To cltestdate.CheckedItems.Count - 1
                Dim testdate = cltestdate.CheckedItems(i).ToString.Substring(0, InStr(cltestdate.CheckedItems(i).ToString, "-") - 1)
                tds = tds & Convert.ToDateTime(testdate).ToString("yyyy-MM-dd") & ","
            Next

        Else
            MsgBox("Select atleast one testdate")
            Exit Sub
        End If
        ' ccs depends only on whether anything is ticked, not on which item or how many. With
        ' nothing ticked, an empty string is sent.
        If clcontrolcentres.CheckedItems.Count > 0 Then
            ccs = modGlob.DEFAULTRCCODE
        End If
        getcount(tds, ccs, modes)
    End Sub
    ''' <summary>
    ''' A three-filter variant that calls regcountr with control centre, test dates and mode only,
    ''' and reports the total in Label4 in the same way as the five-filter version.
    ''' </summary>
    Private Sub getcount(ByVal tds As String, ByVal ccs As String, ByVal modes As String)
        Dim dtdetails As New DataTable
        Dim cmdcf As New SqlCommand("regcountr")
        cmdcf.CommandType = CommandType.StoredProcedure
        cmdcf.Parameters.Clear()
        Dim pa As Object = New SqlParameter("@controlcentre", SqlDbType.NVarChar, 1500)
        pa.Direction = ParameterDirection.Input
        pa.Value = ccs
        cmdcf.Parameters.Add(pa)
        
        Dim pa3 As Object = New SqlParameter("@testdate", SqlDbType.NVarChar, 1500)
        pa3.Direction = ParameterDirection.Input
        pa3.Value = tds
        cmdcf.Parameters.Add(pa3)

        Dim pa4 As Object = New SqlParameter("@mode", SqlDbType.NVarChar, 50)
        pa4.Direction = ParameterDirection.Input
        pa4.Value = modes
        cmdcf.Parameters.Add(pa4)


        Dim daall As Object = New SqlDataAdapter(cmdcf)
        cmdcf.Connection = newreg.OpenConnection()
        Try
            daall.Fill(dtdetails)
            ' The total is expected in the first column of the first row. A result with no rows
            ' raises an error and falls through to the Catch text.
            Label4.Text = "Total count is " & dtdetails.Rows(0)(0).ToString
        Catch ex As Exception
            Label4.Text = "Error in finding count"
        End Try
        newreg.CloseConnection(cmdcf.Connection)

    End Sub
    ''' <summary>
    ''' A three-filter variant that calls regcount_detailsr and returns either its rows or the
    ''' one-row error table.
    ''' </summary>
    Private Function getcountdetails(ByVal tds As String, ByVal ccs As String, ByVal modes As String) As DataTable
        Dim dtdetails As New DataTable
        Dim cmdcf As New SqlCommand("regcount_detailsr")
        cmdcf.CommandType = CommandType.StoredProcedure
        cmdcf.Parameters.Clear()
        Dim pa As Object = New SqlParameter("@controlcentre", SqlDbType.NVarChar, 1500)
        pa.Direction = ParameterDirection.Input
        pa.Value = ccs
        cmdcf.Parameters.Add(pa)

        
        Dim pa3 As Object = New SqlParameter("@testdate", SqlDbType.NVarChar, 1500)
        pa3.Direction = ParameterDirection.Input
        pa3.Value = tds
        cmdcf.Parameters.Add(pa3)

        Dim pa4 As Object = New SqlParameter("@mode", SqlDbType.NVarChar, 50)
        pa4.Direction = ParameterDirection.Input
        pa4.Value = modes
        cmdcf.Parameters.Add(pa4)


        Dim daall As Object = New SqlDataAdapter(cmdcf)
        cmdcf.Connection = newreg.OpenConnection()
        Try
            daall.Fill(dtdetails)
        Catch ex As Exception
            dtdetails.Columns.Add("desc", Type.GetType("System.String"))
            dtdetails.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmdcf.Connection)
        Return dtdetails
    End Function
    ''' <summary>
    ''' Builds the same filters as Button3_Click and shows the detail rows in dgdetails, which
    ''' Button5_Click later exports.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click


        tds = ""
        ccs = ""
        modes = ""

        dgdetails.DataSource = Nothing
        dgdetails.Refresh()

        ' date

        modes = modes & Convert.ToDateTime(DateTimePicker3.Value).ToString("yyyy-MM-dd") & ","
        modes = modes & Convert.ToDateTime(DateTimePicker4.Value).ToString("yyyy-MM-dd")

        Dim dt As New DataTable

        If cltestdate.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To cltestdate.CheckedItems.Count - 1
                Dim testdate = cltestdate.CheckedItems(i).ToString.Substring(0, InStr(cltestdate.CheckedItems(i).ToString, "-") - 1)
                tds = tds & Convert.ToDateTime(testdate).ToString("yyyy-MM-dd") & ","
            Next

        Else
            MsgBox("Select atleast one testdate")
            Exit Sub
        End If
        If clcontrolcentres.CheckedItems.Count > 0 Then

            ' Each pass assigns the same code, so after the loop ccs is the default code whenever
            ' at least one item is ticked.
            For cc As Int16 = 0 To clcontrolcentres.CheckedItems.Count - 1
                    ccs = modGlob.DEFAULTRCCODE

            Next
        End If

        dt = getcountdetails(tds, ccs, modes)
        ' With zero rows, the grid stays empty from the reset above, and no message is shown.
        If dt.Rows.Count > 0 Then
            If InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox("Error in getting details.")
                Exit Sub
            End If

            dgdetails.DataSource = dt
            dgdetails.Refresh()

        End If


    End Sub


    ''' <summary>
    ''' Asks for an .xlsx target, defaulting to export.xlsx, and exports the grid only if the dialog
    ''' is confirmed.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim path As String = System.IO.Path.GetTempPath()
        path = Replace(path, "file:\", "")
        path = path & "\" & "sample.xls"


        Dim openfiledialog1 = New SaveFileDialog()
        openfiledialog1.Filter = "Excel Documents (*.xlsx)|*.xlsx"
        openfiledialog1.FileName = "export.xlsx"
        If openfiledialog1.ShowDialog = DialogResult.OK Then
            ToCsV(dgdetails, openfiledialog1.FileName)
        End If

    End Sub
    ''' <summary>
    ''' Builds a new Excel workbook from the rows and columns of dgdetails and saves it to filename.
    ''' It then reopens the file and shows Excel to the user. On any exception it quits Excel and
    ''' rethrows to the caller.
    ''' </summary>
    Private Sub ToCsV(ByRef dGV As System.Windows.Forms.DataGridView, ByVal filename As String)


        Dim objExcel As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim wBook As Microsoft.Office.Interop.Excel.Workbook
        Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet

        Try
        wBook = objExcel.Workbooks.Add

        wSheet = wBook.ActiveSheet()
        wSheet.Activate()
        Dim iCol As Integer = 0
        Dim iRow As Integer = 0

        ' Header texts fill row 1 in column order, so grid column n maps to Excel column n.
        For Each sourceColumn As DataGridViewColumn In dgdetails.Columns

            iCol = iCol + 1
            objExcel.Cells(1, iCol) = sourceColumn.HeaderText
            objExcel.Rows(1).Font.Bold = True
        Next

        For iRow = 0 To dgdetails.RowCount - 1
            iCol = 0
            For Each sourceColumn As DataGridViewColumn In dgdetails.Columns

                iCol = iCol + 1
                ' Data starts at Excel row 2, so grid cell (column 0, row 0) goes to cell (2, 1).
                ' The leading apostrophe makes Excel keep values such as codes and dates as text.
                objExcel.Cells(iRow + 2, iCol) = "'" & dgdetails(iCol - 1, iRow).Value
            Next

        Next
        ' Column widths are fitted after all cells are written, so they cover the longest value in
        ' each column.
        wSheet.Columns.AutoFit()

        Dim ExceOk As Boolean
        Dim fstrm As IO.FileStream
        ExceOk = False
        Try
            ' If the file cannot be opened for writing, the export stops with a message.
            fstrm = System.IO.File.OpenWrite(filename)
            ' OpenWrite creates the file if it does not exist. That is why the existence check
            ' below then deletes it before SaveAs writes the real workbook.
            fstrm.Close()
            ExceOk = True
        Catch createFileEx As Exception
            ExceOk = False
        End Try
        If Not ExceOk Then
            MsgBox("Cannot write to " & filename & ". Close it if it is open and try again.")
            QuitExcel(objExcel)
            Exit Sub
        End If
        ' Removing the existing file first lets SaveAs write to that name.
        If (System.IO.File.Exists(filename)) Then
            System.IO.File.Delete(filename)

        End If
        wBook.SaveAs(filename)
        ' After saving, the workbook is opened again and Excel is made visible, which leaves the
        ' Excel process running for the user.
        objExcel.Workbooks.Open(filename)
        objExcel.Visible = True
        Catch ex As Exception
            QuitExcel(objExcel)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Turning alerts off stops Quit from prompting to save the unsaved workbook that is still
    ''' open.
    ''' </summary>
    Private Sub QuitExcel(ByVal app As Microsoft.Office.Interop.Excel.Application)
        app.DisplayAlerts = False
        app.Quit()
    End Sub
 
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticks every test date and unticks the clear-all box, so the two boxes stay mutually
    ''' exclusive.
    ''' </summary>
    Private Sub cltd1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cltd1.CheckedChanged
    If cltd1.Checked Then
            For m As Integer = 0 To cltestdate.Items.Count - 1
                cltestdate.SetItemChecked(m, True)
            Next
            cltd2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Unticks every test date and clears the select-all box.
    ''' </summary>
    Private Sub cltd2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cltd2.CheckedChanged
    If cltd2.Checked Then
            For m As Integer = 0 To cltestdate.Items.Count - 1
                cltestdate.SetItemChecked(m, False)
            Next
            cltd1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Ticks every control-centre item and clears the clear-all box.
    ''' </summary>
    Private Sub clcc1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles clcc1.CheckedChanged
        If clcc1.Checked Then
            For m As Integer = 0 To clcontrolcentres.Items.Count - 1
                clcontrolcentres.SetItemChecked(m, True)
            Next
            clcc2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Unticks every control-centre item and clears the select-all box.
    ''' </summary>
    Private Sub clcc2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles clcc2.CheckedChanged
        If clcc2.Checked Then
            For m As Integer = 0 To clcontrolcentres.Items.Count - 1
                clcontrolcentres.SetItemChecked(m, False)
            Next
            clcc1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A manual click in the control-centre list clears both bulk-selection boxes.
    ''' </summary>
    Private Sub clcontrolcentres_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles clcontrolcentres.SelectedIndexChanged
        clcc1.Checked = False
        clcc2.Checked = False
      
    End Sub

Private Sub Nregcount1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    
End Sub
End Class
