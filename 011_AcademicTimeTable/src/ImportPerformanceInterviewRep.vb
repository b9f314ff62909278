''' <summary>
''' Imports rows from the first worksheet of a chosen Excel workbook into the PerformIntRep table
''' while showing progress. The browse button fills the file-name box, and the import handler reads
''' that box. The import handler loads the sheet through Jet OLE DB into a DataSet, then builds one
''' INSERT statement per row and passes it to mastersql. The progress bar and percentage labels stay
''' hidden until rows are read and are hidden again after a successful run.
''' </summary>
Public Class ImportPerformanceInterviewRep

    Private Sub ImportPerformanceInterviewRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        ProgressBar1.Visible = False
        lblPercent.Visible = False
        lblP.Visible = False
        lblPercent.Text = ""
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        If txtFileName.Text <> "" Then

            Dim sfilen As String
            Dim ds As New DataSet
            Dim cn As OleDb.OleDbConnection
            cn = New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim cmdbuild As New OleDb.OleDbCommandBuilder
            Dim cmd As New OleDb.OleDbCommand
            Dim sqlmain, std_gradeid As String
            Dim i, j As Integer
            Dim conn As New SqlClient.SqlConnection
            Dim path As Array = Split(txtFileName.Text, "\")
            ' Keeps only the text after the last backslash, so the Data Source holds a bare file
            ' name that Jet resolves against the process's current directory.
            For j = 0 To path.Length - 1
                If j = path.Length - 1 Then
                    sfilen = path(j)
                End If
            Next
            ' HDR=Yes makes the first sheet row the column headers rather than data, and IMEX=1
            ' reads mixed-type columns as text.
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sfilen & ";Extended Properties=""Excel 8.0;HDR=Yes;IMEX=1"""
            cn.Open()
            Try
                cmd = New OleDb.OleDbCommand("Select * from [sheet1$]", cn)
                da.SelectCommand = cmd
                ds.Clear()
                da.Fill(ds, "sheet1")
            Catch ex As Exception
                MessageBox.Show(" Could not read sheet1: " & ex.Message)
                Exit Sub
            Finally
                ' This also runs when the Catch block exits the Sub, so the connection is closed
                ' on both success and failure.
                cn.Close()
            End Try
            ProgressBar1.Visible = True
            lblPercent.Visible = True
            lblP.Visible = True
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = ds.Tables(0).Rows.Count
            ProgressBar1.Value = 0
            std_gradeid = ""
            If ds.Tables(0).Rows.Count > 0 Then
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    For j = 0 To ds.Tables(0).Columns.Count - 1
                        ' Only the 39th column (index 38) is formatted as yyyy-MM-dd, and only
                        ' when it is non-null; a null there falls to the Else branch and becomes
                        ' ''.
                        If j = 38 And IsDBNull(ds.Tables(0).Rows(i).Item(j)) = False Then
                            std_gradeid = std_gradeid + "'" + Replace(Format(ds.Tables(0).Rows(i).Item(j), "yyyy-MM-dd"), "'", "''") + "',"
                        Else
                            ' A null cell concatenated with "" becomes an empty string, and single
                            ' quotes are doubled, so O'B becomes 'O''B'.
                            std_gradeid = std_gradeid & "'" & Replace(ds.Tables(0).Rows(i).Item(j) & "", "'", "''") & "',"
                        End If
                    Next
                    ' Mid drops the trailing comma. Values are positional, so the sheet's column
                    ' order must match the table's column order.
                    sqlmain = "Insert into PerformIntRep Values(" + Mid(std_gradeid, 1, Len(std_gradeid) - 1) + ")"
                    mastersql(sqlmain, "PerformIntRep")
                    std_gradeid = ""
                    ProgressBar1.Value = ProgressBar1.Value + 1
                    ' Maximum is at least 1 here because rows exist. For example, after 3 of 8
                    ' rows the label shows Int(37.5) = 37.
                    lblPercent.Text = Int(ProgressBar1.Value * 100 / ProgressBar1.Maximum)
                    lblPercent.Refresh()
                Next
                MsgBox("You have successfully Imported. Thank You.")
                ProgressBar1.Visible = False
                lblPercent.Visible = False
                lblP.Visible = False
            Else

                MsgBox("Sorry, No record is found in your Excel sheet.")

            End If


        Else

            MsgBox("Please select an Excel File to be imported.")

        End If
    End Sub

    Private Sub cmdBrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrows.Click
        Dim file As New OpenFileDialog()
        file.Title = "Select an Excel File"
        file.Filter = "Excel files (*.xls)|*.xls|All files (*.*)|*.*"
        If file.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = file.FileName
        End If
    End Sub

    Private Sub ImportPerformanceInterviewRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call formback(Me, e)
    End Sub

End Class
