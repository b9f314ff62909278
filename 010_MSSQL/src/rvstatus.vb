' Lets the user pick a date range, fills two checked lists (test dates and control centres) from
' SQL Server stored procedures, then loads a visitor log for one test date and one or more control
' centres into the dgdetails grid, which can be exported to an Excel workbook. On load, the panels
' are sized to the first screen, the range defaults to the last 90 days, and both lists are
' filled. Leaving either date picker refills only the test date list. Each query opens its own
' connection through openconnection and hands it to newreg.CloseConnection afterwards.
Imports System.IO
Imports System.Data.SqlClient
Public Class rvstatus
    Private Sub rvstatus_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Only the first entry of AllScreens is used for sizing, whichever monitor the form is
        ' shown on.
        Dim screens() As Screen = Screen.AllScreens
        Dim totalWidth, totalHeight
        totalHeight = screens(0).Bounds.Height
        totalWidth = screens(0).Bounds.Width
        Dim tt, ll
        ' Panels 1 to 4 form 10-pixel borders and Panel5 fills the rest, so a 1920x1080 screen
        ' gives Panel5 1900x1060.
        ll = 10
        tt = 10
        Panel1.Width = ll
        Panel3.Width = ll
        Panel2.Height = tt
        Panel4.Height = tt
        Panel5.Width = totalWidth - 20
        Panel5.Height = totalHeight - 20
        Panel5.BackColor = Color.White
        ' The default range runs from 90 days before today up to today.
        DateTimePicker1.Value = DateAdd(DateInterval.Day, -90, Today)
        DateTimePicker2.Value = Today
        ' Only the text before the first "-" is passed as @user, so "abc-xyz" sends "abc"; text
        ' with no hyphen is sent whole.
        Dim splvar() = Form1.regby.Text.ToString.Split("-")
        totalWidth = totalWidth - 20
        ' Widths are the inner width in sixths and thirds, rounded to whole pixels: for 1900, that
        ' is 317 for each sixth and 633 for each third.
        Panel8.Width = totalWidth / 6
        Panel9.Width = totalWidth / 6
        Panel10.Width = totalWidth / 3
        Panel12.Width = totalWidth / 3
        ' Test dates fill cltestdate and control centres fill clcontrolcentre; both read the date
        ' pickers just set above.
        gettestdates2()
        gettestdates1(splvar(0))

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim tempFile As String = System.IO.Path.GetTempPath()
        tempFile = Replace(tempFile, "file:\", "")
        tempFile = tempFile + "\" + "Resultviewstatus" + ".xls"
        Dim saveFileDialog1 As Object = New SaveFileDialog()
        saveFileDialog1.Filter = "Excel Documents (*.xlsx)|*.xlsx"
        saveFileDialog1.FileName = "Resultviewstatus.xlsx"
        ' The export runs only when the dialog returns OK, using the chosen path.
        If saveFileDialog1.ShowDialog() = DialogResult.OK Then ToCsV(dgdetails, saveFileDialog1.FileName)
    End Sub
    ''' <summary>
    ''' Builds a real Excel workbook through Office Interop, not a CSV file; it reads the form's
    ''' dgdetails grid.
    ''' </summary>
    Private Sub ToCsV(ByRef dGV As DataGridView, ByVal filename As String)
        'create an Excel.Application object
        Dim oExcel As New Microsoft.Office.Interop.Excel.ApplicationClass
        'create the workbook object by adding a workbook.
        Dim oWB As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add
        'create a worksheet object assigning it the first worksheet from the workbook sheets collection.
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = oWB.ActiveSheet
        oSheet.Activate()
        'Add table headers going cell by cell
        Dim iRow, iCol As Integer
        ' iRow is used as the column counter, because Excel cells are addressed as (row, column).
        iRow = 0
        iCol = 0
        Dim fStream As FileStream
        ' Row 1 receives one header per grid column and is set to bold.
        For Each dc As DataGridViewColumn In dgdetails.Columns
            iRow = iRow + 1
            oExcel.Cells(1, iRow) = dc.HeaderText

            oExcel.Rows(1).Font.Bold = True

        Next
        'Add table contents going cell by cell
        For i As Object = 0 To dgdetails.RowCount - 1
            iRow = 0
            For Each dc As DataGridViewColumn In dgdetails.Columns
                iRow = iRow + 1
                ' Data starts on Excel row 2, below the headers. Grid indexes are 0-based, hence
                ' iRow - 1. The leading apostrophe makes Excel keep each value as text, so "007"
                ' is not turned into 7.
                oExcel.Cells(i + 2, iRow) = "'" & dgdetails.Item(iRow - 1, i).Value
            Next
        Next
        'make Worksheet look pretty
        oSheet.Columns.AutoFit()

        'Test to see if we have access to the file (If  this user can open it then no one else is using it)
        Dim TestFileOpen As Boolean = False
        ' OpenWrite checks that the file can be written. If it fails, the workbook is discarded
        ' unsaved and Excel is quit before leaving.
        Try
            fStream = File.OpenWrite(filename)
            fStream.Close()
        Catch ex As Exception
            TestFileOpen = False
            'This file is already open by another user
            MsgBox("The file is open in another program: " & filename)
            oWB.Close(False)
            oExcel.Quit()
            Exit Sub
        End Try

        'Save this Office document, overwrite existing file
        If File.Exists(filename) Then
            ' OpenWrite above creates the file when it is absent, so it is deleted here and SaveAs
            ' writes a fresh file.
            File.Delete(filename)
        End If
        oWB.SaveAs(filename)
        ' The saved file is reopened so the visible Excel window shows the file on disk.
        oExcel.Workbooks.Open(filename)

        'Display the file in Excel
        oExcel.Visible = True

    End Sub
    ''' <summary>
    ''' Calls sp_gettestdates1 with the date range as yyyy-MM-dd strings and the user prefix. The
    ''' first column of each returned row becomes a control centre item.
    ''' </summary>
    Private Sub gettestdates1(ByVal user)
        Dim da
        Dim cmd As SqlCommand
        Dim rs As DataTable = New DataTable
        Dim param
        Dim param1
        Dim param2
        Dim i As Int16
        cmd = New SqlCommand("sp_gettestdates1")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()
        param = New SqlParameter("@td1", SqlDbType.VarChar, 10)
        param.Direction = ParameterDirection.Input
        param.Value = Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd")
        cmd.Parameters.Add(param)
        param1 = New SqlParameter("@td2", SqlDbType.VarChar, 10)
        param1.Direction = ParameterDirection.Input
        param1.Value = Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd")
        cmd.Parameters.Add(param1)
        param2 = New SqlParameter("@user", SqlDbType.VarChar, 50)
        param2.Direction = ParameterDirection.Input
        param2.Value = user
        cmd.Parameters.Add(param2)
        ' The list is cleared before the query, so a failed query leaves it empty.
        clcontrolcentre.Items.Clear()
        da = New SqlDataAdapter(cmd)
        cmd.Connection = openconnection()
        Try
            da.Fill(rs)
            For i = 0 To rs.Rows.Count - 1
                clcontrolcentre.Items.Add(rs.Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox("Error in finding controlcentres")
        End Try
        newreg.CloseConnection(cmd.Connection)
    End Sub
    ''' <summary>
    ''' Same date-range query as gettestdates2, but it calls sp_gettestdates.
    ''' </summary>
    Private Sub gettestdates()
        Dim da
        Dim cmd As SqlCommand
        Dim rs As DataTable = New DataTable
        Dim param
        Dim param1
        Dim i As Int16
        cmd = New SqlCommand("sp_gettestdates")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()
        param = New SqlParameter("@td1", SqlDbType.VarChar, 10)
        param.Direction = ParameterDirection.Input
        param.Value = Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd")
        cmd.Parameters.Add(param)
        param1 = New SqlParameter("@td2", SqlDbType.VarChar, 10)
        param1.Direction = ParameterDirection.Input
        param1.Value = Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd")
        cmd.Parameters.Add(param1)
        cltestdate.Items.Clear()
        da = New SqlDataAdapter(cmd)
        cmd.Connection = openconnection()
        Try
            da.Fill(rs)
            For i = 0 To rs.Rows.Count - 1
                cltestdate.Items.Add(rs.Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox("Error in finding testdates")
        End Try
        newreg.CloseConnection(cmd.Connection)
    End Sub
    ''' <summary>
    ''' Calls sp_gettestdate2 for the picker range and replaces cltestdate's items with the first
    ''' column of each row.
    ''' </summary>
    Private Sub gettestdates2()
        Dim da
        Dim cmd As SqlCommand
        Dim rs As DataTable = New DataTable
        Dim param
        Dim param1
        Dim i As Int16
        cmd = New SqlCommand("sp_gettestdate2")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()
        param = New SqlParameter("@td1", SqlDbType.VarChar, 10)
        param.Direction = ParameterDirection.Input
        param.Value = Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd")
        cmd.Parameters.Add(param)
        param1 = New SqlParameter("@td2", SqlDbType.VarChar, 10)
        param1.Direction = ParameterDirection.Input
        param1.Value = Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd")
        cmd.Parameters.Add(param1)
        cltestdate.Items.Clear()
        da = New SqlDataAdapter(cmd)
        cmd.Connection = openconnection()
        Try
            da.Fill(rs)
            For i = 0 To rs.Rows.Count - 1
                cltestdate.Items.Add(rs.Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox("Error in finding testdates")
        End Try
        newreg.CloseConnection(cmd.Connection)
    End Sub
    ''' <summary>
    ''' A failed Open is swallowed and the unopened connection is still returned, so the error shows
    ''' up later inside the caller's Fill and its message box.
    ''' </summary>
    Private Function openconnection() As SqlConnection
        Dim cn As SqlConnection
        cn = New SqlConnection(CN3)
        Try
            cn.Open()
        Catch ex As Exception
        End Try

        Return cn
    End Function
    ''' <summary>
    ''' cc is the comma-joined control centre codes (hence VarChar 2000), and td is a yyyy-MM-dd
    ''' date. On success the result table is bound directly to dgdetails.
    ''' </summary>
    Private Sub getvisitorlog(ByVal td, ByVal cc)
        Dim da
        Dim cmd As SqlCommand
        Dim rs As DataTable = New DataTable
        Dim param
        Dim param1

        cmd = New SqlCommand("sp_getvisitorlog")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()
        param = New SqlParameter("@controlcentre", SqlDbType.VarChar, 2000)
        param.Direction = ParameterDirection.Input
        param.Value = cc
        cmd.Parameters.Add(param)
        param1 = New SqlParameter("@testdate", SqlDbType.VarChar, 10)
        param1.Direction = ParameterDirection.Input
        param1.Value = td
        cmd.Parameters.Add(param1)
        da = New SqlDataAdapter(cmd)
        cmd.Connection = openconnection()
        Try
            da.Fill(rs)
            dgdetails.DataSource = rs
        Catch ex As Exception
            MsgBox("Error in finding testdates")
        End Try
        newreg.CloseConnection(cmd.Connection)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Export is enabled before the checks below, so it stays enabled even when validation
        ' exits early.
        Button5.Enabled = True
        Dim ttd As Object = ""
        Dim cc As Object = ""
        Dim i As Int16
        ' The old grid is cleared first, so a failed or rejected query leaves no stale rows.
        dgdetails.DataSource = Nothing
        dgdetails.Refresh()
        If cltestdate.CheckedItems.Count = 1 Then
            ' The checked item text is parsed with the current culture and reformatted to
            ' yyyy-MM-dd to match the @testdate parameter.
            Dim Indate As DateTime = Convert.ToDateTime(cltestdate.CheckedItems(0).ToString())
            ttd = Indate.ToString("yyyy-MM-dd")
        Else
            MsgBox("Select only one testdate")
            Exit Sub
        End If
        If clcontrolcentre.CheckedItems.Count > 0 Then
            For i = 0 To clcontrolcentre.CheckedItems.Count - 1
                ' Each checked control centre contributes its first two characters plus a comma,
                ' so "01 North" and "02 South" give "01,02,". An item shorter than two characters
                ' makes Substring throw.
                cc = cc & clcontrolcentre.CheckedItems(i).ToString.Substring(0, 2) & ","
            Next
        Else
            MsgBox("Select atleast one control centre")
            Exit Sub
        End If
        getvisitorlog(ttd, cc)
    End Sub

    ''' <summary>
    ''' Only the test date list is refreshed here; the control centre list keeps the range it was
    ''' loaded with at startup.
    ''' </summary>
    Private Sub DateTimePicker2_LostFocus(sender As Object, e As System.EventArgs) Handles DateTimePicker2.LostFocus
        gettestdates2()
    End Sub

    Private Sub DateTimePicker1_LostFocus(sender As Object, e As System.EventArgs) Handles DateTimePicker1.LostFocus
        gettestdates2()
    End Sub
End Class
