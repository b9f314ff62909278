' Supports maintaining phase plan codes and a generic table browser/editor on this form. Phase
' plan rows come either from one row built out of three combo selections or from a six-column
' Excel sheet; each imported row is checked against the programs, phase names and topic lots
' before anything is inserted. For the browser, ListBox8 picks a table caption, ListBox7 a column,
' and TextBox4 a search prefix. These handlers share the phasequery text, which each later step
' extends, and edittablename. Viewing or editing loads DataGridView4, and Button13 saves the
' grid's edits.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Partial Public Class ttc1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one phase plan code row from the three combo selections and the hours box, then
    ''' reloads DataGridView1 with the rows for the chosen program so the new row shows up. Nothing
    ''' happens unless all three combos have a non-empty selection.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        Dim flag1 As Boolean
        Dim sqlc
        ' VB "And" does not short-circuit, so AndAlso first makes sure each of the three combos
        ' has a selected item.
        flag1 = Not cpc.SelectedItem Is Nothing AndAlso Not cpn.SelectedItem Is Nothing AndAlso Not ctl.SelectedItem Is Nothing AndAlso ((Not cpc.SelectedItem.ToString = "") And (Not cpn.SelectedItem.ToString = "") And (Not ctl.SelectedItem.ToString = ""))
        If flag1 Then
            ' Column list for the insert; the values below must stay in this same order.
            sqlc = "[Program Code],[Phase Name],[Topic Lot],[Phase Plan Lot],[Phase Plan Code],[Hrs. Required]"
            ' Val returns 0 for blank or non-numeric text, so "abc" is rejected as well as "0";
            ' negative values fail the test too.
            If Val(Trim(thrs.Text)) > 0 Then
                ' Program code is the text before the first hyphen: for "BSC-Science", InStr gives
                ' 4 and Substring(0, 3) gives "BSC", so every program item must contain a hyphen.
                ' Phase Plan Lot is the second character of the topic lot ("T3" gives "3"). Phase
                ' Plan Code joins phase name and topic lot ("Intro" and "T3" give "IntroT3"). Each
                ' value doubles its single quotes before it goes into the SQL text.
                mastersql("Insert into phaseplancodev(" & sqlc & ") values ('" & _
                Replace(cpc.SelectedItem.ToString().Substring(0, InStr(cpc.SelectedItem.ToString, "-") - 1), "'", "''") & _
                "','" & Replace(cpn.SelectedItem.ToString(), "'", "''") & _
                "','" & Replace(ctl.SelectedItem.ToString(), "'", "''") & _
                "','" & Replace(ctl.SelectedItem.ToString().Substring(1, 1), "'", "''") & _
                "','" & Replace(cpn.SelectedItem.ToString() & ctl.SelectedItem.ToString(), "'", "''") & _
                "','" & Val(Trim(thrs.Text)) & "')", "ins1")
                ' Uses the same hyphen split as the insert, so the grid filters on the exact
                ' program code just stored.
                editTable("Select * from phaseplancodev where [Program Code]='" & Replace(cpc.SelectedItem.ToString().Substring(0, InStr(cpc.SelectedItem.ToString, "-") - 1), "'", "''") & "'", "edit1", DataGridView1)
            Else
                MsgBox("Hours required can not be Zero.")
                Exit Sub
            End If
            
        Else
            Exit Sub
        End If
        
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Imports phase plan codes from an .xls workbook. It reads sheet1 and asks the user to confirm
    ''' the row count. It requires six columns, then validates the program codes, phase names and
    ''' topic lots in three full passes. Only after that does it insert the rows whose Phase Plan
    ''' Code is not yet stored.
    ''' </summary>
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        GroupBox47.Visible = True
        GroupBox46.Visible = False
        Dim strPath As String = ""
        With New OpenFileDialog
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"
            .Filter = "xls(*.xls)|*.xls"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                strPath = .FileName
                If strPath <> "" Then
                    Dim dsEXL As New DataSet
                    '''''''''''''''''''''''''''''' Code begins here ''''''''''''''''''''''''''
                    Dim objConn As New OleDb.OleDbConnection
                    Dim objDataAdp As New OleDb.OleDbDataAdapter
                    Dim objCmdBldr As New OleDb.OleDbCommandBuilder
                    Dim objCmd As New OleDb.OleDbCommand
                    ' Jet 4.0 with Excel 8.0 reads the older .xls format; HDR=Yes takes the first
                    ' sheet row as column names, so data starts on the second row.
                    objConn.ConnectionString = _
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                    strPath & _
                    ";Extended Properties=""Excel 8.0;HDR=Yes"""
                    Try
                        objConn.Open()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                    Try
                        ' The sheet must be named sheet1; any failure here is reported as a wrong
                        ' sheet name.
                        objCmd = New OleDb.OleDbCommand("Select * from [sheet1$]", objConn)
                        objDataAdp.SelectCommand = objCmd
                        dsEXL.Clear()
                        objDataAdp.Fill(dsEXL, "sheet1")
                    Catch ex As Exception
                        MessageBox.Show(" Sheet Name should be sheet1.")
                        objConn.Close()
                        Exit Sub
                    End Try
                    objConn.Close()
                    Dim ds As New DataSet
                    Dim texter = " Are you going to import " & dsEXL.Tables(0).Rows.Count & " records? If the number shown is greater than the number of records you are intended to import. Please open the sheet, delete the unwanted rows and columns and then retry."
                    ' Counts rows that are blank in Excel but still formatted, so the user
                    ' confirms before anything runs; answering No leads to the advice about empty
                    ' rows below.
                    Dim x = MsgBox(texter, MsgBoxStyle.YesNo)
                    If x = MsgBoxResult.Yes Then
                        ' The template has six columns, in the order Program Code, Phase Name,
                        ' Topic Lot, Phase Plan Lot, Phase Plan Code, Hrs. Required; the insert
                        ' below copies them by position.
                        If dsEXL.Tables(0).Columns.Count = 6 Then
                            Me.Cursor = Cursors.WaitCursor

                            ' During validation the bar has three steps, one for each pass.
                            ProgressBar1.Maximum = 3
                            ProgressBar1.Minimum = 0
                            ProgressBar1.Value = 0
                            Dim i
                            For i = 0 To dsEXL.Tables(0).Rows.Count - 1
                                ' First pass: column 0 must match an existing program code. The
                                ' count is read from dsMaster.Tables(0), and the first miss stops
                                ' the import before any row is written.
                                mastersql("Select count(*) from programs where programcode='" & Replace(Trim(dsEXL.Tables(0).Rows(i)(0).ToString), "'", "''") & "'", "s1")
                                If dsMaster.Tables(0).Rows(0)(0) > 0 Then
                                Else
                                    MsgBox("Invalid Programcode " & Trim(dsEXL.Tables(0).Rows(i)(0).ToString) & ". Please Check.")
                                    objConn.Close()
                                    Exit Sub
                                End If
                            Next
                            ProgressBar1.Value = 1
                            For i = 0 To dsEXL.Tables(0).Rows.Count - 1
                                ' Second pass: column 1 must be a known phase name.
                                mastersql("Select count(*) from Phasenamesv where [Phase Name]='" & Replace(Trim(dsEXL.Tables(0).Rows(i)(1).ToString), "'", "''") & "'", "s1")
                                If dsMaster.Tables(0).Rows(0)(0) > 0 Then
                                Else
                                    MsgBox("Invalid Phase Name " & Trim(dsEXL.Tables(0).Rows(i)(1).ToString) & ". Please Check.")
                                    objConn.Close()
                                    Exit Sub
                                End If
                            Next
                            ProgressBar1.Value = 2
                            For i = 0 To dsEXL.Tables(0).Rows.Count - 1
                                ' Third pass: column 2 must be a known topic lot. Once this pass
                                ' succeeds, all rows are valid and the inserts can start.
                                mastersql("Select count(*) from topicsv where [Topic Lot]='" & Replace(Trim(dsEXL.Tables(0).Rows(i)(2).ToString), "'", "''") & "'", "s1")
                                If dsMaster.Tables(0).Rows(0)(0) > 0 Then
                                Else
                                    MsgBox("Invalid Topic Lot " & Trim(dsEXL.Tables(0).Rows(i)(2).ToString) & ". Please Check.")
                                    objConn.Close()
                                    Exit Sub
                                End If
                            Next

                            ProgressBar1.Value = 3
                            ProgressBar1.Minimum = 0
                            ' The bar is reused for the inserts. With 5 rows the maximum is 6, the
                            ' value starts at 1, and it rises by one per row to end at 6.
                            ProgressBar1.Maximum = dsEXL.Tables(0).Rows.Count + 1
                            ProgressBar1.Value = 1
                            Dim Avail, Avail1
                            ' Avail names the table the lookup fills; Avail1 counts rows skipped
                            ' as duplicates.
                            Avail = "s1" : Avail1 = 0
                            For i = 0 To dsEXL.Tables(0).Rows.Count - 1
                                ' Looks up the row's Phase Plan Code (column 4); a row is added
                                ' only when no stored row has that code.
                                mastersql("select * from Phaseplancodev where [Phase Plan Code]='" & Replace(Trim(dsEXL.Tables(0).Rows(i)(4).ToString), "'", "''") & "'", Avail)
                                If dsMaster.Tables(0).Rows.Count = 0 Then
                                    ' Building the command builder on daMaster lets Update
                                    ' generate the INSERT from the select just run.
                                    Dim batch_availcmb As New SqlCommandBuilder(daMaster)
                                    ' Cells left DBNull in Excel are not assigned, so those fields
                                    ' stay null in the new row.
                                    dsrMaster = dsMaster.Tables(Avail).newrow()
                                    If Not IsDBNull(dsEXL.Tables(0).Rows(i)(0)) Then dsrMaster(0) = Trim(dsEXL.Tables(0).Rows(i)(0))
                                    If Not IsDBNull(dsEXL.Tables(0).Rows(i)(1)) Then dsrMaster(1) = Trim(dsEXL.Tables(0).Rows(i)(1))
                                    If Not IsDBNull(dsEXL.Tables(0).Rows(i)(2)) Then dsrMaster(2) = Trim(dsEXL.Tables(0).Rows(i)(2))
                                    If Not IsDBNull(dsEXL.Tables(0).Rows(i)(3)) Then dsrMaster(3) = Trim(dsEXL.Tables(0).Rows(i)(3))
                                    If Not IsDBNull(dsEXL.Tables(0).Rows(i)(4)) Then dsrMaster(4) = Trim(dsEXL.Tables(0).Rows(i)(4))
                                    If Not IsDBNull(dsEXL.Tables(0).Rows(i)(5)) Then dsrMaster(5) = Trim(dsEXL.Tables(0).Rows(i)(5))
                                    dsMaster.Tables(Avail).Rows.Add(dsrMaster)
                                    ' Each row is written at once, so a later failure leaves the
                                    ' earlier rows stored.
                                    daMaster.Update(dsMaster, Avail)
                                Else
                                    Avail1 = Avail1 + 1
                                End If
                                ProgressBar1.Value += 1

                            Next
                            ProgressBar1.Value = 0
                            Me.Cursor = Cursors.Default
                            ' Duplicates are only counted and reported; every other row has
                            ' already been inserted.
                            If Avail1 > 0 Then MsgBox(Avail1.ToString & " record(s) not Copied.") : objConn.Close() : Exit Sub
                        Else
                            MsgBox("Please use the correct template.")
                            objConn.Close()
                            Exit Sub
                        End If

                    Else
                        MsgBox("Please delete the empty rows at the end of data and try again.")
                        Exit Sub
                    End If
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Entering the tab makes DataGridView4 the active grid, disables saving, and clears phasequery
    ''' and the search text. It then lists the four table captions the browser offers.
    ''' </summary>
    Private Sub TabPage4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Enter
        DG = DataGridView4
        Button13.Enabled = False
        S4.Text = "" : phasequery = ""
        ListBox8.Items.Clear()
        ListBox8.Items.Add("Faculty Batch Association")
        ListBox8.Items.Add("Study Centres")
        ListBox8.Items.Add("Staff Details")
        ListBox8.Items.Add("Batch Details")
    End Sub

    Private Sub ListBox8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox8.LostFocus
        If Trim(ListBox8.Text) = "" Then Exit Sub
        edittablename = ListBox8.SelectedItem.ToString : DataGridView4.Refresh()
        ' The view name is the caption without spaces plus "v", e.g. "Staff Details" gives
        ' "StaffDetailsv".
        phasequery = Replace(Trim(ListBox8.Text), " ", "") & "v"
    End Sub

    ''' <summary>
    ''' Loads the chosen view and lists its column names in ListBox7 for picking a search column;
    ''' any query error is shown and the list stays as far as it got.
    ''' </summary>
    Private Sub ListBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox8.SelectedIndexChanged
        If Trim(ListBox8.Text) <> "" Then
            Button13.Enabled = False
            edittablename = ListBox8.SelectedItem.ToString
            Me.Cursor = Cursors.WaitCursor
            Try
                ListBox7.Items.Clear()
                mastersql("Select * from " & Replace(Trim(ListBox8.Text), " ", "") & "v", "List8")
                Dim dt As DataTable = dsMaster.Tables(0)
                Dim dc As DataColumn
                Dim i As Integer = 0
                Dim ii As Integer = 0
                For Each dc In dt.Columns
                    i += 1
                    ListBox7.Items.Add(dc.ColumnName)
                Next
            Catch ex As Exception
                Me.Cursor = Cursors.Default : MsgBox(ex.Message) : Exit Sub
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub ListBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox7.SelectedIndexChanged
        If Trim(ListBox7.Text) <> "" Then
            edittablename = ListBox8.SelectedItem.ToString
            DataGridView3.Refresh()
            ' Builds only a prefix ending in like '%; the search text and the closing %' are added
            ' later. For column Name and text "ab" the full query ends with [Name] like '%ab%'.
            phasequery = Replace(Trim(ListBox8.Text), " ", "") & "v  where [" & Trim(ListBox7.Text) & "] like '%"
        Else
            TextBox4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Shows a live match count as the search text changes. phasequery decides the query: a "like"
    ''' prefix gets the text appended, otherwise the whole view is counted.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Trim(TextBox4.Text) <> "" AndAlso Not ListBox8.SelectedItem Is Nothing Then
            edittablename = ListBox8.SelectedItem.ToString
            DataGridView4.Refresh()
            Me.Cursor = Cursors.WaitCursor
            If InStr(phasequery, "like") > 0 Then
                mastersql("Select count(*) from " & phasequery & Replace(Trim(TextBox4.Text), "'", "''") & "%'", "List7")
                Label17.Text = dsMaster.Tables(0).Rows(0)(0).ToString() & " record(s) found."
            Else
                Me.Cursor = Cursors.WaitCursor
                mastersql("Select count(*) from " & phasequery, "List7")
                Label17.Text = dsMaster.Tables(0).Rows(0)(0).ToString() & " record(s) found."
            End If
            Me.Cursor = Cursors.Default
        Else
            Label17.Text = " 0 record(s) found."
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected view read-only into DataGridView4, filtered by TextBox4 when a search
    ''' column is selected.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Button13.Enabled = False
        If ListBox8.SelectedItems.Count = 1 Then
            Me.Cursor = Cursors.WaitCursor
            If ListBox7.SelectedItems.Count = 0 Then
                edittablename = ListBox8.SelectedItem.ToString
                DataGridView4.Refresh()
                viewTable("Select * from " & phasequery, edittablename, DataGridView4)
            ElseIf ListBox7.SelectedItems.Count = 1 Then
                edittablename = ListBox8.SelectedItem.ToString
                DataGridView4.Refresh()
                viewTable("Select * from " & phasequery & Replace(Trim(TextBox4.Text), "'", "''") & "%'", edittablename, DataGridView4)
            End If
            Me.Cursor = Cursors.Default
            ' Columns are formatted by position and header text, so only views whose third and
            ' fourth columns are "Start At"/"End At" show times, and only those with "Start
            ' Date"/"End Date" in the fifth and sixth show dates.
            If DataGridView4.Columns.Count >= 4 Then
                If DataGridView4.Columns(2).HeaderText = "Start At" Then
                    DataGridView4.Columns(2).DefaultCellStyle.Format = "HH:mm"
                End If
                If DataGridView4.Columns(3).HeaderText = "End At" Then
                    DataGridView4.Columns(3).DefaultCellStyle.Format = "HH:mm"
                End If
            End If
            If DataGridView4.Columns.Count >= 6 Then
                If DataGridView4.Columns(4).HeaderText = "Start Date" Then
                    DataGridView4.Columns(4).DefaultCellStyle.Format = "dd-MMM-yyyy"
                End If
                If DataGridView4.Columns(5).HeaderText = "End Date" Then
                    DataGridView4.Columns(5).DefaultCellStyle.Format = "dd-MMM-yyyy"
                End If
            End If
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    ''' <summary>
    ''' End stops the application at once, without raising the form's closing events.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        End
    End Sub

    ''' <summary>
    ''' Loads the selected view for editing and turns on the save button, with the same filter and
    ''' formats as the view button.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If ListBox8.SelectedItems.Count = 1 Then
            ' Tables whose caption contains "Study Centres" or "Programs" cannot be edited here;
            ' the check reads edittablename as set by the last list selection.
            If InStr(edittablename, "Study Centres") > 0 Or InStr(edittablename, "Programs") > 0 Then
                MsgBox("sorry, to edit this table Please contact Ixretor.")
                Exit Sub
            End If
            addflag = False
            Button9.Enabled = True
            Me.Cursor = Cursors.WaitCursor
            If ListBox7.SelectedItems.Count = 0 Then
                edittablename = ListBox8.SelectedItem.ToString
                DataGridView4.Refresh()
                editTable("Select * from " & phasequery, edittablename, DataGridView4)
                ' Saving is enabled only after editTable has loaded the grid, so Button13 writes
                ' back the data loaded here.
                Button13.Enabled = True
            ElseIf ListBox7.SelectedItems.Count = 1 Then
                edittablename = ListBox8.SelectedItem.ToString
                DataGridView4.Refresh()
                editTable("Select * from " & phasequery & Replace(Trim(TextBox4.Text), "'", "''") & "%'", edittablename, DataGridView4)
                Button13.Enabled = True
            End If
            If DataGridView4.Columns.Count >= 4 Then
                If DataGridView4.Columns(2).HeaderText = "Start At" Then
                    DataGridView4.Columns(2).DefaultCellStyle.Format = "HH:mm"
                End If
                If DataGridView4.Columns(3).HeaderText = "End At" Then
                    DataGridView4.Columns(3).DefaultCellStyle.Format = "HH:mm"
                End If
            End If
            If DataGridView4.Columns.Count >= 6 Then
                If DataGridView4.Columns(4).HeaderText = "Start Date" Then
                    DataGridView4.Columns(4).DefaultCellStyle.Format = "dd-MMM-yyyy"
                End If
                If DataGridView4.Columns(5).HeaderText = "End Date" Then
                    DataGridView4.Columns(5).DefaultCellStyle.Format = "dd-MMM-yyyy"
                End If
            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    ''' <summary>
    ''' Pushes the rows added, changed or deleted in the grid back through daedit for the first
    ''' table of dsedit; failures go to errormessages and leave the grid as it is.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Try
            daedit.Update(dsedit, dsedit.Tables(0).TableName)
            MsgBox("Successfully saved")
            DataGridView4.Refresh()
        Catch ex As Exception
            errormessages(ex)
        End Try
    End Sub


    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        ' Opens wizard1 next to this form.
        wizard1.Show()
    End Sub

End Class
