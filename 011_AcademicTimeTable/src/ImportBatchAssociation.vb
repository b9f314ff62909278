' Imports the rows of an Excel workbook's first sheet into the BatchAssociation table. Loading the
' form hides the progress controls, and the browse button fills the file-name box. Submit reads
' the sheet through the Jet OLE DB provider into a DataSet and closes the connection. It then
' builds one INSERT per row and hands it to Mod1.mastersql, advancing the progress bar and
' percentage label as it goes.
Imports System.Data.OleDb
Imports System
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Public Class ImportBatchAssociation

    Private Sub ImportBatch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainModule.Change_Resolution(Me, True) ''' 1024*768 ''' 
        ' Progress controls stay hidden until a sheet has been read successfully.
        ProgressBar1.Visible = False
        lblPercent.Visible = False
        lblP.Visible = False
        lblPercent.Text = ""
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim dlgOpen As New OpenFileDialog()
        dlgOpen.Title = "Select an Excel File"
        dlgOpen.Filter = "Excel files (*.xls)|*.xls|All files (*.*)|*.*"
        If dlgOpen.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = dlgOpen.FileName
        End If
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim ds As New DataSet()
        Dim cn As New OleDbConnection()
        Dim da As New OleDbDataAdapter()
        Dim cb As New OleDbCommandBuilder()
        Dim cr As Integer
        Dim cmd As New OleDbCommand()

        Dim strsql As String

        If txtFileName.Text <> "" Then
            Dim cn1 As New SqlConnection()
            ' The loop keeps only the last segment after the final backslash, so the Data Source
            ' below receives the bare file name rather than the full selected path.
            Dim fn As Array = Split(txtFileName.Text, "\")
            Dim i1 As Integer
            Dim filename As String
            For i1 = 0 To fn.Length - 1
                If i1 = fn.Length - 1 Then
                    filename = fn(i1)
                End If
            Next
            ' HDR=Yes treats the sheet's first row as column headers, so that row is not imported;
            ' IMEX=1 reads mixed-type columns as text.
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filename & ";Extended Properties=""Excel 8.0;HDR=Yes;IMEX=1"""
            cn.Open()

            Try
                cmd = New OleDbCommand("Select * from [sheet1$]", cn)
                da.SelectCommand = cmd
                ds.Clear()
                ' Any failure of this query is reported with its own error message.
                da.Fill(ds, "sheet1")
            Catch ex As Exception
                MessageBox.Show(" Could not read sheet1: " & ex.Message)
                Exit Sub
            Finally
                ' The connection is closed whether or not the fill succeeds; everything after this
                ' works only on the in-memory DataSet.
                cn.Close()
            End Try
            ProgressBar1.Visible = True
            lblPercent.Visible = True
            lblP.Visible = True
            ProgressBar1.Minimum = 0
            ' Maximum equals the row count; with zero rows the loop below never runs, so the
            ' percentage division never sees a zero maximum.
            ProgressBar1.Maximum = ds.Tables(0).Rows.Count()
            ProgressBar1.Value = 0

            strsql = ""
            If ds.Tables(0).Rows.Count() > 0 Then
                Dim cnt_row, cnt_column As Integer

                For cnt_row = 0 To ds.Tables(0).Rows.Count() - 1
                    For cnt_column = 0 To ds.Tables(0).Columns.Count() - 1
                        ' Columns are taken by position and must follow the insert's column order;
                        ' the third column (index 2) maps to enddate and is written as yyyy-MM-dd
                        ' unless it is null.
                        If cnt_column = 2 And Not IsDBNull(ds.Tables(0).Rows(cnt_row).Item(cnt_column)) Then
                            strsql = strsql & "'" & Format(ds.Tables(0).Rows(cnt_row).Item(cnt_column), "yyyy-MM-dd") & "',"
                        Else
                            ' Single quotes are doubled so a value such as O'Neil becomes
                            ' 'O''Neil' inside the literal; null cells become empty strings.
                            strsql = strsql & "'" & Replace(ds.Tables(0).Rows(cnt_row).Item(cnt_column).ToString(), "'", "''") & "',"
                        End If
                    Next
                    ' Mid drops the trailing comma left by the last column.
                    strsql = "Insert into BatchAssociation(eno,batchcode,enddate,reason,cstudy) Values(" & Mid(strsql, 1, Len(strsql) - 1) & ")"
                    Mod1.mastersql(strsql, "BatchAssociation")
                    strsql = ""
                    ProgressBar1.Value = ProgressBar1.Value + 1
                    ' The percentage is truncated, so 3 of 8 rows gives Int(37.5) = 37.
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

    Private Sub ImportBatchAssociation_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Background drawing is handed to the shared module on every repaint.
        MainModule.formback(Me, e)
    End Sub
End Class
