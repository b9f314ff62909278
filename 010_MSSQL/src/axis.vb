' Exports query results to Excel and fills the form with column lists and record counts for the
' axisbank and aapps tables. Each export method runs a query through an external helper and reads
' the first table of the matching dataset. It then writes a bold header row and one worksheet row
' per data row, saves the workbook to a path held in a public field and shows Excel. The load
' handler runs six queries in turn through one helper and reads the result dataset right after
' each call, so each call must stay next to its read.
Imports Microsoft.Office.Interop
Imports System.IO

Partial Public Class axis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Count of axisbank rows whose courier is not null, set in axis_Load.
    ''' </summary>
    Friend WithEvents couriercount As System.Windows.Forms.Label
    ''' <summary>
    ''' Count of axisbank rows whose registeredon is not null.
    ''' </summary>
    Friend WithEvents regcount As System.Windows.Forms.Label
    ''' <summary>
    ''' Total row count of axisbank.
    ''' </summary>
    Friend WithEvents abcount As System.Windows.Forms.Label
    ''' <summary>
    ''' Total row count of aapps.
    ''' </summary>
    Friend WithEvents cscount As System.Windows.Forms.Label
    ''' <summary>
    ''' Uppercased column names of axisbank.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Uppercased column names of aapps.
    ''' </summary>
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs the query through temppub, writes every column of dsMaster5.Tables(0), the rows it
    ''' fills, to a new Excel workbook, saves it to strFileName1 and shows Excel.
    ''' </summary>
    Public Sub exportexcel(ByVal sqlst)
        temppub(sqlst, "registration")
        Dim Success As Boolean
        Dim dt3 As New DataTable
        Dim i, j As Integer
        For i = 0 To dsMaster5.Tables(0).Columns.Count - 1
            dt3.Columns.Add(dsMaster5.Tables(0).Columns(i).ColumnName)
        Next
        Dim dr As DataRow
        For i = 0 To dsMaster5.Tables(0).Rows.Count - 1
            dr = Nothing
            dr = dt3.NewRow
            For j = 0 To dsMaster5.Tables(0).Columns.Count - 1
                dr.Item(j) = dsMaster5.Tables(0).Rows(i).ItemArray(j)
            Next
            dt3.Rows.Add(dr)
        Next
        Dim xlApp As New Excel.ApplicationClass
        Dim wBook As Excel.Workbook
        Dim wSheet As Excel.Worksheet
        wBook = xlApp.Workbooks.Add
        wSheet = wBook.ActiveSheet
        Dim dt As DataTable
        Dim dc As DataColumn
        Dim dr1 As DataRow
        Dim colIndex As Integer = 0
        Dim rowIndex As Integer = 0
        dt = dsMaster5.Tables(0)
        colIndex = 0
        rowIndex = 0
        ' Excel cells are 1-based, so the first column's header goes to cell (1, 1); row 1 is set
        ' bold once per column.
        For Each dc In dt.Columns
            colIndex += 1
            xlApp.Cells(1, colIndex) = dc.ColumnName
            xlApp.Rows(1).Font.Bold = True
        Next
        For Each dr1 In dt.Rows
            rowIndex += 1
            colIndex = 0
            For Each dc In dt.Columns
                colIndex += 1
                ' UCase makes the match case-insensitive, so a column named RegNo or regno also
                ' gets the apostrophe prefix.
                If UCase(dc.ColumnName.ToString) = "REGNO" Then
                    ' A leading apostrophe makes Excel keep REGNO as text, so leading zeros and
                    ' long digit strings are not turned into numbers. This also changes the value
                    ' in the dsMaster5 row itself.
                    dr1(dc.ColumnName) = "'" & dr1(dc.ColumnName)
                End If
                Try
                    ' Row 1 holds headers, so data starts on row 2: the first data row has
                    ' rowIndex 1 and its third column goes to cell (2, 3). A value Excel refuses
                    ' is skipped, its cell stays empty and the loop carries on.
                    xlApp.Cells(rowIndex + 1, colIndex) = dr1(dc.ColumnName)
                Catch ex As Exception

                End Try

            Next
        Next
        wSheet.Columns.AutoFit()
        Success = False
        Try
            ' OpenWrite creates the file if it does not exist, and it is closed at once; an
            ' exception here, such as one from a bad path, is caught and the steps below still
            ' run.
            Dim G As FileStream = System.IO.File.OpenWrite(strFileName1)
            G.Close()
        Catch f As Exception
            Success = False
        End Try
        ' Removing any existing file first lets SaveAs write a fresh file at that path.
        If System.IO.File.Exists(strFileName1) Then System.IO.File.Delete(strFileName1)
        wBook.SaveAs(strFileName1)
        ' The saved path is opened in the same Excel instance before the window is made visible.
        xlApp.Workbooks.Open(strFileName1)
        xlApp.Visible = True

    End Sub
    ''' <summary>
    ''' Same steps as exportexcel, but the query goes through temppub12 with "regi", the data comes
    ''' from dsMaster12.Tables(0) and the workbook is saved to strFileName2; REGNO values get the
    ''' same apostrophe prefix, written back into dsMaster12's rows.
    ''' </summary>
    Public Sub exportexcel1(ByVal sqlst)
        temppub12(sqlst, "regi")
        Dim Success As Boolean
        Dim dt3 As New DataTable
        Dim i, j As Integer
        For i = 0 To dsMaster12.Tables(0).Columns.Count - 1
            dt3.Columns.Add(dsMaster12.Tables(0).Columns(i).ColumnName)
        Next
        Dim dr As DataRow
        For i = 0 To dsMaster12.Tables(0).Rows.Count - 1
            dr = Nothing
            dr = dt3.NewRow
            For j = 0 To dsMaster12.Tables(0).Columns.Count - 1
                dr.Item(j) = dsMaster12.Tables(0).Rows(i).ItemArray(j)
            Next
            dt3.Rows.Add(dr)
        Next
        Dim xlApp As New Excel.ApplicationClass
        Dim wBook As Excel.Workbook
        Dim wSheet As Excel.Worksheet
        wBook = xlApp.Workbooks.Add
        wSheet = wBook.ActiveSheet
        Dim dt As DataTable
        Dim dc As DataColumn
        Dim dr1 As DataRow
        Dim colIndex As Integer = 0
        Dim rowIndex As Integer = 0
        dt = dsMaster12.Tables(0)
        colIndex = 0
        rowIndex = 0
        For Each dc In dt.Columns
            colIndex += 1
            xlApp.Cells(1, colIndex) = dc.ColumnName
            xlApp.Rows(1).Font.Bold = True
        Next
        For Each dr1 In dt.Rows
            rowIndex += 1
            colIndex = 0
            For Each dc In dt.Columns
                colIndex += 1
                If UCase(dc.ColumnName.ToString) = "REGNO" Then
                    dr1(dc.ColumnName) = "'" & dr1(dc.ColumnName)
                End If
                Try
                    xlApp.Cells(rowIndex + 1, colIndex) = dr1(dc.ColumnName)
                Catch ex As Exception

                End Try

            Next
        Next
        wSheet.Columns.AutoFit()
        Success = False
        Try
            Dim G As FileStream = System.IO.File.OpenWrite(strFileName2)
            G.Close()
        Catch f As Exception
            Success = False
        End Try
        If System.IO.File.Exists(strFileName2) Then System.IO.File.Delete(strFileName2)
        wBook.SaveAs(strFileName2)
        xlApp.Workbooks.Open(strFileName2)
        xlApp.Visible = True

    End Sub
    Private Sub axis_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        'axis bank
        temppub13("Select * from axisbank where formnumber='12345'", "aload") 'axisbank
        ' Clearing first stops the names from being added twice if the load code runs again.
        ListBox2.Items.Clear()
        Dim j3 As Object
        For j3 = 0 To dsMaster13.Tables(0).Columns.Count - 1
            ListBox2.Items.Add(UCase(dsMaster13.Tables(0).Columns(j3).ColumnName))
        Next j3

        ' Same column listing for aapps, read before the next temppub13 call replaces the result.
        temppub13("Select * from aapps where tregno='12345'", "aload") 'aapps
        ListBox3.Items.Clear()
        Dim j32 As Object
        For j32 = 0 To dsMaster13.Tables(0).Columns.Count - 1
            ListBox3.Items.Add(UCase(dsMaster13.Tables(0).Columns(j32).ColumnName))
        Next j32
        temppub13("Select count(*) from axisbank ", "aload") 'axisbank
        ' A count(*) query with no grouping returns one row with one column, so Rows(0).Item(0)
        ' holds the count.
        abcount.Text = dsMaster13.Tables(0).Rows(0).Item(0).ToString
        temppub13("Select count(*) from aapps ", "aload") 'aapps
        cscount.Text = dsMaster13.Tables(0).Rows(0).Item(0).ToString
        ' Rows whose registeredon is null are left out of this count.
        temppub13("Select count(*) from axisbank  where registeredon is not null", "aload") 'axisbank
        regcount.Text = dsMaster13.Tables(0).Rows(0).Item(0).ToString
        temppub13("Select count(*) from axisbank where courier is not null ", "aload") 'axisbank
        couriercount.Text = dsMaster13.Tables(0).Rows(0).Item(0).ToString
    End Sub


    ''' <summary>
    ''' Output path for exportexcel; it must be set before that method is called.
    ''' </summary>
    Public strFileName1 As String
    ''' <summary>
    ''' Output path for exportexcel1; it must be set before that method is called.
    ''' </summary>
    Public strFileName2 As String
End Class
