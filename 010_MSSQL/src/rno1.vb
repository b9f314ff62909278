' Exports rows of the regnoupdate table to an Excel workbook, filtered by the exam names the user
' picks and by whether the registration number is empty, filled or either. Loading the form checks
' the user's RNO right and fills the exam list. Leaving the list builds the examname OR-filter in
' a shared field. The checkboxes are kept mutually exclusive. The export button then combines that
' filter with the checkbox choice, fills the DataSet and writes it cell by cell into Excel before
' saving.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop
Imports excelapp = Microsoft.Office.Interop.Excel.ApplicationClass
Imports excelWBk = Microsoft.Office.Interop.Excel.Workbook
Imports excelWSht = Microsoft.Office.Interop.Excel.Worksheet
Public Class rno1
    Inherits System.Windows.Forms.Form
    Private ds As New DataSet
    Private da As New SqlDataAdapter
    Private examname As String
    Private arr As Array
    Private sqlst As String
    Dim j As Integer
    Dim strFileName As String
    Dim strFN As String
    Dim connString As String = ""
    Dim connString1 As String = ""
    Private Sub rno1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        connString1 = CN5
        connString = CN14
        Change_Resolution(Me, True)
        Dim useri As Object
        ' The first five characters of Form1.regby are used as the user id, so that text needs at
        ' least five characters or Substring throws.
        useri = Form1.regby.Text.Substring(0, 5)
        Dim cnn1 As SqlConnection
        cnn1 = New SqlConnection
        cnn1.ConnectionString = connString1
        Dim cmd1 As Object
        Dim rdr1 As SqlDataReader
        Dim sql1 As String
        sql1 = "SELECT applicablecent FROM Security where rights='RNO' AND Userid=@userid"
        cmd1 = New SqlCommand(sql1, cnn1)
        cmd1.Parameters.AddWithValue("@userid", useri)
        cnn1.Open()
        rdr1 = cmd1.ExecuteReader
        rdr1.Read()
        Try
            ' If Read found no Security row for this user, reading column 0 throws, which is
            ' treated as lacking the right. Finally still closes the reader and connection before
            ' Exit Sub leaves.
            Dim chk As Object = rdr1(0).ToString()
        Catch ex As Exception
            MsgBox("Sorry! You do not have the right to execute this option")
            Exit Sub
        Finally
            rdr1.Close()
            cnn1.Close()
        End Try

        Dim cnn As SqlConnection
        cnn = New SqlConnection
        cnn.ConnectionString = connString
        Dim cmd As Object
        Dim rdr As SqlDataReader
        Dim sql As String
        sql = "select distinct examname from regnoupdate"
        cmd = New SqlCommand(sql, cnn)
        cnn.Open()
        rdr = cmd.ExecuteReader
        While rdr.Read
            ListBox1.Items.Add(rdr(0).ToString)
        End While
        ' MultiExtended allows several exam names to be chosen at once, which ListBox1_LostFocus
        ' joins with OR.
        ListBox1.SelectionMode = SelectionMode.MultiExtended
        cnn.Close()
        cnn = Nothing
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Dim comm As New SqlCommand
        Dim cnn As New SqlConnection
        cnn.ConnectionString = connString
        If ListBox1.SelectedItems.Count = 0 Then
            MsgBox("Please select atleast one Exam Name")
            ListBox1.Focus()
            Exit Sub
        Else
        End If

        ' examname is built only in ListBox1_LostFocus, so this test depends on that handler
        ' having run after the latest selection.
        If examname <> "" And (chk1.Checked = True Or chk2.Checked = True Or chk3.Checked = True) Then
            ' The CheckedChanged handlers allow at most one box checked, so once the outer test
            ' passes exactly one branch sets sqlst.
            If chk1.Checked = True And chk2.Checked = False And chk3.Checked = False Then
                sqlst = "Select * from Regnoupdate where (regno IS NULL or regno='') AND (" & examname & ")"
            ElseIf chk1.Checked = False And chk2.Checked = True And chk3.Checked = False Then
                sqlst = "Select * from Regnoupdate where (regno IS NOT NULL AND regno<>'') AND (" & examname & ")"
            ElseIf chk1.Checked = False And chk2.Checked = False And chk3.Checked = True Then
                sqlst = "Select * from Regnoupdate where (" & examname & ")"
            End If
        Else
            MsgBox("Please select a Registration No Checkbox (Null/Not Null/Both)")
            Exit Sub
        End If
        comm = New SqlCommand(sqlst, cnn)
        da = New SqlDataAdapter
        da.SelectCommand = comm
        ds.Clear()
        ' Reset drops the previous table and its columns, so Fill recreates Tables(0) with the
        ' schema of this query.
        ds.Reset()
        da.Fill(ds, "Regnoupdate")
        Dim dt As New DataTable

        For Cols As Integer = 0 To ds.Tables(0).Columns.Count - 1
            dt.Columns.Add(ds.Tables(0).Columns(Cols).ColumnName)
        Next

        Dim dr1 As DataRow

        For l As Integer = 0 To ds.Tables(0).Rows.Count - 1
            dr1 = Nothing
            dr1 = dt.NewRow()
            For m As Integer = 0 To ds.Tables(0).Columns.Count - 1
                dr1(m) = "" & "'" & "" & ds.Tables(0).Rows(l).ItemArray(m)
            Next
            dt.Rows.Add(dr1)
        Next

        Dim appEXL As New excelapp
        Dim wb As excelWBk = appEXL.Workbooks.Add
        Dim ws As excelWSht = wb.ActiveSheet
        Dim dtM As DataTable
        dtM = ds.Tables(0)
        Dim col As DataColumn
        Dim row As DataRow
        Dim colIdx As Int32
        Dim rwIdx As Int32
        colIdx = 0
        rwIdx = 0


        ' Excel cells are 1-based: headers go in row 1 and colIdx counts from 1 to the column
        ' count.
        For Each col In dtM.Columns
            colIdx = colIdx + 1
            appEXL.Cells(1, colIdx) = col.ColumnName
            appEXL.Rows(1, System.Reflection.Missing.Value).Font.Bold = True
        Next

        For Each row In dtM.Rows
            rwIdx = rwIdx + 1
            colIdx = 0
            For Each col In dtM.Columns
                colIdx = colIdx + 1
                ' The leading apostrophe makes Excel store each value as text, so a value such as
                ' 00123 keeps its zeros. Data rows are shifted down by one, so the first row
                ' (rwIdx 1) lands in sheet row 2.
                appEXL.Cells(rwIdx + 1, colIdx) = "" & "'" & "" & row.Item(col.ColumnName)
            Next
        Next

        ws.Columns.AutoFit()

        'Make a filestream to check that file is not in use by some other process.

        Dim blnFileOpen As Boolean = False

        Dim saveFileDialog1 As SaveFileDialog
        ' The save dialog belongs to the exportmailid form, not this one.
        saveFileDialog1 = exportmailid.SaveFileDialog1

        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            strFileName = saveFileDialog1.FileName
            strFN = System.IO.Path.GetFileName(strFileName)
            Try
                ' Opening an existing file for writing throws when another process holds it, and
                ' that exception is what sets blnFileOpen.
                If System.IO.File.Exists(strFileName) Then
                    Dim fileTemp As System.IO.FileStream
                    fileTemp = System.IO.File.OpenWrite(strFileName)
                    fileTemp.Close()
                End If
            Catch ex As Exception
                blnFileOpen = True
            End Try
            If blnFileOpen Then
                MsgBox("The file " & strFN & " is in use by another process. Please close it and try again")
            Else
                If System.IO.File.Exists(strFileName) Then
                    ' The existing file is deleted first so SaveAs writes to a free path.
                    System.IO.File.Delete(strFileName)
                End If
                wb.SaveAs(strFileName)
                ' The saved file is opened again so the user sees it under its new name.
                appEXL.Workbooks.Open(Filename:=strFileName)
                appEXL.Visible = True
                MsgBox("You have successfully exported under the FileName: " & strFN & ".Click OK to view your exported data")
            End If
        End If
        saveFileDialog1 = Nothing

        ' Excel is shown even when the dialog was cancelled, leaving the unsaved workbook open.
        appEXL.Visible = True
    End Sub

    Private Sub ListBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.LostFocus
        ' With no selection, examname keeps whatever filter it last held.
        If ListBox1.SelectedItems.Count >= 1 Then
            ' j is the form-level field, reused here as the loop counter.
            For j = 0 To ListBox1.SelectedItems.Count - 1
                If ListBox1.SelectedItems.Count > 1 Then
                    If j = 0 Then
                        ' Quotes inside a name are doubled for the SQL literal. Choosing A and
                        ' O'Neil gives examname='A' OR examname='O''Neil'.
                        examname = "" & "examname='" & "" & Replace(CStr(ListBox1.SelectedItems(j)), "'", "''") & "'"
                    Else
                        examname = "" & examname & " OR " & "examname='" & "" & Replace(CStr(ListBox1.SelectedItems(j)), "'", "''") & "'"
                    End If
                ElseIf ListBox1.SelectedItems.Count = 1 Then
                    examname = "" & "examname='" & "" & Replace(CStr(ListBox1.SelectedItems(j)), "'", "''") & "'"
                End If
            Next
        Else


        End If

    End Sub


    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged


    End Sub

    Private Sub chk1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1.CheckedChanged
        ' Checking one box clears the other two. Unchecking changes nothing, so all three can end
        ' up clear, which cmdExport_Click rejects.
        If chk1.Checked Then
            chk3.Checked = False
            chk2.Checked = False
        End If
    End Sub

    Private Sub chk2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk2.CheckedChanged
        If chk2.Checked Then
            chk1.Checked = False
            chk3.Checked = False
        End If
    End Sub

    Private Sub chk3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk3.CheckedChanged
        If chk3.Checked Then
            chk1.Checked = False
            chk2.Checked = False
        End If
    End Sub

    Private Sub rno1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    Private Sub Label85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label85.Click

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    Private Sub rno1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Height + 6 - Height is 6, so the button stays 80 pixels in from the right edge and 6
        ' from the top.
        Button21.Location = New Point(Me.Width - 80, Me.Height + 6 - Me.Height)
    End Sub
End Class
