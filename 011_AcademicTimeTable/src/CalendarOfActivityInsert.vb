Imports System.Data.SqlClient

Public Class CalendarOfActivityInsert
    Dim s As String
    Private Sub cmbSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubmit.Click
        Dim j As Integer = CentreChecking(cmbCC.Text)
        If (j = 1) Then
            If (cmbCC.Text <> "") Then
                s = "select BatchCode,Activity,StartDate,EndDate,centcode,remarks,sno from calendaractivity where centcode='" + cmbCC.Text.Replace("'", "''") + "' order by BatchCode,StartDate desc"
                mastersql(s, "CalendarActivity")
                ' With no rows the grid is not rebound and updating is disabled.
                If (dsMaster.Tables(0).Rows.Count > 0) Then
                    DataGrid1.DataSource = dsMaster.Tables(0).DefaultView
                    DataGrid1.AllowUserToAddRows = True
                    DataGrid1.AllowUserToDeleteRows = True
                    ' Column indexes follow the select list order.
                    DataGrid1.Columns(0).Width = 70
                    DataGrid1.Columns(1).Width = 160
                    DataGrid1.Columns(2).Width = 70
                    DataGrid1.Columns(3).Width = 70
                    DataGrid1.Columns(4).Width = 40
                    DataGrid1.Columns(4).ReadOnly = True
                    DataGrid1.Columns(4).DefaultCellStyle.BackColor = Color.Khaki
                    DataGrid1.Columns(5).Width = 170
                    ' sno stays in the table, so a write-back still carries it, but leaves the grid: under
                    ' Mono, Tab out of remarks went into it hidden, and the next row's typing was lost.
                    DataGrid1.Columns.RemoveAt(6)
                    cmdUpdate.Enabled = True
                    lblCnt.Visible = True
                    lblCnt.Text = dsMaster.Tables(0).Rows.Count
                Else
                    lblCnt.Visible = False
                    cmdUpdate.Enabled = False
                End If
            Else
                MsgBox("Please enter your centre code.")
                lblCnt.Visible = False
            End If
        End If
    End Sub
    Private Sub CalendarOfActivityInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Change_Resolution(Me, True)
        CentreCodes()
        For i As Integer = 0 To UBound(arr)
            cmbCC.Items.Add(arr(i))
        Next
        lblCnt.Visible = False
    End Sub


    Private Sub DataGrid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellEnter
        ' Column 4 is read-only, so this stamps the selected centre code onto every row entered,
        ' including new rows (put into the table by NewRowEntered, for Mono).
        If NewRowEntered(DataGrid1, dsMaster.Tables(0), e) Then Exit Sub
        DataGrid1.CurrentRow.Cells(4).Value = cmbCC.Text
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        DropUntouchedNewRows(DataGrid1, dsMaster.Tables(0), "BatchCode", "Activity", "StartDate", "EndDate", "remarks")
        If dsMaster.HasChanges Then
            Dim mydataconnection As New SqlConnection
            Dim mySqlDataAdapter As SqlDataAdapter
            mydataconnection.ConnectionString = CN1
            ' The adapter reuses s, the last query loaded, so the command builder derives the
            ' insert, update and delete commands from that same column list.
            mySqlDataAdapter = New SqlDataAdapter(s, mydataconnection)
            ' Points the adapter's default "Table" source at the table mastersql filled.
            mySqlDataAdapter.TableMappings.Add("Table", "Calendaractivity")
            Dim mySqlCommandBuilder As New SqlCommandBuilder(mySqlDataAdapter) 'for updating the records
            System.Diagnostics.Debug.WriteLine(mySqlCommandBuilder.GetUpdateCommand().CommandText)
            mySqlDataAdapter.Update(dsMaster)
            MsgBox("Successfully Updated.")
            ' Update accepts the changes, so deleted rows drop out of this count.
            lblCnt.Text = dsMaster.Tables(0).Rows.Count
        Else
            MsgBox("Sorry, No Changes has been made.")
        End If
        ' Mono gives the focus back to no control after the message box, and a click on the grid (still
        ' the form's active control) does not give it either: the grid takes it back for what is typed next.
        DataGrid1.Focus()
    End Sub

    Private Sub DataGrid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellContentClick
        cmdUpdate.Enabled = True
    End Sub

    Private Sub CalendarOfActivityInsert_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
