Partial Public Class ttc1
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Loads the chosen table read-only into DataGridView1. The query is whatever phasequery was
    ''' last built: with no filter column selected it is the bare view name, and with one selected
    ''' the typed text and a closing %' complete its open like pattern.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox1.SelectedItems.Count = 1 Then
            Me.Cursor = Cursors.WaitCursor
            If ListBox2.SelectedItems.Count = 0 Then
                edittablename = ListBox1.SelectedItem.ToString
                DataGridView1.Refresh()
                viewTable("Select * from " & phasequery, edittablename, DataGridView1)
                ' Button3 is disabled after a read-only load; Button1_Click enables it again after
                ' an edit load.
                Button3.Enabled = False
            ElseIf ListBox2.SelectedItems.Count = 1 Then
                edittablename = ListBox1.SelectedItem.ToString
                DataGridView1.Refresh()
                ' Doubling single quotes keeps typed text such as O'Neil inside the string
                ' literal.
                viewTable("Select * from " & phasequery & Replace(Trim(TextBox1.Text), "'", "''") & "%'", edittablename, DataGridView1)
                Button3.Enabled = False
            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

   
    ''' <summary>
    ''' Builds an open filter from the table and the column, so "Batch Details" with column Lot
    ''' gives "BatchDetailsv  where [Lot] like '%". The callers must append the text and close it.
    ''' </summary>
    Private Sub ListBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.LostFocus
        If Trim(ListBox2.Text) <> "" Then
            edittablename = ListBox1.SelectedItem.ToString
            DataGridView1.Refresh()
            ' Removing spaces and adding "v" gives the name of the view that is queried.
            phasequery = Replace(Trim(ListBox1.Text), " ", "") & "v  where [" & Trim(ListBox2.Text) & "] like '%"
        Else
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Recounts the matching rows on each change of the text and shows the count from the first
        ' cell of dsMaster.
        If Trim(TextBox1.Text) <> "" AndAlso ListBox1.SelectedItem IsNot Nothing Then
            edittablename = ListBox1.SelectedItem.ToString
            DataGridView1.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ' "like" is present only after a filter column was chosen.
            If InStr(phasequery, "like") > 0 Then
                mastersql("Select count(*) from " & phasequery & Replace(Trim(TextBox1.Text), "'", "''") & "%'", "List2")
                Label9.Text = dsMaster.Tables(0).Rows(0).Item(0).ToString & " record(s) found."
            Else
                Me.Cursor = Cursors.WaitCursor
                mastersql("Select count(*) from " & phasequery, "List2")
                Label9.Text = dsMaster.Tables(0).Rows(0).Item(0).ToString & " record(s) found."
            End If
            Me.Cursor = Cursors.Default
        Else
            ' Empty text reports zero without querying the database.
            Label9.Text = " 0 record(s) found."
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        End
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both flags are cleared before every edit load.
        rowaddflag = False
        addflag = False
        If ListBox1.SelectedItems.Count = 1 Then
            ' Any table whose name contains "Programs" is refused before loading.
            If InStr(ListBox1.Text, "Programs") > 0 Then
                MsgBox("sorry, to edit this table Please contact Ixretor.")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            If ListBox2.SelectedItems.Count = 0 Then
                edittablename = ListBox1.SelectedItem.ToString
                DataGridView1.Refresh()
                editTable("Select * from " & phasequery, edittablename, DataGridView1)
                Button3.Enabled = True
            ElseIf ListBox2.SelectedItems.Count = 1 Then
                edittablename = ListBox1.SelectedItem.ToString
                DataGridView1.Refresh()
                editTable("Select * from " & phasequery & Replace(Trim(TextBox1.Text), "'", "''") & "%'", edittablename, DataGridView1)
                Button3.Enabled = True
            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

End Class
