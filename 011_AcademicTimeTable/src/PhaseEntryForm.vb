' Lets the user pick a centre code from the list held in the main form, then a batch code for that
' centre, and then edit and save that batch's PhaseTab rows in a grid. Batch codes load when the
' batch combo gets focus. Choosing a batch, or leaving the combo, fills the shared DataSet ds and
' binds it to the grid. Str1 is also shared: the save handler reuses it as the select text for a
' fresh adapter, so a batch must be loaded before saving. Saving happens only when CentreChecking
' returns 1.
Imports System.Data
Imports System.Data.OleDb

Public Class PhaseEntryForm
    Private conn As String = CN1
    Private conn1 As String = CN2
    Private cmd As SqlClient.SqlCommand
    Private sqlConn As New SqlClient.SqlConnection
    Private da As SqlClient.SqlDataAdapter
    Private ds As DataSet
    Private dr As SqlClient.SqlDataReader
    Private Str As String
    Private Str1 As String


    Private Sub PhaseEntryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Change_Resolution(Me, True)

        Dim CentreCodeString() As String

        'adding currently assigned centre codes to combo
        If Mainfrm.txtCC.Text <> "" Then
            ' Splitting "A1,B2" gives the two items "A1" and "B2". No trimming is done, so "A1,
            ' B2" adds " B2" with a leading space.
            CentreCodeString = Mainfrm.txtCC.Text.Split(",")

            For intLoop As Integer = 0 To UBound(CentreCodeString)
                cmbCC.Items.Add(CentreCodeString(intLoop))
            Next
        End If

        ' The grid and the update button stay disabled until a batch has been loaded into the
        ' grid.
        DataGrid1.Enabled = False
        cmdUpdate.Enabled = False

        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub cmbBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBC.Click

    End Sub

    Private Sub cmbBC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBC.GotFocus

        ' The one sqlConn object is reused, and its ConnectionString cannot be changed while it is
        ' open, so it is closed first.
        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()

        If cmbCC.Text <> "" Then

            cmbBC.Items.Clear()
            cmbBC.Text = ""

            sqlConn.ConnectionString = conn

            sqlConn.Open()

            ' The wildcards match any CentCode that contains the chosen code, so picking "A1" also
            ' lists batches of "A10".
            Str = "select Distinct Batchcode from BatchDetails where CentCode LIKE '%' + @CentCode + '%' AND BatchCode IS NOT NULL order by BatchCode Asc"
            cmd = New SqlClient.SqlCommand(Str, sqlConn)
            cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            dr = cmd.ExecuteReader

            While dr.Read

                cmbBC.Items.Add(dr(0))

            End While

            sqlConn.Close()
        Else : MsgBox("Please select a Centre Code.") : cmbCC.Focus()
        End If

    End Sub

    Private Sub cmbBC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBC.LostFocus

        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        sqlConn.ConnectionString = conn

        ' This select aliases SNo as CentreCode and keeps it in the grid. SelectedIndexChanged
        ' overwrites Str1 without the alias, so saving uses whichever handler ran last.
        Str1 = "select Phase,Batchcode,CentCode,SNo As CentreCode from PhaseTab where BatchCode=@BatchCode  AND BatchCode IS NOT NULL"
        cmd = New SqlClient.SqlCommand(Str1, sqlConn)
        cmd.Parameters.AddWithValue("@BatchCode", cmbBC.Text)

        da = New SqlClient.SqlDataAdapter(cmd)

        ' The builder derives insert, update and delete commands from the select, which requires
        ' the query to return a key column.
        Dim dBuilder As New SqlClient.SqlCommandBuilder(da)
        ds = New DataSet()

        da.Fill(ds, "PhaseTab")
        DataGrid1.DataSource = ds.Tables(0).DefaultView
        DataGrid1.Focus()

        ' The batch and centre columns are locked and shaded; CellEnter writes their values
        ' instead.
        DataGrid1.Columns(1).ReadOnly = True
        DataGrid1.Columns(2).ReadOnly = True
        DataGrid1.Columns(1).DefaultCellStyle.BackColor = Color.DarkKhaki
        DataGrid1.Columns(2).DefaultCellStyle.BackColor = Color.DarkKhaki

        DataGrid1.Enabled = True
        DataGrid1.Visible = True
        cmdUpdate.Enabled = True

    End Sub

    Private Sub cmbBC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBC.SelectedIndexChanged

        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()

        ' No connection string is set here, so this relies on GotFocus or LostFocus having set it
        ' earlier.
        Str1 = "select Phase,Batchcode,CentCode,SNo from PhaseTab where BatchCode=@BatchCode  AND BatchCode IS NOT NULL"
        cmd = New SqlClient.SqlCommand(Str1, sqlConn)
        cmd.Parameters.AddWithValue("@BatchCode", cmbBC.Text)

        da = New SqlClient.SqlDataAdapter(cmd)

        Dim dBuilder As New SqlClient.SqlCommandBuilder(da)
        ds = New DataSet()

        da.Fill(ds, "PhaseTab")
        DataGrid1.DataSource = ds.Tables(0).DefaultView
        DataGrid1.Focus()

        DataGrid1.Columns(1).ReadOnly = True
        DataGrid1.Columns(2).ReadOnly = True
        DataGrid1.Columns(1).DefaultCellStyle.BackColor = Color.DarkKhaki
        DataGrid1.Columns(2).DefaultCellStyle.BackColor = Color.DarkKhaki
        ' Column 3 is SNo, kept from the user: it stays in the table but leaves the grid (under
        ' Mono, Tab out of CentCode went into it hidden, and the next row's typing was lost).
        DataGrid1.Columns.RemoveAt(3)

        DataGrid1.Enabled = True
        DataGrid1.Visible = True
        cmdUpdate.Enabled = True

    End Sub

    Private Sub DataGrid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellEnter

        ' Batch and centre columns are read-only in the grid, so this is the only place that fills
        ' them, including on newly added rows (put into the table by NewRowEntered, for Mono).
        If NewRowEntered(DataGrid1, ds.Tables(0), e) Then Exit Sub
        DataGrid1.CurrentRow.Cells(1).Value = cmbBC.Text
        DataGrid1.CurrentRow.Cells(2).Value = cmbCC.Text

    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        Dim cen_int As Integer

        cen_int = CentreChecking(cmbCC.Text)

        If cen_int = 1 Then

            ' Rows are pruned before HasChanges is tested, so any rows removed here are neither
            ' counted as changes nor sent to the database.
            DropUntouchedNewRows(DataGrid1, ds.Tables(0), "Phase")
            If ds.HasChanges Then

                ' A fresh adapter over the same select and parameter lets the builder match the
                ' loaded columns. Update(ds) looks for a source table named "Table", and the
                ' mapping points it at the "PhaseTab" table filled earlier.
                Dim da As New SqlClient.SqlDataAdapter(Str1, sqlConn)
                da.SelectCommand.Parameters.AddWithValue("@BatchCode", cmbBC.Text)
                da.TableMappings.Add("Table", "PhaseTab")
                Dim cb As New SqlClient.SqlCommandBuilder(da)
                Debug.WriteLine(cb.GetUpdateCommand.CommandText)
                da.Update(ds)

                MsgBox("Successfully Updated.")
                ' Clearing empties the grid, and the button stays off until a batch is loaded
                ' again.
                ds.Clear()
                cmdUpdate.Enabled = False

            Else
                MsgBox("Sorry, No Changes has been made.")
            End If

        End If

    End Sub

    Private Sub PhaseEntryForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

End Class
