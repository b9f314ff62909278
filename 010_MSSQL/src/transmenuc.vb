' Looks up a student by enrollment number and loads any transfer request still open for them, for
' a form that is split over partial class files. display queries eexportqq for the number and
' copies columns, picked by position, into the detail labels. Button4_Click checks the number and
' the user's rights, runs display and the other loaders, then reads the unfinalised ptransfers row
' over the OleDb connection and its sno over the SqlClient connection. dsMaster1, dsMaster2 and
' allow are shared with other handlers. dsMaster2 holds the eexportqq result only until
' Button4_Click refills it, so display must run before that refill.
Imports MSSQL.m1
Imports MSSQL.MySqlHelper
Imports System.Data.SqlClient
Partial Public Class transmenuc
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents lstat As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents lrby As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbbatch As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Cmbplan As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents cmbprog As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents cmbstudy As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lstatus As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmbmode As System.Windows.Forms.ComboBox
    Friend WithEvents treason As System.Windows.Forms.TextBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lddate As System.Windows.Forms.Label
    Friend WithEvents ldreply As System.Windows.Forms.Label
    Friend WithEvents loldfeeplan As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' teno holds the enrollment number that both display and Button4_Click use as the lookup key.
    ''' </summary>
    Friend WithEvents teno As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label

    Private Sub display()
        Dim sql As Object

        sql = ""

        ' Doubling each single quote keeps a typed number inside the SQL string literal, so O'1
        ' becomes 'O''1'.
        sql = "select * from eexportqq where enrollmentno='" & teno.Text.Replace("'", "''") & "'"
        ' display then reads the first table of dsMaster2, so it depends on tempsql leaving this
        ' query's result there.
        tempsql(sql, "eexq")

        ' Every label is set back to the designer's "Not Available" first, so with no matching
        ' row none keeps details of a previously loaded student.
        For Each lbl As System.Windows.Forms.Label In New System.Windows.Forms.Label() {Label28, Label27, Label26, Label25, Label24, Label23, Label22, Label46, Label45, Label44, Label43, Label42, Label41, Label40, Label39, loldfeeplan, Label63}
            lbl.Text = "Not Available"
        Next
        ' With zero rows, every label keeps the "Not Available" text set just above.
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            With dsMaster2.Tables(0)
                ' Columns are taken by position from select *, so adding or reordering columns in
                ' eexportqq moves values into the wrong labels. If the number matches several
                ' rows, only the first is read. A null column leaves that label "Not Available".
                If Not IsDBNull(.Rows(0).Item(33)) Then Label28.Text = .Rows(0).Item(33).ToString
                If Not IsDBNull(.Rows(0).Item(34)) Then Label27.Text = .Rows(0).Item(34).ToString
                If Not IsDBNull(.Rows(0).Item(48)) Then Label26.Text = .Rows(0).Item(48).ToString
                If Not IsDBNull(.Rows(0).Item(49)) Then Label25.Text = .Rows(0).Item(49).ToString
                If Not IsDBNull(.Rows(0).Item(50)) Then Label24.Text = .Rows(0).Item(50).ToString
                If Not IsDBNull(.Rows(0).Item(51)) Then Label23.Text = .Rows(0).Item(51).ToString
                If Not IsDBNull(.Rows(0).Item(53)) Then Label22.Text = .Rows(0).Item(53).ToString

                If Not IsDBNull(.Rows(0).Item(13)) Then Label46.Text = .Rows(0).Item(13).ToString

                If Not IsDBNull(.Rows(0).Item(11)) Then Label45.Text = .Rows(0).Item(11).ToString
                If Not IsDBNull(.Rows(0).Item(39)) Then Label44.Text = .Rows(0).Item(39).ToString
                If Not IsDBNull(.Rows(0).Item(78)) Then Label43.Text = .Rows(0).Item(78).ToString
                If Not IsDBNull(.Rows(0).Item(90)) Then Label42.Text = .Rows(0).Item(90).ToString
                If Not IsDBNull(.Rows(0).Item(40)) Then Label41.Text = .Rows(0).Item(40).ToString

                If Not IsDBNull(.Rows(0).Item(79)) Then Label40.Text = .Rows(0).Item(79).ToString
                If Not IsDBNull(.Rows(0).Item(91)) Then Label39.Text = .Rows(0).Item(91).ToString

                If Not IsDBNull(.Rows(0).Item(3)) Then loldfeeplan.Text = .Rows(0).Item(3).ToString 'loldfeeplan
                If Not IsDBNull(.Rows(0).Item(21)) Then Label63.Text = .Rows(0).Item(21).ToString

            End With
        Else

        End If
    End Sub

    ''' <summary>
    ''' Proceed: for an enrollment of the user's centres, shows its current details, the totals
    ''' paid and the centres to move to, and the transfer request still open for it (who raised and
    ''' approved it, its status and reply): Finalise Transfer shows once that request is approved
    ''' (valid 3), Cancel Request and Reprint Report once there is one.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Trim makes a number of only spaces count as empty, and the handler then returns without
        ' clearing anything shown before.
        If Trim(teno.Text) = "" Then Exit Sub
        ' A failed rights check stops the handler before any data is loaded or any control is
        ' enabled.
        If chkrights(Trim(teno.Text)) = False Then Exit Sub
        ' display must run before the sno query below, because that query resets dsMaster2 and
        ' drops the eexportqq table that display reads.
        display()
        filltable()
        loadpc()
        cmbstudy.Enabled = True
        Cmbplan.Enabled = True
        cmbbatch.Enabled = True
        Button6.Enabled = True
        Button8.Enabled = True
        ' Finalise Transfer (Button5) reads the open request from dsMaster1.
        connectMaster1Database()
        ' OleDb binds parameters by position to each ?, so the name "@eno" has no effect and only
        ' the order of Parameters matters.
        daMaster1 = New OleDb.OleDbDataAdapter("select * from ptransfers where enrollmentno=? and finalised=0", conMaster1)
        daMaster1.SelectCommand.Parameters.AddWithValue("@eno", Trim(teno.Text))
        ' Reset drops the tables and schema left by an earlier lookup, so Tables(0) is always this
        ' fill's tcheck result.
        dsMaster1.Reset()
        daMaster1.Fill(dsMaster1, "tcheck")
        ' allow is cleared on every Proceed, so an approved request of the previous enrollment
        ' cannot leave Finalise Transfer showing.
        allow = False
        ' If several unfinalised requests exist for the number, only the first returned row is
        ' shown and checked.
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            With dsMaster1.Tables(0).Rows(0)
                lrby.Text = .Item(13).ToString
                lstat.Text = .Item(14).ToString
                Label61.Text = .Item(15).ToString
                lddate.Text = .Item(16).ToString
                ldreply.Text = .Item(17).ToString
                ' Val turns the text into a number: "3" and "3.0" give 3 and allow, while "2" or
                ' an empty value gives 0 or 2 and does not.
                allow = (Val(.Item(18).ToString) = 3)
            End With
            Button12.Visible = True
            Button12.Enabled = True
            Button7.Visible = True
            ' Reprint Report reads the request's sno from dsMaster2.
            connectMaster2Database()
            ' SqlClient binds by name, so the @eno in the query text must match the parameter name
            ' added on the next line.
            daMaster2 = New SqlClient.SqlDataAdapter("select sno from ptransfers where enrollmentno=@eno and finalised=0", conMaster2)
            daMaster2.SelectCommand.Parameters.AddWithValue("@eno", Trim(teno.Text))
            ' After this reset, dsMaster2 holds only the sno table, and any later reader of
            ' dsMaster2 sees that table, not the student's details. The labels that display has
            ' already filled are unaffected.
            dsMaster2.Reset()
            daMaster2.Fill(dsMaster2, "tsno")
        End If
        ' This line sits outside the If, so Button5 is also hidden when no open request is found,
        ' because allow stays False in that case.
        Button5.Visible = allow
    End Sub

End Class
