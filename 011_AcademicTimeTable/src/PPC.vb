''' <summary>
''' Lets a user pick a class, phase plan lot, subject code and phase name, then loads the matching
''' phase plan rows into a grid to edit and save. Each combo box refills its list from distinct
''' values in phaseplancodev when clicked. The list is narrowed by earlier choices only when all of
''' those choices are filled, so picking in order from class to phase name gives the shortest lists.
''' The find button loads rows from phaseplancodet through ttc1.editTable under the table name WEL,
''' and the save button updates the dataset table of that same name through ttc1.daedit.
''' </summary>
Public Class PPC

    Private Sub PPC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Change_Resolution(Me, True)

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a typed value stays inside one quoted SQL string literal, e.g.
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub Bfindreplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bfindreplace.Click
        ' Or, not OrElse, evaluates all four texts, and any blank one stops the search before a
        ' query is built.
        If cmbclass.Text = "" Or _
           cmbpplot.Text = "" Or _
           cmbsubject.Text = "" Or _
           cmbpname.Text = "" Then
            MsgBox("All inputs are compulsory")
            Exit Sub
        End If

        Dim sql As Object = ""

        ' This grid query uses the unspaced column names of phaseplancodet, while the combo lists
        ' read spaced names from phaseplancodev.
        sql = "Select * from phaseplancodet where class='" & SqlText(cmbclass.Text) & "'  and  [phaseplanlot]='" & SqlText(cmbpplot.Text) & "'  and  [subjectcode]='" & SqlText(cmbsubject.Text) & "' and [phasename]='" & SqlText(cmbpname.Text) & "' "

        ttc1.editTable(sql, "WEL", DataGridView1)
        ' The user may add new rows, but the first column is set read-only so its values can't be
        ' typed over.
        DataGridView1.AllowUserToAddRows = True
        DataGridView1.Columns(0).ReadOnly = True

    End Sub

    Private Sub cmbclass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbclass.Click
        ttc1.mastersql1("Select distinct class from phaseplancodev order by class", "sq1")
        ' Items are cleared only when the query returns rows, so an empty result leaves the
        ' previous list in place.
        If ttc1.dsMaster1.Tables(0).Rows.Count > 0 Then
            cmbclass.Items.Clear()
            For i As Object = 0 To ttc1.dsMaster1.Tables(0).Rows.Count - 1
                ' Null values are skipped so no blank entry appears in the list.
                If IsDBNull(ttc1.dsMaster1.Tables(0).Rows(i)(0)) = False Then
                    cmbclass.Items.Add(ttc1.dsMaster1.Tables(0).Rows(i)(0))
                End If
            Next
        End If

    End Sub

    Private Sub cmbclass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbclass.SelectedIndexChanged

    End Sub

    Private Sub cmbpplot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpplot.Click
        Dim sql As Object = ""

        ' With no class chosen, every lot in the view is offered.
        If cmbclass.Text <> "" Then
            sql = "Select distinct [phase plan lot] from phaseplancodev where class='" & SqlText(cmbclass.Text) & "' order by [phase plan lot]"
        Else
            sql = "Select distinct [phase plan lot] from phaseplancodev order by [phase plan lot]"
        End If

        ttc1.mastersql1(sql, "sq1")
        If ttc1.dsMaster1.Tables(0).Rows.Count > 0 Then
            cmbpplot.Items.Clear()
            For i As Object = 0 To ttc1.dsMaster1.Tables(0).Rows.Count - 1
                If IsDBNull(ttc1.dsMaster1.Tables(0).Rows(i)(0)) = False Then
                    cmbpplot.Items.Add(ttc1.dsMaster1.Tables(0).Rows(i)(0))
                End If
            Next
        End If

    End Sub

    Private Sub cmbpplot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpplot.SelectedIndexChanged

    End Sub

    Private Sub cmbsubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsubject.Click
        Dim sql As Object = ""

        ' Both earlier choices must be filled to apply the filter; if either is blank, the full
        ' subject list is shown.
        If cmbclass.Text <> "" And cmbpplot.Text <> "" Then
            sql = "Select distinct [subject code] from phaseplancodev where class='" & SqlText(cmbclass.Text) & "'  and  [phase plan lot]='" & SqlText(cmbpplot.Text) & "' order by [subject code]"
        Else
            sql = "Select distinct [subject code] from phaseplancodev order by [subject code]"
        End If

        ttc1.mastersql1(sql, "sq1")
        If ttc1.dsMaster1.Tables(0).Rows.Count > 0 Then
            cmbsubject.Items.Clear()
            For i As Object = 0 To ttc1.dsMaster1.Tables(0).Rows.Count - 1
                If IsDBNull(ttc1.dsMaster1.Tables(0).Rows(i)(0)) = False Then
                    cmbsubject.Items.Add(ttc1.dsMaster1.Tables(0).Rows(i)(0))
                End If
            Next
        End If

    End Sub

    Private Sub cmbsubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsubject.SelectedIndexChanged

    End Sub

    Private Sub cmbpname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpname.Click
        Dim sql As Object = ""

        ' All three earlier choices must be filled to apply the filter; otherwise every phase name
        ' is listed.
        If cmbclass.Text <> "" And cmbpplot.Text <> "" And cmbsubject.Text <> "" Then
            sql = "Select distinct [phase name] from phaseplancodev where class='" & SqlText(cmbclass.Text) & "'  and  [phase plan lot]='" & SqlText(cmbpplot.Text) & "'  and  [subject code]='" & SqlText(cmbsubject.Text) & "' order by [phase name]"
        Else
            sql = "Select distinct [phase name] from phaseplancodev order by [phase name]"
        End If

        ttc1.mastersql1(sql, "sq1")
        If ttc1.dsMaster1.Tables(0).Rows.Count > 0 Then
            cmbpname.Items.Clear()
            For i As Object = 0 To ttc1.dsMaster1.Tables(0).Rows.Count - 1
                If IsDBNull(ttc1.dsMaster1.Tables(0).Rows(i)(0)) = False Then
                    cmbpname.Items.Add(ttc1.dsMaster1.Tables(0).Rows(i)(0))
                End If
            Next
        End If

    End Sub

    Private Sub cmbpname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpname.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Writes the grid's edits, including added rows, back through the adapter for the WEL
            ' table that Bfindreplace_Click loaded. On failure, the cursor is reset and the
            ' exception goes to ttc1.errormessages instead of the success message.
            ttc1.daedit.Update(ttc1.dsedit, "WEL")
            MsgBox("Successfully saved")
            DataGridView1.Refresh()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ttc1.errormessages(ex)
        End Try
    End Sub

    Private Sub PPC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
