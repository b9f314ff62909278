' Lets the user pick a date and one of three status codes, runs the stored procedure
' sp_getresultdata with them, and shows the returned rows in a grid. Button1 builds the two
' parameters and passes them to getdata, which takes a connection from OpenConnection, fills a
' DataTable and closes the connection through newreg. Button3 asks for a file name and hands the
' grid to ToCsV, which copies it into a new Excel workbook through COM interop, saves it and shows
' it. Export copies whatever the grid holds, so a search must run first for there to be rows.
Imports System.Data.sqlclient
Imports Microsoft.Office.Interop
Imports System.IO

Public Class testexport1
    ''' <summary>
    ''' Builds a border from four 5-pixel panels sized to the first screen in Screen.AllScreens:
    ''' panels 1 and 3 run its full height, and panels 2 and 4 its full width.
    ''' </summary>
    Private Sub adjustscreen()
        Dim scnWidth, scnHeight As Object

        Dim scrns() As Screen = Screen.AllScreens
        scnHeight = scrns(0).Bounds.Height
        scnWidth = scrns(0).Bounds.Width
        Dim bodyColor As Object = Color.Gainsboro
        Dim blueColor As Object = Color.FromArgb(206, 0, 0)
        Panel1.Size = New System.Drawing.Size(5, scnHeight)
        Panel1.BackColor = bodyColor
        Panel2.Size = New System.Drawing.Size(scnWidth, 5)
        Panel2.BackColor = bodyColor
        Panel3.Size = New System.Drawing.Size(5, scnHeight)
        Panel3.BackColor = bodyColor
        Panel4.Size = New System.Drawing.Size(scnWidth, 5)
        Panel4.BackColor = bodyColor
        Panel5.BackColor = Color.FromArgb(255, 255, 255)
        Panel5.ForeColor = Color.FromArgb(0, 0, 0)
        ltitle.Text = "Test Result Export Screen"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub testexport1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        adjustscreen()

        DateTimePicker1.MinDate = DateAdd(DateInterval.Year, -2, Today)
        DateTimePicker1.MaxDate = DateAdd(DateInterval.Year, 1, Today)
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = "yyyy"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        dgschol1.DataSource = Nothing
        dgschol1.Refresh()
        dgschol1.ReadOnly = True
        Label5.Text = ""
        Dim fromdate, actualfromdate As Object
        Dim strparam() As SqlParameter
        Dim dtb As DataTable
        fromdate = ""
        ' Joins the three pickers' displayed text with hyphens in year-month-day order, so month
        ' text 03 and day text 15 give "<year>-03-15" before parsing.
        fromdate = DateTimePicker1.Text & "-" & DateTimePicker2.Text & "-" & DateTimePicker3.Text
        ' An upper bound of 1 creates room for exactly two parameters.
        strparam = New SqlClient.SqlParameter(1) {}
        strparam(0) = New SqlClient.SqlParameter("@testdate", SqlDbType.VarChar, 10)
        strparam(0).Direction = ParameterDirection.Input
        ' A day the chosen month lacks, such as 31 with month 02, fails to parse and stops the search.
        ' Otherwise the value is reformatted to exactly the 10 characters the parameter allows.
        Dim parseddate As DateTime
        If Not DateTime.TryParse(CStr(fromdate), parseddate) Then
            Label5.Text = "Invalid date"
            Exit Sub
        End If
        strparam(0).Value = parseddate.ToString("yyyy-MM-dd")
        strparam(1) = New SqlClient.SqlParameter("@status", SqlDbType.VarChar, 10)
        strparam(1).Direction = ParameterDirection.Input
        ' Only a checked button sets @status; each maps to a fixed code of at most 10 characters.
        If rbsel.Checked = True Then
            strparam(1).Value = "SEL"
        ElseIf rbns.Checked = True Then
            strparam(1).Value = "NS"
        ElseIf rbna.Checked = True Then
            strparam(1).Value = "NA"
        End If

        dtb = New DataTable
        dtb = getdata("sp_getresultdata", strparam)

        ' A failed query still comes back as a one-row table from getdata, so it is reported as
        ' one record with the error text in column desc.
        If dtb.Rows.Count > 0 Then
            dgschol1.DataSource = dtb
            dgschol1.Refresh()
            Label5.Text = "Displaying " & dtb.Rows.Count & " records."
        Else
            Label5.Text = "No records found"
        End If
    End Sub
    ''' <summary>
    ''' Adds every supplied parameter to a stored-procedure command; a Nothing array runs the
    ''' procedure without parameters. Any exception from Fill is not rethrown but becomes a single
    ''' "desc" column holding the full exception text.
    ''' </summary>
    Function getdata(ByVal spname As Object, ByRef param() As Object) As DataTable
        Dim dt As New DataTable
        Dim adp As Object
        Dim cmd As New SqlClient.SqlCommand(spname)
        cmd.CommandType = CommandType.StoredProcedure
        If Not IsNothing(param) Then
            For Each p As SqlClient.SqlParameter In param
                cmd.Parameters.Add(p)
            Next
        End If
        adp = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        Try
            adp.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmd.Connection)
        Return dt
    End Function
    ''' <summary>
    ''' Errors from Open are swallowed, so a caller can receive an unopened connection and only meet
    ''' the failure later, when it is used.
    ''' </summary>
    Function OpenConnection() As SqlConnection
        Dim conn As New SqlClient.SqlConnection(CN3)
        Try
            conn.Open()
        Catch ex As Exception
        End Try
        Return conn
    End Function
    ''' <summary>
    ''' Writes the column headers in bold in row 1 and each grid row from row 2 onward. Every value
    ''' is prefixed with an apostrophe so Excel stores it as text.
    ''' </summary>
    Private Sub ToCsV(ByRef dGV As DataGridView, ByVal filename As String)
        Dim stSaveLocation As String
        Dim excelApp As New Excel.ApplicationClass()
        Dim excelBook As Excel.Workbook = excelApp.Workbooks.Add()
        Dim excelSheet As Excel.Worksheet = excelBook.ActiveSheet()
        excelSheet.Activate()
        Dim CelLetter As String
        Dim A1 As Integer = 0
        Dim CNum As Integer = 0
        For Each c As DataGridViewColumn In dGV.Columns
            CNum += 1
            excelApp.Cells(1, CNum) = c.HeaderText
            excelApp.Rows(1).Font.Bold = True
        Next
        For A1 = 0 To dGV.RowCount - 1
            CNum = 0
            For Each c As DataGridViewColumn In dGV.Columns
                CNum += 1
                ' Grid row A1 maps to sheet row A1 + 2, so grid row 0 lands directly under the
                ' header row.
                excelApp.Cells(A1 + 2, CNum) = "'" & dGV(CNum - 1, A1).Value
            Next
        Next
        excelSheet.Columns.AutoFit()
        Dim Test As System.IO.FileStream
        Dim result As Boolean = False
        Try
            ' OpenWrite creates the file if it is missing; a failure here, such as a locked file,
            ' is swallowed.
            Test = IO.File.OpenWrite(filename)
            Test.Close()
        Catch ex As Exception
            result = False
        End Try

        ' Removes any existing file so SaveAs writes to a path that is not already taken.
        If System.IO.File.Exists(filename) = True Then
            System.IO.File.Delete(filename)
        End If

        excelBook.SaveAs(filename)

        ' The Excel instance is left running and visible with the saved file open for the user.
        excelApp.Workbooks.Open(filename)
        excelApp.Visible = True
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim sTempFileName As String
        sTempFileName = System.IO.Path.GetTempPath
        sTempFileName = Replace(sTempFileName, "file:\", "")
        sTempFileName = sTempFileName + "\TestResult.xls"

        Dim sfd As Object
        sfd = New SaveFileDialog
        sfd.Filter = "Excel Documents (*.xlsx)|*.xlsx"
        sfd.FileName = "TestResult.xlsx"
        ' The export runs only when the dialog returns OK.
        If sfd.ShowDialog = DialogResult.OK Then
            ToCsV(dgschol1, sfd.FileName)
        End If
    End Sub

End Class
