''' <summary>
''' Loads result rows from a stored procedure into a grid, filtered by a date built from three
''' pickers and a status chosen by radio buttons, and can write a grid's contents to a new Excel
''' workbook. Button1_Click builds two parameters and passes them to getdata, which gets a
''' connection from OpenConnection, fills a DataTable through a data adapter and hands the
''' connection to newreg.CloseConnection. A failed fill yields a one-column table holding the error
''' text, so the grid shows the error as a row. ToCsV copies headers and cell values into a
''' worksheet, checks that the target file can be opened for writing, then saves and shows the
''' workbook.
''' </summary>
Public Class Testexport

    Private Sub Testexport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        dgschol1.DataSource = Nothing
        dgschol1.Refresh()
        dgschol1.ReadOnly = True

        Dim test As Object = ""
        ' The three picker texts are joined with hyphens and parsed by Convert.ToDateTime, then
        ' reformatted as yyyy-MM-dd, which fits the 10-character parameter.
        test = DateTimePicker1.Text & "-" & DateTimePicker2.Text & "-" & DateTimePicker3.Text
        ' An upper bound of 1 gives a two-element array, indexes 0 and 1.
        Dim param As SqlClient.SqlParameter() = New SqlClient.SqlParameter(1) {}
        param(0) = New SqlClient.SqlParameter("@testdate", SqlDbType.VarChar, 10)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = Convert.ToDateTime(test).ToString("yyyy-MM-dd")
        param(1) = New SqlClient.SqlParameter("@status", SqlDbType.VarChar, 10)
        param(1).Direction = ParameterDirection.Input
        ' If no radio button is checked, @status keeps no value.
        If rbsel.Checked = True Then
            param(1).Value = ("SEL")
        ElseIf rbns.Checked = True Then
            param(1).Value = ("NS")
        ElseIf rbna.Checked = True Then
            param(1).Value = ("NA")
        End If

        Dim dt As DataTable = New DataTable()
        dt = getdata("sp_getresultdata", param)
        ' The grid is bound only when rows come back; otherwise it stays cleared from the start of
        ' the method.
        If dt.Rows.Count > 0 Then
            dgschol1.DataSource = dt
            dgschol1.Refresh()
        Else
        End If
    End Sub

    Public Function getdata(spname As Object, ByRef param As Object()) As DataTable
        Dim dt As DataTable = New DataTable()
        Dim sqlcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(spname)
        sqlcmd.CommandType = CommandType.StoredProcedure

        ' param may be Nothing for procedures that take no arguments.
        If Not IsNothing(param) Then
            For Each p As SqlClient.SqlParameter In param
                sqlcmd.Parameters.Add(p)
            Next

        End If
        Dim da As Object = New SqlClient.SqlDataAdapter(sqlcmd)
        sqlcmd.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.[GetType]("System.String"))
            dt.Rows.Add("Error " & ex.ToString())
        End Try

        newreg.CloseConnection(sqlcmd.Connection)
        Return dt
    End Function

    Public Function OpenConnection() As SqlClient.SqlConnection
        Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(m1.CN3)
        Try
            cn.Open()
        Catch ex As Exception
        End Try

        Return cn
    End Function

    Private Sub ToCsV(ByRef dGV As DataGridView, ByVal filename As String)

        ' export header data

        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet

        xlWorkBook = xlApp.Workbooks.Add
        xlWorkSheet = xlWorkBook.ActiveSheet
        xlWorkSheet.Activate()

        ' add table headers going cell by cell
        Dim dc As DataGridViewColumn
        Dim x As Integer
        Dim y As Integer
        Dim aa As Boolean
        Dim ers As System.IO.FileStream
        Dim err As Exception

        x = 0
        y = 0
        For Each dc In dGV.Columns
            x = x + 1
            ' Excel cells are 1-based, so headers fill row 1 from column 1, and data starts at row
            ' 2.
            xlApp.Cells(1, x) = dc.HeaderText
            xlWorkSheet.Rows(1).Font.Bold = True
        Next

        ' export actual data
        For y = 0 To dGV.RowCount - 1
            x = 0
            For Each dc In dGV.Columns
                x = x + 1
                ' The leading apostrophe makes Excel store each value as text.
                xlApp.Cells(y + 2, x) = "'" & dGV(x - 1, y).Value
            Next
        Next

        xlWorkSheet.Columns.AutoFit()

        'Open file
        aa = True
        Try
            ' Opening and closing at once tests that the file is not locked; on failure the
            ' workbook is closed unsaved and Excel quits.
            ers = System.IO.File.OpenWrite(filename)
            ers.Close()
        Catch err
            aa = False
            MsgBox("The selected file cannot be written. Close it in other programs and try again.")
            xlWorkBook.Close(False)
            xlApp.Quit()
            Exit Sub
        End Try

        If System.IO.File.Exists(filename) Then
            System.IO.File.Delete(filename)
        End If

        xlWorkBook.SaveAs(filename)
        ' The saved file is reopened and Excel is made visible for the user.
        xlApp.Workbooks.Open(filename)
        xlApp.Visible = True
    End Sub

End Class
