' Builds cascading lookups over the topic, batch, staff, subject and venue views, and inserts new
' rows into them from the form's tab inputs. Each combo box's Click handler composes a SELECT
' DISTINCT query. Its WHERE clause uses the values already entered above that combo, with each
' value passed through QuoteSqlValue, and the query goes to Loadcontrol together with the target
' combo. The insert buttons call clientsql3 to fill the shared dsClient3/daClient3 pair, attach a
' SqlCommandBuilder to that adapter, fill a new row by column position and push it with Update.
' Every insert handler reassigns those shared fields, so each one works only with the state it has
' just loaded.
Imports System.Data.SqlClient
Partial Public Class checktable1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a '...' literal: St. John's becomes St.
    ''' John''s, giving ='St. John''s' in the query. Nothing returns an empty string, so the filter
    ''' compares with '' instead of failing. No trimming happens here, so callers trim first where
    ''' they need to.
    ''' </summary>
    Private Function QuoteSqlValue(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

#Region "TABLE MODULE"

    ''' <summary>
    ''' First step of the topic cascade: levels are listed only for the class typed in cclass, and a
    ''' blank class runs no query at all.
    ''' </summary>
    Private Sub clevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles clevel.Click
        If Trim(cclass.Text) <> "" Then
            Call Loadcontrol("select distinct [level] from  topicsv where class='" & QuoteSqlValue(Trim(cclass.Text)) & "'", "l4", clevel)
        Else
            MsgBox("Please selet the class first.")
        End If
    End Sub

    ''' <summary>
    ''' Changing a selection leaves the combos below it holding their old text until they are
    ''' clicked and reloaded.
    ''' </summary>
    Private Sub clevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clevel.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Each later step checks only the combo directly above it but filters on every earlier one. If
    ''' an earlier box is blank, its trimmed text is '', so the query matches only rows whose column
    ''' equals an empty string.
    ''' </summary>
    Private Sub csccode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles csccode.Click
        If Trim(clevel.Text) <> "" Then
            Call Loadcontrol("select distinct [subject code] from  topicsv where class='" & QuoteSqlValue(Trim(cclass.Text)) & "' and [level]='" & QuoteSqlValue(Trim(clevel.Text)) & "'", "l4", csccode)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub csccode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode.SelectedIndexChanged

    End Sub

    Private Sub cplot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cplot.Click
        If Trim(csccode.Text) <> "" Then
            Call Loadcontrol("select distinct [topic lot] from  topicsv where class='" & QuoteSqlValue(Trim(cclass.Text)) & "' and [level]='" & QuoteSqlValue(Trim(clevel.Text)) & "' and [subject code]='" & QuoteSqlValue(Trim(csccode.Text)) & "'", "l4", cplot)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cplot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cplot.SelectedIndexChanged

    End Sub

    Private Sub ctpdesc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctpdesc.Click
        If Trim(cplot.Text) <> "" Then
            Call Loadcontrol("select distinct [topic description] from  topicsv where class='" & QuoteSqlValue(Trim(cclass.Text)) & "' and [level]='" & QuoteSqlValue(Trim(clevel.Text)) & "' and [subject code]='" & QuoteSqlValue(Trim(csccode.Text)) & "' and [topic lot]='" & QuoteSqlValue(Trim(cplot.Text)) & "'", "l4", ctpdesc)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub ctpdesc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctpdesc.SelectedIndexChanged

    End Sub

    Private Sub cconceptcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cconceptcode.Click
        If Trim(ctpdesc.Text) <> "" Then
            Call Loadcontrol("select distinct [concept code] from  topicsv where class='" & QuoteSqlValue(Trim(cclass.Text)) & "' and [level]='" & QuoteSqlValue(Trim(clevel.Text)) & "' and [subject code]='" & QuoteSqlValue(Trim(csccode.Text)) & "' and [topic lot]='" & QuoteSqlValue(Trim(cplot.Text)) & "' and  [topic description]='" & QuoteSqlValue(Trim(ctpdesc.Text)) & "'", "l4", cconceptcode)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cconceptcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cconceptcode.SelectedIndexChanged

    End Sub

    Private Sub clinkprev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles clinkprev.Click
        If Trim(cconceptcode.Text) <> "" Then
            ' The last step filters on all six earlier values, and its text becomes item 6 of the
            ' row Button25 inserts.
            Call Loadcontrol("select distinct [link previous] from  topicsv where class='" & QuoteSqlValue(Trim(cclass.Text)) & "' and [level]='" & QuoteSqlValue(Trim(clevel.Text)) & "' and [subject code]='" & QuoteSqlValue(Trim(csccode.Text)) & "' and [topic lot]='" & QuoteSqlValue(Trim(cplot.Text)) & "' and  [topic description]='" & QuoteSqlValue(Trim(ctpdesc.Text)) & "' and  [concept code]='" & QuoteSqlValue(Trim(cconceptcode.Text)) & "'", "l4", clinkprev)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub clinkprev_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clinkprev.SelectedIndexChanged

    End Sub

    Private Sub Button25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button25.Click
        Button25.Enabled = False
        Try

            ' This query gives table 0 of dsClient3 the topicsv columns that NewRow copies. Any
            ' rows it returns stay unchanged, so Update does not send them back.
            Call clientsql3("Select * from topicsv where [concept code]='1234'", "f1")
            ' The builder attaches to daClient3 and derives, from the adapter's SELECT, the INSERT
            ' that Update uses for the added row.
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            ' Values go in by position, so items 0 to 6 must follow the column order returned by
            ' SELECT * on topicsv.
            dsrClient3.Item(0) = Trim(cclass.Text)
            dsrClient3.Item(1) = Trim(clevel.Text)
            dsrClient3.Item(2) = Trim(csccode.Text)
            dsrClient3.Item(3) = Trim(cplot.Text)
            dsrClient3.Item(4) = Trim(ctpdesc.Text)
            dsrClient3.Item(5) = Trim(cconceptcode.Text)
            dsrClient3.Item(6) = Trim(clinkprev.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            ' Only the newly added row is sent. On any failure, the catch shows the full exception
            ' text.
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button25.Enabled = True
        End Try
        ' The button is re-enabled on both paths, so it is disabled only while the insert runs.
        Button25.Enabled = True
    End Sub

#End Region
#Region "FACULTY-BATCH/SUBJECT MODULE"

    Private Sub cbcode6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbcode6.Click
        ' Batch codes are limited to the centre shown in lstudy16, and that text is quoted but not
        ' trimmed.
        Call Loadcontrol("Select distinct [batch code] from batchdetailsv where [study centre code]='" & QuoteSqlValue(lstudy16.Text) & "' order by [batch code]", "l3", cbcode6)
    End Sub

    Private Sub cbcode6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbcode6.SelectedIndexChanged

    End Sub

    Private Sub cscode7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cscode7.Click
        Call Loadcontrol("Select distinct [subject code] from subjectsv  order by [subject code]", "l3", cscode7)
    End Sub

    Private Sub cscode7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cscode7.SelectedIndexChanged

    End Sub

    Private Sub csid6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles csid6.Click
        ' Staff ids are limited to those whose reporting centre matches lstudy16's text.
        Call Loadcontrol("Select distinct [Employee id] from staffdetailsv where [reporting centre]='" & QuoteSqlValue(lstudy16.Text) & "' order by [employee id]", "l3", csid6)
    End Sub

    Private Sub csid6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csid6.SelectedIndexChanged

    End Sub

    Private Sub Button27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button27.Click
        Button27.Enabled = False
        Try

            ' The employee-code filter only shapes the loaded table. The new row's columns are
            ' taken from it whether or not matching rows exist.
            Call clientsql3("Select * from facultybatchassociationv where [employee code]='" & QuoteSqlValue(Trim(ceid.Text)) & "'", "f1")
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            ' Item 0 is never set, so the new row keeps that column's DefaultValue, or DBNull if
            ' it has none.
            dsrClient3.Item(1) = Trim(lstudy16.Text)
            dsrClient3.Item(2) = Trim(cbcode6.Text)
            dsrClient3.Item(3) = Trim(cscode7.Text)
            dsrClient3.Item(4) = Trim(csid6.Text)
            ' Convert.ToDateTime reads the picker text using the current culture. The date is
            ' written as yyyy-MM-dd, as controltable1's insert does. When the picker text is empty
            ' the column is left unset.
            If dtp17.Text <> "" Then dsrClient3.Item(5) = Convert.ToDateTime(dtp17.Text).ToString("yyyy-MM-dd")
            If dtp18.Text <> "" Then dsrClient3.Item(6) = Convert.ToDateTime(dtp18.Text).ToString("yyyy-MM-dd")
            ' Items 7 and 8 take the trimmed change and class text, so this row spans nine columns
            ' in total.
            dsrClient3.Item(7) = Trim(tchange6.Text)
            dsrClient3.Item(8) = Trim(tclass6.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button27.Enabled = True
        End Try
        Button27.Enabled = True


    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Try
            ' The cursor is reset inside Try and again after it, so it returns to normal whether
            ' or not Update throws. A failed save shows only a generic message.
            Cursor = Cursors.WaitCursor
            ' Sends the pending grid edits held in ttc1's dsedit table "subjects" (filled by
            ' ttc1.editTable) back through ttc1.daedit. Rows the user didn't change are not sent.
            ttc1.daedit.Update(ttc1.dsedit, "subjects")
            MsgBox("Successfully saved")
            DataGridView1.Refresh()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox("Error in saving Data.")
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub cvenue18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cvenue18.Click
        ' Venues are filtered on Main.sccode, not on lstudy18, which Button29 writes as the row's
        ' centre.
        Call Loadcontrol("Select distinct [venue] from venuesv where [study centre code] =  '" & QuoteSqlValue(Main.sccode.Text) & "' order by [venue]", "l3", cvenue18)
    End Sub

    Private Sub cvenue18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cvenue18.SelectedIndexChanged

    End Sub

    Private Sub Button29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button29.Click
        Button29.Enabled = False
        Try
            ' Filtering on batch lot and centre only shapes the loaded table. The new row is added
            ' to it even when a matching batch is already there.
            Call clientsql3("Select * from batchdetailsv where [batch lot]='" & QuoteSqlValue(Trim(tblot18.Text)) & "' and [study centre code]='" & QuoteSqlValue(lstudy18.Text) & "'", "f1")
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            ' lstudy18 is written untrimmed, while the other text items are trimmed.
            dsrClient3.Item(0) = lstudy18.Text
            dsrClient3.Item(1) = Trim(tblot18.Text)
            dsrClient3.Item(2) = Trim(tbcode18.Text)
            dsrClient3.Item(3) = Trim(cvenue18.Text)
            ' Empty picker text leaves the date column unset, as in Button27.
            If dtp19.Text <> "" Then dsrClient3.Item(4) = Convert.ToDateTime(dtp19.Text).ToString("yyyy-MM-dd")
            If dtp20.Text <> "" Then dsrClient3.Item(5) = Convert.ToDateTime(dtp20.Text).ToString("yyyy-MM-dd")
            dsrClient3.Item(6) = Trim(trem18.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            ' Unlike the other insert handlers, this one does not show the exception text.
            MsgBox("Not saved!!! Please check the inputs.")
            Button29.Enabled = True
        End Try
        Button29.Enabled = True
    End Sub
    ''' <summary>
    ''' Removing the pages only detaches them from TabControl1. The TabPage fields still hold them,
    ''' so they can be added back later.
    ''' </summary>
    Private Sub remtabs1()
        TabControl1.TabPages.Remove(TabPage1)
        TabControl1.TabPages.Remove(TabPage2)
        TabControl1.TabPages.Remove(TabPage3)
        TabControl1.TabPages.Remove(TabPage4)
        TabControl1.TabPages.Remove(TabPage5)
        TabControl1.TabPages.Remove(TabPage6)
        TabControl1.TabPages.Remove(TabPage7)
        TabControl1.TabPages.Remove(TabPage8)
        TabControl1.TabPages.Remove(TabPage9)
        TabControl1.TabPages.Remove(TabPage10)

    End Sub
#End Region
End Class
