' Lets a user filter NEFT records by date range, one status option and a set of checked accounts,
' show them in a grid, and export the grid to an Excel workbook. On load the form draws a gray
' frame from the primary screen's size, presets the date pickers and fills the account checklist.
' Every query goes through getdata, which runs a stored procedure on a connection from
' OpenConnection and returns a DataTable. Export runs through ToCsV, which writes a workbook
' through Excel interop rather than a CSV file.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Color
Imports System.IO
Imports System.Data.Sqlclient


Public Class NEFTcontrol
    Public CN1 = My.Settings.AgentConnectionString
    ''' <summary>
    ''' Sizes Panel1 and Panel3 as 5-pixel strips the full height of the first screen, and Panel2
    ''' and Panel4 as 5-pixel strips its full width, so together they frame the form.
    ''' </summary>
    Private Sub adjustscreen()
        Dim ht, wid As Object
        Dim scrns() As Screen = System.Windows.Forms.Screen.AllScreens
        ht = scrns(0).Bounds.Height
        wid = scrns(0).Bounds.Width
        Dim bgcolor As Object = Color.Gainsboro
        Dim fcolor As Object = Color.FromArgb(206, 0, 0)

        Panel1.Size = New Size(5, ht)
        Panel1.BackColor = bgcolor
        Panel2.Size = New Size(wid, 5)
        Panel2.BackColor = bgcolor
        Panel3.Size = New Size(5, ht)
        Panel3.BackColor = bgcolor
        Panel4.Size = New Size(wid, 5)
        Panel4.BackColor = bgcolor
        Panel5.BackColor = FromArgb(255, 255, 255)
        Panel5.ForeColor = FromArgb(0, 0, 0)

        ltitle.Text = "NEFT Control Screen"


    End Sub


    Private Sub NEFTcontrol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        adjustscreen()

        ' The default range starts 15 days back. Both pickers are capped at today, so no future
        ' date can be chosen.
        DateTimePicker1.Value = DateAdd(DateInterval.Day, -15, Today)
        DateTimePicker1.MaxDate = Today
        DateTimePicker2.MaxDate = Today

        Dim i As Int16


        Dim param() As SqlClient.SqlParameter = {}
        Dim dt As New DataTable
        ' Runs with no parameters. Each row's first column becomes one checklist entry, and
        ' Button1 later uses the text before its first space as the account code.
        dt = getdata("sp_getNEFTaccount", param)
        clac.Items.Clear()

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                clac.Items.Add(dt.Rows(i).Item(0).ToString)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Each supplied parameter is added to a stored-procedure command. Any exception during Fill is
    ''' caught and replaced by a one-column "desc" table with one row holding the error text.
    ''' Callers that only count rows will therefore show an error as one record.
    ''' </summary>
    Function getdata(ByVal spname As String, ByRef param() As Object) As DataTable
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand(spname)
        cmd.CommandType = CommandType.StoredProcedure
        If (Not IsNothing(param)) Then
            For Each p As SqlClient.SqlParameter In param
                cmd.Parameters.Add(p)
            Next
        End If

        Dim da As Object = New SqlClient.SqlDataAdapter(cmd)
        ' Errors from OpenConnection are swallowed, so the connection may still be closed here.
        ' SqlDataAdapter.Fill opens a closed connection itself, so a connection failure surfaces
        ' inside the Try as the error row.
        cmd.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add(New Object() {"Error " & ex.ToString})
        End Try
        newreg.CloseConnection(cmd.Connection)
        Return dt
    End Function


    Function OpenConnection() As SqlClient.SqlConnection
        Dim Cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CN1)
        Try
            Cn.Open()
        Catch ex As Exception
        End Try
        Return Cn
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        dgschol1.DataSource = Nothing
        dgschol1.Refresh()
        dgschol1.ReadOnly = True
        Label5.Text = ""

        ' The declared bound of 3 gives four slots, indexes 0 through 3.
        Dim param(3) As SqlClient.SqlParameter
        Dim i As Int16
        param(0) = New SqlClient.SqlParameter("@date1", SqlDbType.VarChar, 10)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = Convert.ToDateTime(DateTimePicker1.Text).ToString("yyyy-MM-dd")

        param(1) = New SqlClient.SqlParameter("@date2", SqlDbType.VarChar, 10)
        param(1).Direction = ParameterDirection.Input
        param(1).Value = Convert.ToDateTime(DateTimePicker2.Text).ToString("yyyy-MM-dd")

        param(2) = New SqlClient.SqlParameter("@option", SqlDbType.VarChar, 10)
        param(2).Direction = ParameterDirection.Input
        ' Each radio button maps to an option code from 1 to 6. If none is checked, @option is
        ' left without a value.
        If rbac.Checked = True Then
            param(2).Value = 1
        ElseIf rbvalid.Checked = True Then
            param(2).Value = 2
        ElseIf rbcnfm.Checked = True Then
            param(2).Value = 3
        ElseIf rbsuccess.Checked = True Then
            param(2).Value = 4
        ElseIf rbunsuccess.Checked = True Then
            param(2).Value = 5
        ElseIf rbunattempt.Checked = True Then
            param(2).Value = 6
        End If

        ' A size of -1 declares varchar(max), because the account list has no fixed length.
        param(3) = New SqlClient.SqlParameter("@acs", SqlDbType.VarChar, -1)
        param(3).Direction = ParameterDirection.Input

        ' Builds a comma-terminated list of codes. Checked items "1001 Main" and "2002 Other" give
        ' "1001,2002,".
        Dim astr As Object = ""
        For i = 0 To clac.CheckedItems.Count - 1 Step 1
            astr = astr & clac.CheckedItems(i).ToString.Substring(0, InStr(clac.CheckedItems(i).ToString, " ") - 1) & ","
        Next
        param(3).Value = astr
        Label5.Text = ""

        Dim dt As New DataTable
        dt = getdata("sp_getNEFTdata", param)
        If dt.Rows.Count > 0 Then
            dgschol1.DataSource = dt
            dgschol1.Refresh()
            Label5.Text = "Displaying " & dt.Rows.Count & " records."
        Else
            Label5.Text = "No records found"
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim path As String = System.IO.Path.GetTempPath
        path = Replace(path, "file:\", "")

        path = path & "\export.xls"
        Dim svf As Object = New SaveFileDialog
        svf.Filter = "Excel Documents (*.xlsx)|*.xlsx"
        svf.FileName = "export.xlsx"
        ' The export runs only when the dialog returns OK.
        If svf.ShowDialog = Windows.Forms.DialogResult.OK Then
            ToCsV(dgschol1, svf.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Puts the headers in row 1 in bold and the grid rows from row 2 down. Each cell gets a
    ''' leading apostrophe so Excel keeps the value as text, for example "00123" stays "00123".
    ''' </summary>
    Private Sub ToCsV(ByRef dGV As DataGridView, ByVal filename As String)

        ' export header data
        Dim xlexcel As New Excel.ApplicationClass
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet

        xlWorkBook = xlexcel.Workbooks.Add

        xlWorkSheet = xlWorkBook.ActiveSheet
        xlWorkSheet.Activate()

        Dim c As Integer = 0
        Dim i As Object = 0
        For Each dc As DataGridViewColumn In dGV.Columns
            c = c + 1
            xlexcel.Cells(1, c) = dc.HeaderText
            xlexcel.Rows(1).Font.Bold = True
        Next
        For i = 0 To dGV.RowCount - 1 Step 1
            c = 0
            For Each dc As DataGridViewColumn In dGV.Columns
                c = c + 1
                ' dGV.Item takes the column first, then the row, and columns are 1-based in Excel
                ' but 0-based in the grid.
                xlexcel.Cells(i + 2, c) = "'" & dGV.Item(c - 1, i).Value
            Next dc
        Next
        xlWorkSheet.Columns.AutoFit()
        Dim b As Boolean = False
        ' Opening the file for writing checks that the path can be written. On failure the user
        ' sees the message, the workbook closes unsaved, Excel quits, and nothing is saved.
        Try
            Dim fs As FileStream = IO.File.OpenWrite(filename)
            fs.Close()
        Catch ex As Exception
            b = False
            MsgBox(ex.Message)
            xlWorkBook.Close(False)
            xlexcel.Quit()
            Exit Sub
        End Try
        ' File.OpenWrite creates the file if it is missing, so a file always exists here. It is
        ' deleted before SaveAs writes the new one.
        If IO.File.Exists(filename) = True Then
            System.IO.File.Delete(filename)
        End If
        ' After saving, the file is reopened and Excel is made visible for the user.
        xlWorkBook.SaveAs(filename)
        xlexcel.Workbooks.Open(filename)
        xlexcel.Visible = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
