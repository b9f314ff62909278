''' <summary>
''' A form for copying one study centre's rows from local views to the same-named views on a central
''' linked SQL Server. On load it fills a checked list box with table names from the local
''' catalogue. Every action uses only the first checked name, appends "v" to get a view name, and
''' filters rows by the centre code in Main.sccode. Button1 previews matching rows in two grids,
''' Button2 replaces the central rows with the local ones after a confirmation, and Button3 copies
''' only rows whose key is not yet present centrally.
''' </summary>
Public Class local

    ''' <summary>
    ''' Builds the list of table names that the three buttons act on; nothing is checked after
    ''' loading.
    ''' </summary>
    Private Sub local_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' Clearing first keeps the items from being added twice if the form loads again.
        cbcentraltolocal.Items.Clear()
        ' Only rows with sccode 1 are listed, and the result is read back from ttc1.dsMaster4. If
        ' no rows come back, the list stays empty and every button does nothing.
        ttc1.mastersql4("Select tablename from localtocentral where sccode=1", "c1")
        If ttc1.dsMaster4.Tables(0).Rows.Count > 0 Then
            For i = 0 To ttc1.dsMaster4.Tables(0).Rows.Count - 1
                cbcentraltolocal.Items.Add(ttc1.dsMaster4.Tables(0).Rows(i).Item(0).ToString)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Previews the selected table, but only when exactly one name is checked; with several
    ''' checked, no grid is filled.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cbcentraltolocal.CheckedItems.Count > 0 Then
            If cbcentraltolocal.CheckedItems.Count = 1 Then
                ' Single quotes are doubled so the centre code can sit inside the quoted SQL
                ' literals below.
                Dim centreCode As String = Replace(Main.sccode.Text, "'", "''")
                ' The old binding, columns and edits are cleared so the next result set brings its
                ' own columns instead of mixing with the previous table's.
                DataGridView1.DataSource = Nothing
                DataGridView1.DataMember = Nothing
                DataGridView1.Columns.Clear()
                DataGridView1.DataBindings.Clear()
                DataGridView1.EndEdit()
                Label1.Text = ""
                Label2.Text = ""
                Select Case cbcentraltolocal.CheckedItems(0).ToString
                    ' These master tables have no per-centre view, so no query runs for them.
                    Case "Programs", "Studycentres", "Subjects", "Topics", "Phasenames", "Phaseplancode"

                    Case "Batchlotdetail", "Slot", "Slotlot", "batchdetails", "Venues", "Staffdetails", "Facultybatchassociation", "Activities", "Batchcontrols"
                        ' The view name is the trimmed item plus "v", e.g. "Venues" becomes
                        ' "Venuesv", filtered on its [Study Centre Code] column. The same query
                        ' fills DataGridView1 through viewTable and DataGridView2 through
                        ' viewTable188.
                        ttc1.viewTable("Select * from " & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v  where [Study Centre Code]='" & centreCode & "'", "c2", DataGridView1)
                        ttc1.viewTable188("Select * from " & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v  where [Study Centre Code]='" & centreCode & "'", "c2", DataGridView2)
                    Case Else
                End Select

                ' The counts are read from the grids after binding, so they reflect whatever the
                ' two calls above loaded.
                Label1.Text = DataGridView1.RowCount & " - Records."
                Label2.Text = DataGridView2.RowCount & " - Records."
            Else
                For i = 0 To cbcentraltolocal.CheckedItems.Count - 1

                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Full replace for the checked table: all central rows for this centre are deleted, then all
    ''' local rows for it are inserted.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim f As Object
        f = MsgBox("This will erase all the related information available centrally and you will loose all the data that are already uploaded to central server. Do you really want to do it?", MsgBoxStyle.YesNo, "WARNING!!!!")
        ' The prompt must be answered Yes and at least one name checked; only the first checked
        ' name is used even if more are checked.
        If f = MsgBoxResult.Yes AndAlso cbcentraltolocal.CheckedItems.Count > 0 Then
            Dim a As String = cbcentraltolocal.CheckedItems(0).ToString
            Dim cols, cols2 As Object
            Dim centreCode As String = Replace(Main.sccode.Text, "'", "''")
            Select Case a
                ' Master tables are matched here so they fall silently through without touching
                ' the central server.
                Case "Programs", "Studycentres", "Subjects", "Topics", "Phasenames", "Phaseplancode"

                Case "Batchlotdetail"
                    ' Four-part naming [host].[academics].[dbo].[view] targets the linked server
                    ' from My.Settings.SqlServerHost. The delete runs before the insert so
                    ' re-uploading does not duplicate this centre's rows; rows of other centres
                    ' are left alone.
                    ttc1.mastersql1("delete from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ' "select *" depends on the local and central views having the same columns in
                    ' the same order, because the insert names no target columns.
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case "Slot"
                    ttc1.mastersql1("delete from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case "Slotlot"
                    ttc1.mastersql1("delete from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case "batchdetails"
                    ttc1.mastersql1("delete from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case "Venues"
                    ttc1.mastersql1("delete from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case "Staffdetails"
                    ttc1.mastersql1("delete from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case "Facultybatchassociation"
                    ' An explicit column list is used for this view, so only these eight columns
                    ' are copied, matched by name rather than by position.
                    cols2 = "[Study Centre Code],[Batch Code],[Subject Code],[Employee Code],[Allotted On],[Ended On],[No of Changes],[Classes Taken At]"
                    ttc1.mastersql1("Delete from  [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v] (" & cols2 & ")  select " & cols2 & " from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case "Activities"
                    ttc1.mastersql1("delete from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case "Batchcontrols"
                    ' Same approach as above: the ten listed columns are copied, and any other
                    ' central columns get their defaults.
                    cols = "[Study Centre Code],[Batch Lot],[Activity],[Start Date Planned],[Start Date Actual],[End Date Planned],[End Date Actual],[Remark],[Is Public],[Phase Plan Lot]"
                    ttc1.mastersql1("delete from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                    ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v] (" & cols & ")  select " & cols & " from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "'", "c3")
                Case Else
                    MsgBox("Table name not found.")
            End Select

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Incremental upload: inserts only local rows of this centre whose key value is absent from
    ''' the central view for the same centre. Nothing is deleted, and existing central rows are not
    ''' updated.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If cbcentraltolocal.CheckedItems.Count = 0 Then Exit Sub
        Dim a As String = cbcentraltolocal.CheckedItems(0).ToString
        Dim centreCode As String = Replace(Main.sccode.Text, "'", "''")
        Select Case a
            ' Master tables exit without a message, while the tables below that have no key-based
            ' rule show one.
            Case "Programs", "Studycentres", "Subjects", "Topics", "Phasenames"
                Exit Sub
            Case "Phaseplancode"
                MsgBox("This option is not available for this table.")
                Exit Sub
            Case "Batchlotdetail"
                ' Key here is [Batch lot]. If local has lots L1, L2 and L3 for the centre and
                ' central already has L1, only L2 and L3 are inserted. A local row whose key is
                ' already central keeps its old central values.
                ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "' and  [Batch lot] not in ( select [batch lot] from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v] where [Study Centre Code]='" & centreCode & "')", "c3")
            Case "Slot"
                ' Same rule keyed on [Slot Code]; Slotlot has no case here, so it reaches the
                ' "Table name not found." message.
                ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "' and  [Slot Code] not in ( select [Slot Code] from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v] where [Study Centre Code]='" & centreCode & "')", "c3")
            Case "batchdetails"
                ' Same rule keyed on [Batch Code].
                ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "' and  [Batch Code] not in ( select [Batch Code] from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v] where [Study Centre Code]='" & centreCode & "')", "c3")
            Case "Venues"
                ' Same rule keyed on [Venue].
                ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "' and  [Venue] not in ( select [Venue] from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v] where [Study Centre Code]='" & centreCode & "')", "c3")
            Case "Staffdetails"
                ' Same rule keyed on [Employee Code].
                ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "' and  [Employee Code] not in ( select [Employee Code] from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v] where [Study Centre Code]='" & centreCode & "')", "c3")
            ' No SQL is run for this table; only the message is shown.
            Case "Facultybatchassociation"
                MsgBox("This option is not available for this table.")
            Case "Activities"
                ' Same rule keyed on [Activity Code].
                ttc1.mastersql1("insert into [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]   select * from [" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v]  where [Study Centre Code]='" & centreCode & "' and  [Activity Code] not in ( select [Activity Code] from [" & My.Settings.SqlServerHost & "].[academics].[dbo].[" & Trim(cbcentraltolocal.CheckedItems(0).ToString) & "v] where [Study Centre Code]='" & centreCode & "')", "c3")
            Case "Batchcontrols"
                MsgBox("This option is not available for this table.")
            Case Else
                MsgBox("Table name not found.")
        End Select
    End Sub

    ''' <summary>
    ''' Each repaint of the form is passed with its PaintEventArgs to formback.
    ''' </summary>
    Private Sub local_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
