' On submit, runs a stored procedure for the chosen date range, loads its result into the shared
' DataSet, then writes that table into a new one-sheet Excel workbook. GenerateExcel depends on
' cmdSubmit_Click having filled dsMaster first. The workbook is saved to the path from settings
' before Excel is shown, and a failed save is passed back to the submit handler.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Public Class StaffShiftTime
    Dim cmd As SqlCommand
    Dim dsMaster As New DataSet
    Dim da As New SqlDataAdapter
    Dim sqlCon As SqlConnection

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' Both date pickers must have text; otherwise the click does nothing.
        If Calendar1.Text <> "" And Calendar2.Text <> "" Then

            Try
                sqlCon = New SqlConnection(CN1)
                cmd = New SqlCommand("sp_TimeTable_Monthly", sqlCon)
                cmd.CommandType = CommandType.StoredProcedure
                ' Both dates are sent as text in year-month-day form, not as date values.
                cmd.Parameters.AddWithValue("@StartDate", Format(Calendar1.Value, "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("@EndDate", Format(Calendar2.Value, "yyyy-MM-dd"))

                sqlCon.Open()
                da.SelectCommand = cmd
                ' Clearing first keeps rows from an earlier submit out of this result.
                dsMaster.Clear()
                da.Fill(dsMaster, "Tab1")

                ' GenerateExcel reads Tables(0), which is the "Tab1" table filled just above.
                GenerateExcel()

            Catch ex As Exception
                ' Errors from the query and save errors rethrown by GenerateExcel both end up in
                ' this message box.
                MsgBox("Exc:" & ex.Message.ToString)
            Finally
                sqlCon.Close()
                cmd.Dispose()
                da.Dispose()
                dsMaster.Dispose()
            End Try
        End If
    End Sub
    Dim filename As String
    Private Sub GenerateExcel()
        Dim objexcel As New Microsoft.Office.Interop.Excel.Application
        With objexcel
            .SheetsInNewWorkbook = 1
            .Workbooks.Add()
            .Worksheets(1).Select()

            Dim iColumn As Integer = 1
            ' Row 1 holds the column names, and the whole row is made bold.
            For c As Integer = 0 To dsMaster.Tables(0).Columns.Count - 1
                .Cells(1, iColumn).value = dsMaster.Tables(0).Columns(c).ColumnName
                .Cells(1, iColumn).EntireRow.Font.Bold = True
                iColumn += 1
            Next

            Dim iRow As Integer = 2
            Dim iColumni As Integer = 1
            'loop (contine to loop) until all the columns
            For i As Integer = 0 To dsMaster.Tables(0).Columns.Count - 1
                'for each column, loop until all the rows have been entered
                ProgressBar1.Visible = True
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = dsMaster.Tables(0).Rows.Count
                ProgressBar1.Value = 0
                iRow = 2
                For ii As Integer = 0 To dsMaster.Tables(0).Rows.Count - 1
                    ' Table row ii goes to sheet row ii + 2, just under the header row.
                    .Cells(iRow, iColumni).Value = dsMaster.Tables(0).Rows(ii).ItemArray(i)
                    iRow = iRow + 1
                    ProgressBar1.Value += 1

                Next

                'increment column number by one
                iColumni = iColumni + 1


            Next

            filename = My.Settings.StaffIOFile
            ' The file is saved to the path of the StaffIOFile setting before Excel is made visible.
            Try
                ' If the save fails, Excel closes without prompts, the bar is hidden and the error
                ' is rethrown.
                .ActiveCell.Worksheet.SaveAs(filename)
            Catch
                .DisplayAlerts = False
                .Quit()
                ProgressBar1.Visible = False
                Throw
            End Try

            ProgressBar1.Visible = False

            MsgBox("Your Excel file is ready to view")

            ' Excel is only made visible after a successful save.
            .Visible = True
        End With
    End Sub

    Private Sub StaffShiftTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProgressBar1.Visible = False
    End Sub
End Class
