' Both methods fill a list-style control with the distinct values of one column that contain the
' text in TextBox1. The first reads sheet1 of the Excel workbook named by strFileName through the
' Jet OLE DB provider. The second builds a query on the axisbank table, passes it to m1.temppub13,
' and reads the rows from dsMaster13 under the table name tn. Date values are added in long date
' format.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.IO.File
Partial Public Class axis

    Public Function LoadTableServerax(ByVal sqlst As Object, ByVal tn As Object, ByVal dg As Object) As String
        Dim con As New OleDbConnection
        Try
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter
            Dim cb As New OleDbCommandBuilder
            Dim cmd As New OleDbCommand
            con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFileName & ";Extended Properties=""Excel 8.0;HDR=Yes"""
            con.Open()
            ' The column name goes into the SQL text, and the search text is passed as the
            ' positional ? parameter.
            cmd = New OleDbCommand("Select distinct [" & sqlst & "]  from [sheet1$] where [" & sqlst & "] like ?", con)
            ' The % on both sides makes LIKE a contains match, so "12" matches "3120".
            cmd.Parameters.AddWithValue("?", "%" & TextBox1.Text & "%")
            da.SelectCommand = cmd
            ds.Clear()
            da.Fill(ds, tn)
            ' Only the text is cleared, so new items are appended after any existing ones.
            dg.text = ""
            For i As Integer = 0 To ds.Tables(tn).rows.count - 1
                If IsDate(ds.Tables(tn).Rows(i).Item(0)) Then
                    dg.Items.Add(Format(ds.Tables(tn).Rows(i).Item(0), "long date"))
                Else
                    dg.Items.Add(ds.Tables(tn).Rows(i).Item(0))
                End If
            Next
            Return "OK"
        Catch ex As Exception
            MsgBox(ex.Message)
            Return "No"
        Finally
            con.Dispose()
        End Try
    End Function

    Public Function LoadTableServerax1(ByVal sqlst As Object, ByVal tn As Object, ByVal dg As Object) As String
        Dim searchText As String = TextBox1.Text.Replace("'", "''")
        ' Style 112 gives digits only for matching, while style 100 cut to 11 characters shows
        ' month, day and year without the time.
        If InStr(CStr(sqlst), "INSERTON") > 0 Then
            m1.temppub13("select distinct convert(varchar(11),[INSERTON],100) from axisbank where convert(varchar,[INSERTON],112) like '%" & searchText & "%'", tn)
        Else
            ' Doubling ] keeps a closing bracket inside the bracketed column name.
            Dim columnName As String = Strings.Replace(CStr(sqlst), "]", "]]")
            m1.temppub13("select distinct [" & columnName & "] from axisbank where [" & columnName & "] like '%" & searchText & "%'", tn)
        End If
        dg.text = ""
        For i As Integer = 0 To dsMaster13.Tables(tn).rows.count - 1
            If IsDate(dsMaster13.Tables(tn).Rows(i).Item(0)) Then
                dg.Items.Add(Format(dsMaster13.Tables(tn).Rows(i).Item(0), "long date"))
            Else
                dg.Items.Add(dsMaster13.Tables(tn).Rows(i).Item(0))
            End If
        Next
        Return "OK"
    End Function
End Class
