' Lets the user filter the Papers table by one chosen column, edit the matching rows in a grid,
' and write the edits back. Picking a field in cmbFN fills lst2 with that column's distinct
' values, plus NULL and NOT NULL. Clicking a value enables Show. Show joins the selected values
' into an OR condition in selVal and loads the matching rows into ds2 through da2. cmdUpdate later
' saves ds2 through an adapter built on da2's select command. Clicking a grid row copies its ID
' into txtID, which Allot, Valid and Syllabus all require, and stt holds whichever SQL text a
' handler built last.
Imports System.Data.SqlClient
Public Class FilterOn
    Public Shared ReadOnly connString As String = My.Settings.TimeTable
    Public Shared ReadOnly connString1 As String = My.Settings.Sovereign
    ''' <summary>
    ''' da1/ds1 serve the load and syllabus lookups. da2/ds2 hold the grid's rows, so cmdUpdate can
    ''' save exactly what Show loaded.
    ''' </summary>
    Dim da1 As New SqlDataAdapter
    Dim ds1 As New DataSet
    Dim da2 As New SqlDataAdapter
    Dim ds2 As New DataSet

    ''' <summary>
    ''' Holds the OR-joined WHERE condition that cmdShow builds from the selected list items. It
    ''' stays empty when nothing is selected, and Check reads that as a missing value.
    ''' </summary>
    Dim selVal As String = "" '''Variable list to store 


    ''' <summary>
    ''' Opening the field list drops the current results and disables the action buttons, so rows
    ''' loaded for a previous field can't be saved or allotted.
    ''' </summary>
    Private Sub cmbFN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFN.Click
        ds2.Clear()
        DataGrid3.DataSource = Nothing
        cmdUpdate.Enabled = False
        cmdAllot.Enabled = False
        cmdValid.Enabled = False
        cmdShow.Enabled = False
    End Sub
    Dim connection As New SqlConnection
    Private Sub cmbFN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cmbFN.SelectedIndexChanged
        Dim sqlCon, sqlcon2 As New SqlConnection
        sqlCon.ConnectionString = connString1
        Dim sqlDR As SqlDataReader

        sqlcon2.ConnectionString = connString1
       
        lst2.Items.Clear()
        cmdShow.Enabled = False
        ' The Contains test accepts only a name that is one of cmbFN's items, and that name is
        ' then used as the column in the query. The NULL and NOT NULL entries go in first, and
        ' cmdShow treats them as keywords rather than values.
        If cmbFN.Text <> "" AndAlso cmbFN.Items.Contains(cmbFN.Text) Then
            lst2.Items.Add("NULL")
            lst2.Items.Add("NOT NULL")
            Dim cn As String
            Dim cmd2 As SqlCommand
            ' Nulls and empty strings are left out because the NULL entry already covers them.
            ' Values come back sorted ascending.
            cn = "Select distinct " + cmbFN.Text + " from Papers where " + cmbFN.Text + " IS NOT NULL AND " + cmbFN.Text + "<>''   order by " + cmbFN.Text + " Asc"
            cmd2 = New SqlCommand(cn, sqlcon2)
            sqlcon2.Open()
            sqlDR = cmd2.ExecuteReader
            If sqlDR.HasRows Then
                While sqlDR.Read
                    lst2.Items.Add(sqlDR.Item(0))
                End While
            End If
            sqlcon2.Close()

        End If
    End Sub

    ''' <summary>
    ''' Reports only the first missing input, checking the field before the value. It is reached
    ''' from cmdShow when the guard there fails.
    ''' </summary>
    Private Sub Check()
        If cmbFN.Text = "" Or Not cmbFN.Items.Contains(cmbFN.Text) Then
            MsgBox("Please select a Filter On field.")
            cmbFN.Focus()
        ElseIf selVal = "" Then
            MsgBox("Please select a value from the  ListBox.")
            lst2.Focus()
        End If

    End Sub

    Dim stt As String
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Reset so the condition reflects only the items selected now, not those from an earlier
        ' Show.
        selVal = ""
        Dim i As Integer
        For i = 0 To lst2.Items.Count - 1

            If lst2.GetSelected(i) = True Then
                ' For these date columns, each selected item is converted to DateTime and written
                ' as yyyy-MM-dd. The comparison text then does not depend on how the list displays
                ' dates.
                If cmbFN.Text = "DatofAllot" Or cmbFN.Text = "DueDOS" Or cmbFN.Text = "ActDOS" Or cmbFN.Text = "DatOfAllotV" Or cmbFN.Text = "DueDOSV" Or cmbFN.Text = "ActDOSV" Or cmbFN.Text = "ScheduleDatOfExam" Then
                    Dim str As String
                    str = lst2.Items(i)


                    ' The two keyword entries become "IS NULL" or "IS NOT NULL" instead of an
                    ' equality test. Selecting both gives "col IS NULL OR col IS NOT NULL".
                    If str = "NULL" Or str = "NOT NULL" Then

                        If selVal <> "" Then
                            selVal = selVal + " OR " + cmbFN.Text + " IS " + str
                        Else
                            selVal = cmbFN.Text + " IS " + str
                        End If


                    Else
                        Dim dtStart As DateTime
                        dtStart = lst2.Items(i)

                        If selVal <> "" Then

                            selVal = selVal + " OR " + cmbFN.Text + "='" + Format(dtStart, "yyyy-MM-dd") + "'"

                        Else

                            selVal = cmbFN.Text + "='" + Format(dtStart, "yyyy-MM-dd") + "'"

                        End If
                    End If
                Else
                    ' For other columns, single quotes in a value are doubled. Example: on
                    ' Subject, selecting NULL and it's gives "Subject IS NULL OR Subject =
                    ' 'it''s'".
                    If lst2.Items(i).ToString <> "NULL" And lst2.Items(i).ToString <> "NOT NULL" Then

                        If selVal <> "" Then
                            selVal = selVal + " OR " + cmbFN.Text + " = '" + lst2.Items(i).ToString.Replace("'", "''") + "'"
                        Else
                            selVal = cmbFN.Text + " = '" + lst2.Items(i).ToString.Replace("'", "''") + "'"
                        End If
                    Else
                        If selVal <> "" Then
                            selVal = selVal + " OR " + cmbFN.Text + " IS " & lst2.Items(i)
                        Else
                            selVal = cmbFN.Text + " IS " & lst2.Items(i)

                        End If
                    End If

                End If
            End If
        Next
        ' Rows load only when a listed field and at least one value are present. Otherwise Check
        ' reports which one is missing.
        If cmbFN.Text <> "" And selVal <> "" And cmbFN.Items.Contains(cmbFN.Text) Then

            GB1.Visible = True
            cmdUpdate.Enabled = False
            cmdAllot.Enabled = False
            cmdValid.Enabled = False
            DataGrid3.Visible = True
            cmdShow.Enabled = False
            DataGrid3.DataSource = Nothing
            ds2.Clear()
            Dim cmd2 As SqlCommand
            ' connection is shared across handlers, so it is closed before its connection string is
            ' replaced.
            If connection.State = ConnectionState.Open Then connection.Close()
            connection.ConnectionString = connString1
            ' The grid's column indexes below depend on this column order. Index 13 is ActDOSV and
            ' 14 is ID, which is shown as AllotmentCode and read into txtID when a row is clicked.
            stt = "Select Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,ID,ScheduleDatOfExam,DescripAuthor,DescripValidator from Papers where  (" + selVal + ")"
            cmd2 = New SqlCommand(stt, connection)
            connection.Open()
            Try
                ' da2 and ds2 are replaced with fresh objects, so cmdUpdate's adapter is built
                ' from this query's select command.
                da2 = New SqlDataAdapter(cmd2)
                Dim m As New SqlCommandBuilder(da2)
                ds2 = New DataSet

                da2.Fill(ds2, "Papers")
            Finally
                connection.Close()
            End Try
            ' The grid is bound to ds2's table view, so edits change ds2's rows. That is what
            ' ds2.HasChanges detects in cmdUpdate.
            DataGrid3.DataSource = ds2.Tables("Papers").DefaultView
            DataGrid3.Visible = True
            DataGrid3.Columns(0).Width = 25
            DataGrid3.Columns(1).Width = 35
            DataGrid3.Columns(2).Width = 100
            DataGrid3.Columns(3).Width = 120
            DataGrid3.Columns(4).Width = 40
            DataGrid3.Columns(5).Width = 60
            DataGrid3.Columns(6).Width = 50
            DataGrid3.Columns(7).Width = 70
            DataGrid3.Columns(8).Width = 70
            DataGrid3.Columns(9).Width = 70
            DataGrid3.Columns(10).Width = 50
            DataGrid3.Columns(11).Width = 70
            DataGrid3.Columns(12).Width = 60
            DataGrid3.Columns(13).Width = 60
            DataGrid3.Columns(14).Width = 70
            ' Columns 13 and 14 are made read-only and tinted khaki.
            DataGrid3.Columns(14).DefaultCellStyle.BackColor = Color.Khaki
            DataGrid3.Columns(13).ReadOnly = True
            DataGrid3.Columns(13).DefaultCellStyle.BackColor = Color.Khaki
            DataGrid3.Columns(14).ReadOnly = True
            DataGrid3.Columns(14).HeaderText = "AllotmentCode"

            cmdUpdate.Visible = True
            cmdUpdate.Enabled = True
            txtID.Visible = True
            cmdValid.Visible = True
            cmdAllot.Visible = True
            cmdValid.Enabled = True
            cmdAllot.Enabled = True
            lblAllot.Visible = True
            GB2.Visible = True

        Else
            Check()
            Exit Sub
        End If

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' A successful Update accepts the saved rows by default, so clicking again without new
        ' edits reports no changes.
        If ds2.HasChanges Then

            ' This reuses the Papers select command built in cmdShow. The other buttons also
            ' assign stt, so stt is not used here.
            Dim da21 As New SqlDataAdapter(da2.SelectCommand)
            ' Update(ds2) looks for the source table "Table", so this mapping points it at the
            ' "Papers" table that Fill created.
            da21.TableMappings.Add("Table", "Papers")
            ' The builder generates insert, update and delete commands from the select. It needs
            ' that select to return a key column.
            Dim cmdb As New SqlCommandBuilder(da21)
            da21.Update(ds2)
            MsgBox("Successfully Updated.")
            cmdValid.Enabled = True
            cmdAllot.Enabled = True
        Else
            MsgBox("Sorry, No Changes has been made.")

        End If

    End Sub

    Private Sub cmdAllot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllot.Click
        ' txtID is filled only by a grid click and cleared by lst2_Click, so a row must be picked
        ' after each new value choice.
        If txtID.Text <> "" Then

            PaperAllot.Show()
        Else
            MsgBox("Sorry, Allotment Code can't be empty.")
        End If
    End Sub

    Private Sub cmdValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValid.Click
        If txtID.Text <> "" Then
            PaperValid.Show()
        Else
            MsgBox("Sorry, Allotment Code can't be empty.")
        End If
    End Sub

    ''' <summary>
    ''' Choosing a value empties the grid and txtID, and only Show is left enabled until rows are
    ''' reloaded.
    ''' </summary>
    Private Sub lst2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst2.Click
        ds2.Clear()
        DataGrid3.DataSource = Nothing
        cmdShow.Enabled = True
        cmdUpdate.Enabled = False
        cmdValid.Enabled = False
        cmdAllot.Enabled = False
        txtID.Text = ""
    End Sub

    Private Sub FilterOn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The result groups, grid and detail boxes stay hidden until Show first loads rows.
        GB1.Visible = False
        GB2.Visible = False
        DataGrid3.Visible = False
        txtBL.Visible = False
        txtPPL.Visible = False
        txtPh.Visible = False
        txtSub.Visible = False
        Dim sqlcmd As SqlCommand
        Dim cn As String
        Dim sqlCon As SqlConnection
        Dim sqlDR As SqlDataReader
        ' This fills cmbPPL from connString. The Syllabus button needs a PhasePlanLot chosen here.
        cn = "Select distinct PhasePlanLot from Papers  where PhasePlanLot<>'' and PhasePlanLot IS NOT NULL   order by PhasePlanLot Asc"
        sqlCon = New SqlConnection
        sqlCon.ConnectionString = connString
        sqlcmd = New SqlCommand(cn, sqlCon)
        sqlCon.Open()
        sqlDR = sqlcmd.ExecuteReader
        cmbPPL.Items.Clear()
        While sqlDR.Read
            cmbPPL.Items.Add(sqlDR.Item(0))
        End While
        sqlCon.Close()

    End Sub

    Private Sub DataGrid3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid3.Click
        ' If no row is selected or a cell is null, the failing line is skipped and the rest still
        ' run. The text boxes can then keep values from an earlier row.
        On Error Resume Next
        txtID.Text = DataGrid3.SelectedRows.Item(0).Cells(14).Value.ToString()
        txtBL.Text = DataGrid3.SelectedRows.Item(0).Cells(0).Value.ToString()
        txtPPL.Text = DataGrid3.SelectedRows.Item(0).Cells(2).Value.ToString()
        ' PaperType and TESTNo are joined with no separator.
        txtPh.Text = DataGrid3.SelectedRows.Item(0).Cells(3).Value.ToString() + DataGrid3.SelectedRows.Item(0).Cells(4).Value.ToString()
        txtSub.Text = DataGrid3.SelectedRows.Item(0).Cells(5).Value.ToString()
        cmdUpdate.Enabled = True
        cmdAllot.Enabled = True
        cmdValid.Enabled = True
        cmdShow.Enabled = False
    End Sub

    Private Sub cmdSubmit_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        If txtLoad.Text <> "" Then
            ' A faculty's load is the rows where they are Author and DueDOS is unset, plus the
            ' rows where they are Validator, DueDOS is set and ActDOS is not.
            stt = "Select * from Papers where  (Author='" + txtLoad.Text.Replace("'", "''") + "' AND DueDOS IS NULL ) or (Validator='" + txtLoad.Text.Replace("'", "''") + "' AND DueDOS IS NOT NULL AND ActDOS IS NULL)"
            ds1 = New DataSet
            ' The load is read from connString1 as Show reads, whatever connection Syllabus left in
            ' connection.
            da1 = New SqlDataAdapter(stt, connString1)
            da1.Fill(ds1, "Papers")
            DataGrid2.DataSource = ds1.Tables(0).DefaultView
            DataGrid2.AllowUserToAddRows = False
            DataGrid2.AllowUserToDeleteRows = False
            DataGrid2.AllowDrop = False

        Else
            MsgBox("Enter FacultyID for whom the load to be shown.")
            txtLoad.Focus()
        End If

    End Sub

    Private Sub cmdSyllabus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSyllabus.Click
        ' Both an allotment code from a grid row and a PhasePlanLot are needed before the syllabus
        ' lookup.
        If txtID.Text <> "" And cmbPPL.Text <> "" Then
            ' Existing syllabus rows are looked up on connString, not connString1, before the syllabus
            ' screen opens.
            stt = "Select * from Syllabus  where allotmentid='" + txtID.Text.Replace("'", "''") + "'"
            ds1 = New DataSet
            ' The shared connection is replaced by a new object on connString. cmdShow closes it
            ' and resets its string to connString1 before using it again.
            If connection.State = ConnectionState.Open Then connection.Close()
            connection = New SqlConnection
            connection.ConnectionString = connString
            da1 = New SqlDataAdapter(stt, connection)
            da1.Fill(ds1, "Syllabus")
            Dim msg As String
            ' If any syllabus row already exists for the code, the screen opens only when the user
            ' answers Yes to overwriting.
            If ds1.Tables(0).Rows.Count > 0 Then
                msg = MsgBox("The Syllabus for the Allotment ID: " + txtID.Text + " already exists. Do you want to Over write?", MsgBoxStyle.YesNo)
                If msg = vbYes Then
                    Syllabus.Show()
                End If
            Else
                Syllabus.Show()
            End If
        Else
            MsgBox("Allotment Code and PhasePlanLot can't be empty.")
        End If

    End Sub
End Class
