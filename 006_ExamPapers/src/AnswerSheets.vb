' The form lets a user filter rows of the CopyCollections table on one chosen column, then view,
' edit and save the matching rows in a grid. Choosing a column in cmbFN fills lst2 with NULL, NOT
' NULL and that column's distinct non-empty values. Selecting items and pressing cmdShow builds an
' OR-joined condition in selVal, fills ds2 through the shared connection and keeps the query text
' in stt. cmdUpdate reuses stt to build an adapter that writes ds2's changes back. cmdSubmit loads
' one faculty's rows into DataGrid2 over the same connection, so cmdShow must run first.
Imports System.Data.SqlClient
Public Class AnswerSheets
    Inherits System.Windows.Forms.Form
    Dim da1 As New SqlDataAdapter
    Dim ds1 As New DataSet
    Dim da2 As New SqlDataAdapter
    Dim ds2 As New DataSet
    ''' <summary>
    ''' Holds the WHERE condition built by cmdShow_Click; an empty value means no list item was
    ''' selected, which Check reports.
    ''' </summary>
    Dim selVal As String = ""
    Public Shared ReadOnly connString As String = My.Settings.TimeTable
    Private connection As New SqlConnection
    ''' <summary>
    ''' Keeps the last select text so cmdUpdate_Click_1 can build an adapter over the same columns
    ''' and table.
    ''' </summary>
    Private stt As String

    ''' <summary>
    ''' The results group, grid and update button stay hidden until a show succeeds.
    ''' </summary>
    Private Sub AnswerSheets_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GB2.Visible = False
        DataGrid3.Visible = False
        cmdUpdate.Visible = False
    End Sub
    ''' <summary>
    ''' Clicking the combo discards shown results and disables both buttons until a list value is
    ''' chosen again.
    ''' </summary>
    Private Sub cmbFN_Click(sender As Object, e As System.EventArgs) Handles cmbFN.Click
        ds2.Clear()
        DataGrid3.DataSource = Nothing
        cmdUpdate.Enabled = False
        cmdShow.Enabled = False
    End Sub

    Private Sub cmbFN_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbFN.SelectedIndexChanged
        Dim cn As New SqlConnection
        cn.ConnectionString = connString
        Dim rs As SqlDataReader
        Dim con As New SqlConnection
        con.ConnectionString = connString
        lst2.Items.Clear()
        cmdShow.Enabled = False
        If Not cmbFN.Text = "" Then
            lst2.Items.Add("NULL")
            lst2.Items.Add("NOT NULL")
            ' Brackets quote the column name and any "]" inside it is doubled, so a column named
            ' a]b becomes [a]]b].
            Dim fld As String = "[" & cmbFN.Text.Replace("]", "]]") & "]"
            ' Nulls and empty strings are left out of the distinct list because the NULL and NOT
            ' NULL entries already cover missing values.
            Dim strCmd As String = "Select distinct " & fld & " from CopyCollections where " & fld & " IS NOT NULL AND " & fld & "<>''   order by " & fld & " Asc"
            Dim cmd As New SqlCommand(strCmd, con)
            con.Open()
            Try
                rs = cmd.ExecuteReader()
                If rs.HasRows Then
                    Do While rs.Read()
                        lst2.Items.Add(rs(0))
                    Loop
                End If
                rs.Close()
            Finally
                con.Close()
            End Try
        End If
    End Sub
    Private Sub Check()
        If cmbFN.Text = "" Then
            MsgBox("Please select a Filter On field.")
            cmbFN.Focus()
        ElseIf selVal = "" Then
            MsgBox("Please select a value from the  ListBox.")
            lst2.Focus()
        End If
    End Sub
    Private Sub cmdShow_Click(sender As System.Object, e As System.EventArgs) Handles cmdShow.Click
        selVal = ""
        Dim fld As String = "[" & cmbFN.Text.Replace("]", "]]") & "]"
        ' Each selected item adds one term joined by OR, so selecting NULL and A on column X gives
        ' [X] IS NULL OR [X] = 'A'.
        For i As Integer = 0 To lst2.Items.Count - 1 Step 1
            If lst2.GetSelected(i) = True Then
                ' For these three date columns, a value item is converted to Date and compared as
                ' yyyy-MM-dd text; NULL and NOT NULL become IS tests.
                If cmbFN.Text = "AllotedOn" Or cmbFN.Text = "DueDate" Or cmbFN.Text = "ActualDateOfSumission" Then
                    Dim str As String = lst2.Items.Item(i)
                    If str = "NULL" Or str = "NOT NULL" Then

                        If selVal <> "" Then
                            selVal = selVal & " OR " & fld & " IS " & str

                        Else
                            selVal = fld & " IS " & str
                        End If

                    Else
                        Dim dt As Date = lst2.Items.Item(i)
                        If selVal <> "" Then
                            selVal = selVal & " OR " & fld & "='" & Format(dt, "yyyy-MM-dd") & "'"
                        Else

                            selVal = fld & "='" & Format(dt, "yyyy-MM-dd") & "'"
                        End If
                    End If

                ElseIf Not lst2.Items.Item(i).ToString = "NULL" And Not lst2.Items.Item(i).ToString = "NOT NULL" Then

                    ' Other columns compare as string literals, with single quotes doubled so a
                    ' value like O'Neil becomes 'O''Neil'.
                    If selVal <> "" Then
                        selVal = selVal & " OR " & fld & " = '" & lst2.Items.Item(i).ToString.Replace("'", "''") & "'"
                    Else
                        selVal = fld & " = '" & lst2.Items.Item(i).ToString.Replace("'", "''") & "'"
                    End If

                Else
                    ' The remaining case is NULL or NOT NULL on a non-date column, appended as IS
                    ' NULL or IS NOT NULL.
                    If selVal <> "" Then
                        selVal = selVal & " OR " & fld & " IS " & lst2.Items.Item(i)
                    Else

                        selVal = fld & " IS " & lst2.Items.Item(i)
                    End If
                End If
            End If
        Next
        ' If the column or the condition is empty, Check names the missing input instead of
        ' querying.
        If Not cmbFN.Text = "" And selVal <> "" Then

            cmdUpdate.Enabled = False
            DataGrid3.Visible = True
            cmdShow.Enabled = False
            DataGrid3.DataSource = Nothing
            ds2.Clear()
            ' ConnectionString cannot be changed while the connection is open, so connection is
            ' closed first if it is still open.
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
            connection.ConnectionString = connString
            ' The condition is wrapped in parentheses so its OR terms stay grouped.
            stt = "Select FID,Programcode,PaperType,TestNo,BatchCode,AllotedOn,DueDate,ActualDateOfSumission,NoofCopies,Remarks,TestID,AllotID from CopyCollections where  (" & selVal & ")"
            Dim cmd As New SqlCommand(stt, connection)
            connection.Open()
            Try
                da2 = New SqlDataAdapter(cmd)
                Dim cb As New SqlCommandBuilder(da2)
                ds2 = New DataSet
                da2.Fill(ds2, "CopyCollections")
            Finally
                connection.Close()
            End Try
            DataGrid3.DataSource = ds2.Tables("CopyCollections").DefaultView
            DataGrid3.Visible = True
            DataGrid3.AllowUserToAddRows = True
            ' Indexes follow the column order in stt: 0 is FID, 1 Programcode, 3 TestNo and 11
            ' AllotID, which is locked and shaded.
            DataGrid3.Columns(0).Width = 35
            DataGrid3.Columns(1).Width = 35
            DataGrid3.Columns(3).Width = 35
            DataGrid3.Columns(11).ReadOnly = True
            DataGrid3.Columns(11).DefaultCellStyle.BackColor = Color.Khaki
            cmdUpdate.Visible = True
            cmdUpdate.Enabled = True
            GB2.Visible = True

        Else
            Check()
        End If

    End Sub

    ''' <summary>
    ''' Changing the list selection discards the shown rows and enables cmdShow for the new choice.
    ''' </summary>
    Private Sub lst2_Click(sender As System.Object, e As System.EventArgs) Handles lst2.Click
        ds2.Clear()
        DataGrid3.DataSource = Nothing
        cmdShow.Enabled = True
        cmdUpdate.Enabled = False
    End Sub

    Private Sub DataGrid3_Click(sender As System.Object, e As System.EventArgs) Handles DataGrid3.Click
        On Error Resume Next
        cmdUpdate.Enabled = True
    End Sub

    Private Sub cmdSubmit_Click(sender As System.Object, e As System.EventArgs) Handles cmdSubmit.Click
        If Not txtLoad.Text = "" Then
            ' Only rows for that FID that have AllotedOn set but no DueDate are loaded.
            Dim loadQry As String = "Select * from CopyCollections where  (FID='" & txtLoad.Text.Replace("'", "''") & "' AND DueDate IS NULL  AND AllotedOn IS NOT NULL)"
            ds1 = New DataSet
            ' GB2 is shown only after cmdShow_Click, which sets connection's connection string.
            da1 = New SqlDataAdapter(loadQry, connection)
            ' Fill opens the connection itself when it is closed and closes it again afterward.
            da1.Fill(ds1, "CopyCollections")
            DataGrid2.DataSource = ds1.Tables(0).DefaultView
            DataGrid2.AllowUserToAddRows = False
            DataGrid2.AllowUserToDeleteRows = False
            DataGrid2.AllowDrop = False
        Else
            MsgBox("Enter FacultyID for whom the load to be shown.")
            txtLoad.Focus()
        End If
    End Sub

    Private Sub cmdUpdate_Click_1(sender As System.Object, e As System.EventArgs) Handles cmdUpdate.Click

        ' HasChanges reports rows added, edited or deleted in ds2 since it was filled; with none,
        ' only a message is shown.
        If ds2.HasChanges() = True Then

            ' A fresh adapter built from stt lets the command builder generate insert, update and
            ' delete commands; the mapping ties its default "Table" name to the "CopyCollections"
            ' table used in Fill.
            Dim da As New SqlDataAdapter(stt, connection)
            da.TableMappings.Add("Table", "CopyCollections")
            Dim cb As New SqlCommandBuilder(da)
            da.Update(ds2)
            MsgBox("Successfully Updated.")

        Else
            MsgBox("Sorry, No Changes has been made.")
        End If
    End Sub
End Class
