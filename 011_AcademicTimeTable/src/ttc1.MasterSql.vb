' Holds shared SQL Server connections, adapters and DataSets for the timetable form, and fills
' them from query text. The mastersql and mastersql1 routines each reopen their own connection
' using the connection string CON1, then replace the whole contents of their DataSet with one
' query result under a given table name. Because the fields are Shared, every instance of the form
' reads the same results, and each fill overwrites the previous one. The errormessages routine
' turns database error text into user messages. OnButton_Click writes a toolbar button's code into
' the selected grid cell and may begin a new record.
Partial Class ttc1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region
    Public Shared conMaster As New SqlClient.SqlConnection
    Public Shared daMaster As New SqlClient.SqlDataAdapter
    Public Shared sqlMaster As New SqlClient.SqlCommand
    Public Shared dsMaster As New DataSet
    Public Shared cbs As New SqlClient.SqlCommandBuilder

    Public Shared conClient As New SqlClient.SqlConnection
    Public Shared daClient As New SqlClient.SqlDataAdapter
    Public Shared sqlClient As New SqlClient.SqlCommand
    Public Shared dsClient As New DataSet
    Public Shared cbc As New SqlClient.SqlCommandBuilder
    Private Sub OnButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dgv As DataGridView
        ' The name of the selected tab decides which of the six grids the button acts on.
        Select Case TabControl1.SelectedTab.Name
            Case "TabPage1"
                dgv = DataGridView1
            Case "TabPage2"
                dgv = DataGridView2
            Case "TabPage3"
                dgv = DataGridView3
            Case "TabPage4"
                dgv = DataGridView4
            Case "TabPage5"
                dgv = DataGridView5
            Case "TabPage6"
                dgv = DataGridView6
        End Select

        Dim toolStripButton As ToolStripButton = DirectCast(sender, ToolStripButton)
        ' A selected cell on the last row means a new record. For example, with RowCount 5 the
        ' selected row index must be 4. When addflag is already True, the value is only written
        ' into the cell.
        If dgv.SelectedCells(0).RowIndex = dgv.RowCount - 1 And addflag = False Then
            If MsgBox("Do you want to add record?", MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
                addflag = True
                ' The new row is built from the first table of dsedit, and the code goes into the
                ' column at the grid cell's index. This assumes the grid and table columns line
                ' up. The row is not added to the table here.
                dsredit = dsedit.Tables(0).NewRow()
                ' The button text must contain a hyphen. For "CS101 - Data", InStr gives 7, so
                ' Substring(0, 6) gives "CS101 " and Trim leaves "CS101".
                dsredit(dgv.SelectedCells(0).ColumnIndex) = Trim(toolStripButton.Text.Substring(0, InStr(toolStripButton.Text, "-") - 1))
                dgv.SelectedCells(0).Value = Trim(toolStripButton.Text.Substring(0, InStr(toolStripButton.Text, "-") - 1))
            Else
                Exit Sub
            End If
        Else
            dgv.SelectedCells(0).Value = Trim(toolStripButton.Text.Substring(0, InStr(toolStripButton.Text, "-") - 1))
        End If
        ' The cell takes the button's text colour for both new and existing rows.
        dgv.SelectedCells(0).Style.ForeColor = toolStripButton.ForeColor
    End Sub
    ''' <summary>
    ''' The argument is late-bound, so it needs a Message property. Matching ignores case and the
    ''' first test that matches wins. For example, a message that mentions both "venue" and "slot"
    ''' shows the venue text.
    ''' </summary>
    Public Sub errormessages(ByVal en)
        If InStr(LCase(en.Message), "calendar") > 0 Then
            MsgBox("Sorry! The entry is invalid, Please refer to Calendar table and Activities table.")
        ElseIf InStr(LCase(en.Message), "programcode") > 0 Then
            MsgBox("Sorry! The Program code is invalid, Please refer to Programs table.")
        ElseIf InStr(LCase(en.Message), "phaseplancode") > 0 Then
            MsgBox("Sorry! The Phase Plan code is invalid, The entered code already exits or invalid.")
        ElseIf InStr(LCase(en.Message), "subjectcode") > 0 Then
            MsgBox("Sorry! The Subject code is invalid, Please refer to Subjects table.")
        ElseIf InStr(LCase(en.Message), "topiccode") > 0 Then
            MsgBox("Sorry! The Topic code is invalid, Please refer to Topics table.")
        ElseIf InStr(LCase(en.Message), "venue") > 0 Then
            MsgBox("Sorry! The Venue is invalid, Please refer to Venues table.")
        ElseIf InStr(LCase(en.Message), "slot") > 0 Then
            MsgBox("Sorry! Invalid entry, Please refer to Slots table or Batch Slot table.")
        ElseIf InStr(LCase(en.Message), "facultybatchassociation") > 0 Then
            MsgBox("Sorry! The Batch code is invalid, Please refer to Faculty Batch Association table.")
        Else
            MsgBox(en.Message)
        End If
    End Sub
    Public Sub connectMasterDatabase()
        Try
            ' The connection is closed first, so repeated calls always start from a fresh open.
            ' Failures are only shown and are not rethrown.
            If conMaster.State = ConnectionState.Open Then
                conMaster.Close()
            End If
            conMaster.ConnectionString = CON1
            conMaster.Open()
        Catch ex As Exception
            MessageBox.Show("Error connecting to the Central Server. ", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Public Sub DisconnectMasterDatabase()
        Try
            ' Only SqlException is caught here.
            conMaster.Close()
        Catch SQLEx As SqlClient.SqlException
            MsgBox(SQLEx.Message)
        End Try
    End Sub
    Public Sub mastersql(ByVal sqlst, ByVal tn)
        Try
            connectMasterDatabase()
            ' A new command and adapter are built on each call. The connection stays open after
            ' Fill, because Fill leaves an already open connection open.
            sqlMaster = New SqlClient.SqlCommand(sqlst, conMaster)
            daMaster = New SqlClient.SqlDataAdapter
            daMaster.SelectCommand = sqlMaster
            dsMaster.Clear()
            ' Reset after Clear removes both rows and schema, so only this query's table, named
            ' tn, remains.
            dsMaster.Reset()
            daMaster.Fill(dsMaster, tn)
        Catch ex As Exception
            ' The suffix LF1.1 shows which fill routine failed.
            MsgBox(ex.Message & "LF1.1")
        End Try
    End Sub
    Public Sub connectMasterDatabase1()
        Try
            If conMaster1.State = ConnectionState.Open Then
                conMaster1.Close()
            End If
            conMaster1.ConnectionString = CON1
            conMaster1.Open()
        Catch ex As Exception
            MessageBox.Show("Error connecting to the Central Server. ", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Public Sub DisconnectMasterDatabase1()
        Try
            conMaster1.Close()
        Catch SQLEx As SqlClient.SqlException
            MsgBox(SQLEx.Message)
        End Try
    End Sub
    Public Sub mastersql1(ByVal sqlst, ByVal tn)
        Try
            ' Works the same as mastersql, but uses conMaster1 and dsMaster1, so a second result
            ' set can be held alongside the first. The error suffix here is LF1.2.
            connectMasterDatabase1()
            sqlMaster1 = New SqlClient.SqlCommand(sqlst, conMaster1)
            daMaster1 = New SqlClient.SqlDataAdapter
            daMaster1.SelectCommand = sqlMaster1
            dsMaster1.Clear()
            dsMaster1.Reset()
            daMaster1.Fill(dsMaster1, tn)
        Catch ex As Exception
            MsgBox(ex.Message & "LF1.2")
        End Try
    End Sub
End Class
