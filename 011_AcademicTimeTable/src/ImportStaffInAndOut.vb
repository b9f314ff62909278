' Imports staff in-and-out records from an Excel workbook into the IAO1 table. The browse button
' fills the file-name text box. The submit handler reads that name and loads all of sheet1 into a
' DataSet through the Jet OLE DB provider. It then turns each row into its own INSERT statement
' and passes it to MasterSql. A progress bar and percentage label, hidden on load, track the row
' loop.
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class ImportStaffInAndOut

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim OpenFD As New OpenFileDialog
        OpenFD.Title = "Select an Excel File"
        OpenFD.Filter = "Excel files (*.xls)|*.xls|All files (*.*)|*.*"
        ' Only an OK result updates the text box, so cancelling keeps the previous name.
        If OpenFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = OpenFD.FileName
        End If
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim myCommand As New OleDb.OleDbCommand()
        Dim myAdapter As New OleDb.OleDbDataAdapter()
        Dim myConnection As New OleDb.OleDbConnection()
        Dim sSql As String
        Dim Build As New OleDbCommandBuilder
        Dim num As Integer
        Dim i, j As Integer
        Dim dtSet As New DataSet
        Dim Arr As Array
        Dim SS As String

        If txtFileName.Text <> "" Then

            Dim SQLConnection As New SqlConnection
            ' The loop keeps only the last backslash-separated segment, so Data Source gets the
            ' bare file name; for example, C:\Data\staff.xls gives staff.xls.
            Arr = Split(txtFileName.Text, "\")
            For j = 0 To Arr.Length - 1
                If j = Arr.Length - 1 Then
                    SS = Arr(j)
                End If
            Next
            ' HDR=Yes treats the first sheet row as column names, and IMEX=1 reads mixed-type
            ' columns as text.
            myConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & SS & ";Extended Properties=""Excel 8.0;HDR=Yes;IMEX=1"""

            myConnection.Open()
            Try
                myCommand = New OleDb.OleDbCommand(("Select * from [sheet1$]"), myConnection)
                myAdapter.SelectCommand = myCommand
                dtSet.Clear()
                ' Finally closes the connection both after a successful fill and when the read
                ' fails and the handler exits early.
                myAdapter.Fill(dtSet, "sheet1")

            Catch ex As Exception
                MessageBox.Show(" Could not read sheet1: " & ex.Message)
                Exit Sub
            Finally
                myConnection.Close()
            End Try

            ProgressBar1.Visible = True
            lblPercent.Visible = True
            lblP.Visible = True

            ProgressBar1.Minimum = 0
            ' Maximum equals the row count, so the bar is full exactly after the last insert.
            ProgressBar1.Maximum = dtSet.Tables(0).Rows.Count
            ProgressBar1.Value = 0

            sSql = ""


            If dtSet.Tables(0).Rows.Count > 0 Then
                For i = 0 To dtSet.Tables(0).Rows.Count - 1
                    For num = 0 To dtSet.Tables(0).Columns.Count - 1
                        ' Columns 6 and 7 are formatted as yyyy-MM-dd dates. Every other value
                        ' becomes a string with single quotes doubled, so O'Neil becomes
                        ' 'O''Neil'.
                        If num = 6 Or num = 7 Then
                            sSql = sSql + "'" & Format(dtSet.Tables(0).Rows(i)(num), "yyyy-MM-dd") & "',"

                        Else

                            sSql = sSql + "'" & Replace(Convert.ToString(dtSet.Tables(0).Rows(i)(num)), "'", "''") & "',"

                        End If
                    Next
                    ' Mid drops the trailing comma, so 'A','O''Neil', becomes Insert into IAO1
                    ' Values('A','O''Neil'). The values are positional, so the sheet's column
                    ' order must match the table's.
                    sSql = "Insert into IAO1 Values" & "(" & Mid(sSql, 1, Len(sSql) - 1) & ")"

                    MasterSql(sSql, "IAO1")
                    ' Resetting here keeps one row's values out of the next statement.
                    sSql = ""
                    ProgressBar1.Value = ProgressBar1.Value + 1
                    ' The percentage is truncated to a whole number; the third of eight rows gives
                    ' Int(300/8) = 37.
                    lblPercent.Text = Int((ProgressBar1.Value * 100) / ProgressBar1.Maximum)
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

    Private Sub StaffInAndOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' The progress controls stay hidden until an import runs.
        ProgressBar1.Visible = False
        lblPercent.Visible = False
        lblP.Visible = False
        lblPercent.Text = ""
    End Sub
    Private Sub ImportStaffInAndOut_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        formback(Me, e)

    End Sub
End Class
