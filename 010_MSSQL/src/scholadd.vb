''' <summary>
''' Records a new scholarship and applies it as credit rows against an enrolled student's fee dues.
''' Button1_Click checks the inputs and inserts the scholarship into otherschols, then reads it
''' back. It then walks the comma-separated fee heads and values in step, writing negative feedues
''' rows for matching rows of the enrollment1 collections grid. It uses counters to check that the
''' two lists line up and firstFeeDueMode to copy an existing payment mode. Afterwards it reloads
''' both enrollment1 grids and closes, while Load fills the fee-category list and fee-head grid.
''' </summary>
Public Class scholadd

    ''' <summary>
    ''' Returns how many times strDelimiter occurs in strInput, searching from position 1 and
    ''' resuming one character after each match's start; "A,B," with "," gives 2, and a string
    ''' without the delimiter gives 0.
    ''' </summary>
    Function counters(ByVal strInput As String, ByVal strDelimiter As String) As Integer

        Const cCount As Integer = 1
        Dim lngIndex As Integer, lngCount As Integer
        ' InStr positions are 1-based, so the search starts at the first character.
        lngIndex = cCount

        Do While (InStr(lngIndex, strInput, strDelimiter) <> 0)
            lngCount = lngCount + 1
            lngIndex = InStr(lngIndex, strInput, strDelimiter) + 1
        Loop

        counters = lngCount

    End Function

    ''' <summary>
    ''' Returns the text of column index 9 of the first feedues row for this enrollment, fee head
    ''' and category, or "" when nothing matches; since the query uses select *, the result depends
    ''' on the table's column order.
    ''' </summary>
    Private Function firstFeeDueMode(ByVal eno As String, ByVal feehead As String, ByVal feecategory As String) As String
        Dim mode As String = ""
        ' Using disposes the connection at the end; Fill opens and closes it by itself.
        Using cn As New System.Data.OleDb.OleDbConnection(CN2)
            Dim ds As New DataSet
            Dim da As New System.Data.OleDb.OleDbDataAdapter("Select * from feedues where eno=? and feehead=? and feecategory=?", cn)
            da.SelectCommand.Parameters.AddWithValue("?", eno)
            da.SelectCommand.Parameters.AddWithValue("?", feehead)
            da.SelectCommand.Parameters.AddWithValue("?", feecategory)
            da.Fill(ds, "xy")
            If ds.Tables(0).Rows.Count > 0 Then
                mode = ds.Tables(0).Rows(0).Item(9).ToString
            End If
        End Using
        Return mode
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A blank entry in any of the seven inputs stops the procedure before anything is written.
        If Trim(scholt.Text) = "" Or Trim(scholc.Text) = "" Or Trim(schold.Text) = "" Or Trim(scholf.Text) = "" Or Trim(scholp.Text) = "" Or Trim(cfeecat.Text) = "" Or Trim(scholv.Text) = "" Then
            MsgBox("All Informations are Mandatory .")
            Exit Sub
        Else

            Dim s As Object
            Dim s1 As Object
            s = scholf.Text
            ' TrimEnd drops every trailing comma and one is added back, so each list ends in
            ' exactly one comma and counters returns the item count: "TUITION,LIB,," becomes
            ' "TUITION,LIB," with 2 items. The item loop below also needs that final comma to pick
            ' up the last item.
            s = s.ToString.TrimEnd(",")
            s = s & ","
            s1 = scholv.Text
            s1 = s1.ToString.TrimEnd(",")
            s1 = s1 & ","

            ' Fee heads and values are paired by position, so the two counts must agree.
            If counters(s, ",") <> counters(s1, ",") Then
                MsgBox("Number of Feeheads not matching with number of values.")
                Exit Sub
            End If

            Dim cn3 As New System.Data.OleDb.OleDbConnection
            Dim ds3 As New DataSet
            cn3.ConnectionString = CN2
            cn3.Open()
            Dim da3 As New System.Data.OleDb.OleDbDataAdapter("select * from otherschols where scholcode=? and scholtype=?", cn3)
            da3.SelectCommand.Parameters.AddWithValue("?", scholc.Text)
            da3.SelectCommand.Parameters.AddWithValue("?", scholt.Text)
            da3.Fill(ds3, "schols")
            ' An existing scholarship with the same code and type blocks the insert.
            If ds3.Tables(0).Rows.Count > 0 Then
                cn3.Close()
                MsgBox("Scholarship Code already exists.")
                Exit Sub
            End If
            ' The command builder derives from the select query the INSERT that da3.Update runs
            ' for the new row.
            Dim cb3 As New System.Data.OleDb.OleDbCommandBuilder(da3)

            Dim dr3 As DataRow
            ' Columns are filled by position: type, code, description, fee-head list, per/net
            ' mode, value list, the first four characters of the code, enrollment.TextBox3 or
            ' DEFAULTRCCODE when that box is empty, and today's date.
            dr3 = ds3.Tables(0).NewRow
            dr3(0) = scholt.Text
            dr3(1) = scholc.Text
            dr3(2) = schold.Text
            dr3(3) = scholf.Text
            dr3(4) = scholp.Text
            dr3(5) = scholv.Text
            dr3(6) = Mid(scholc.Text, 1, 4)
            If enrollment.TextBox3.Text <> "" Then
                dr3(7) = enrollment.TextBox3.Text
            Else
                dr3(7) = DEFAULTRCCODE
            End If
            dr3(8) = Today
            ds3.Tables("schols").Rows.Add(dr3)
            da3.Update(ds3, "schols")

            Dim dsSchol As New DataSet
            ' The saved row is read back so the steps below use the stored mode in column 4 rather
            ' than the text box.
            Dim daSchol As New System.Data.OleDb.OleDbDataAdapter("select * from otherschols where scholcode=? and scholtype=?", cn3)
            daSchol.SelectCommand.Parameters.AddWithValue("?", scholc.Text)
            daSchol.SelectCommand.Parameters.AddWithValue("?", scholt.Text)
            daSchol.Fill(dsSchol, "Schols")
            cn3.Close()

            ' Fee credits are written only when exactly one stored row matches the code and type.
            If dsSchol.Tables(0).Rows.Count = 1 Then
                Dim s4 As Object
                Dim amt As Object
                Dim s5 As String
                ' Each pass takes the first fee head and its paired value, applies them, then
                ' strips both from the front of the lists; the loop ends once no comma remains.
                While InStr(s, ",") > 0
                    s4 = Mid(s, 1, InStr(s, ",") - 1)
                    amt = Mid(s1, 1, InStr(s1, ",") - 1)
                    Dim i = 0
                    Dim t = 0
                    Dim u = enrollment1.dgcollections.RowCount
                    ' flag is reset for every fee head; the NET branch sets it after its first
                    ' insert, so one fee head gets at most one flat credit even when several grid
                    ' rows match.
                    Dim flag = 0
                    While i < enrollment1.dgcollections.RowCount
                        ' Grid column 1 holds the fee head, compared trimmed and
                        ' case-insensitively, and column 6 the fee category, which here only has
                        ' to contain the chosen category; the branches below then require an exact
                        ' match.
                        If UCase(Trim(enrollment1.dgcollections.Item(1, i).Value)) = UCase(Trim(s4)) And InStr(enrollment1.dgcollections.Item(6, i).Value, cfeecat.Text) > 0 Then

                            ' A matching row whose column 2 amount is not above zero ends the
                            ' whole procedure with a message; the scholarship row and any credits
                            ' already written for earlier fee heads remain in the database.
                            If enrollment1.dgcollections.Item(2, i).Value > 0 Then

                                s5 = UCase(Trim(dsSchol.Tables(0).Rows(0).Item(4)))
                                If s5 = "PER" Then
                                    If enrollment1.dgcollections.Item(6, i).Value = Trim(cfeecat.Text) Then

                                        Dim cn51 As New System.Data.OleDb.OleDbConnection
                                        Dim ds51 As New DataSet
                                        cn51.ConnectionString = CN2
                                        cn51.Open()

                                        Dim mode1
                                        ' The mode of an existing due for this fee head is copied
                                        ' onto the credit row.
                                        mode1 = firstFeeDueMode(enrollment1.Label1.Text, s4, Trim(cfeecat.Text))
                                        Dim da51 As New System.Data.OleDb.OleDbDataAdapter("select * from feedues where eno=? and feehead=? and feecategory=?", cn51)
                                        da51.SelectCommand.Parameters.AddWithValue("?", enrollment1.Label1.Text)
                                        da51.SelectCommand.Parameters.AddWithValue("?", s4)
                                        da51.SelectCommand.Parameters.AddWithValue("?", Trim(cfeecat.Text))
                                        da51.Fill(ds51, "feedues")
                                        cn51.Close()
                                        ' A credit is added only when the student already has a
                                        ' due for this fee head and category.
                                        If ds51.Tables(0).Rows.Count > 0 Then

                                            Dim cb51 As New System.Data.OleDb.OleDbCommandBuilder(da51)

                                            Dim dr51 As DataRow
                                            dr51 = ds51.Tables("feedues").NewRow

                                            dr51(0) = enrollment1.Label1.Text
                                            dr51(1) = dsSchol.Tables(0).Rows(0).Item(0) & "-" & dsSchol.Tables(0).Rows(0).Item(1)
                                            dr51(2) = UCase(Trim(s4))
                                            If (UCase(Trim(dsSchol.Tables(0).Rows(0).Item(4))) = "PER") Then
                                                ' Percentage credit: a value of 50 against a grid
                                                ' amount of 2000 stores -(50/100)*2000 = -1000.
                                                dr51(3) = (-1 * (amt / 100)) * enrollment1.dgcollections.Item(2, i).Value
                                            ElseIf (UCase(Trim(dsSchol.Tables(0).Rows(0).Item(4))) = "NET") Then
                                                dr51(3) = (-1 * Val(scholv.Text))
                                            Else
                                                MsgBox("Error in Percentage.")
                                                Exit Sub
                                            End If

                                            dr51(4) = enrollment1.dgcollections.Item(3, i).Value
                                            dr51(5) = enrollment1.dgcollections.Item(4, i).Value
                                            dr51(6) = enrollment1.dgcollections.Item(5, i).Value
                                            dr51(7) = enrollment1.dgcollections.Item(6, i).Value
                                            ' Column 8 keeps the percentage itself for PER
                                            ' scholarships and 0 otherwise.
                                            If UCase(Trim(scholp.Text)) = "PER" Then
                                                dr51(8) = amt
                                            Else
                                                dr51(8) = 0
                                            End If
                                            ' When no existing mode was found, column 9 is left
                                            ' unset on the new row.
                                            If mode1 = "" Then

                                            Else
                                                dr51(9) = mode1
                                            End If
                                            dr51(10) = enrollment1.dgcollections.Item(8, i).Value
                                            ds51.Tables("feedues").Rows.Add(dr51)

                                            ' Each credit is inserted at once, one Update per
                                            ' matching grid row.
                                            da51.Update(ds51, "feedues")
                                            enrollment1.dgcollections.Refresh()


                                        End If

                                    End If
                                ElseIf s5 = "NET" Then


                                    If enrollment1.dgcollections.Item(6, i).Value = Trim(cfeecat.Text) Then

                                        Dim cn51 As New System.Data.OleDb.OleDbConnection
                                        Dim ds51 As New DataSet
                                        cn51.ConnectionString = CN2
                                        cn51.Open()

                                        Dim mode2
                                        mode2 = firstFeeDueMode(enrollment1.Label1.Text, s4, Trim(cfeecat.Text))
                                        Dim da51 As New System.Data.OleDb.OleDbDataAdapter("select * from feedues where eno=? and feehead=? and feecategory=?", cn51)
                                        da51.SelectCommand.Parameters.AddWithValue("?", enrollment1.Label1.Text)
                                        da51.SelectCommand.Parameters.AddWithValue("?", s4)
                                        da51.SelectCommand.Parameters.AddWithValue("?", Trim(cfeecat.Text))
                                        da51.Fill(ds51, "feedues")
                                        cn51.Close()
                                        ' Checking flag keeps later grid matches for the same fee
                                        ' head from adding a second flat credit.
                                        If ds51.Tables(0).Rows.Count > 0 And flag = 0 Then
                                            Dim cb51 As New System.Data.OleDb.OleDbCommandBuilder(da51)

                                            Dim dr51 As DataRow
                                            dr51 = ds51.Tables("feedues").NewRow

                                            dr51(0) = enrollment1.Label1.Text
                                            dr51(1) = dsSchol.Tables(0).Rows(0).Item(0) & "-" & dsSchol.Tables(0).Rows(0).Item(1)
                                            dr51(2) = UCase(Trim(s4))
                                            If (UCase(Trim(dsSchol.Tables(0).Rows(0).Item(4))) = "NET") Then
                                                ' Flat credit: the paired value is negated as given,
                                                ' so "500" stores -500 whatever the grid amount is.
                                                dr51(3) = (-1 * Val(amt))
                                                flag = 1
                                            End If
                                            dr51(4) = enrollment1.dgcollections.Item(3, i).Value
                                            dr51(5) = enrollment1.dgcollections.Item(4, i).Value
                                            dr51(6) = enrollment1.dgcollections.Item(5, i).Value
                                            dr51(7) = enrollment1.dgcollections.Item(6, i).Value
                                            dr51(8) = 0
                                            If mode2 = "" Then

                                            Else
                                                dr51(9) = mode2
                                            End If
                                            dr51(10) = enrollment1.dgcollections.Item(8, i).Value

                                            ds51.Tables("feedues").Rows.Add(dr51)

                                            da51.Update(ds51, "feedues")
                                            enrollment1.dgcollections.Refresh()

                                        End If

                                    End If

                                End If


                            Else
                                MsgBox("Can not apply this scholarship, because already it is 100%")
                                Exit Sub
                            End If
                        End If
                        i = i + 1
                    End While
                    ' Replace starting at position 1 with count 1 removes only the leading item
                    ' and its comma, so "TUITION,LIB," becomes "LIB,"; the value list is cut the
                    ' same way so the two stay aligned.
                    s = Replace(s, Mid(s, 1, InStr(s, ",")), "", 1, 1)
                    s1 = Replace(s1, Mid(s1, 1, InStr(s1, ",")), "", 1, 1)
                End While
            End If
            ' Both enrollment1 grids are reloaded from feedues; the second query groups by due
            ' date, fee head and the other listed columns and sums amt, so the new negative rows
            ' net against the existing dues there.
            viewTableMaster("select * from feedues where eno='" & enrollment1.Label1.Text & "'", "feedetails2", enrollment1.feecaldg)
            viewTableMaster2("select eno,feehead ,sum(amt) as amt,st,duedate,min(mode) as mode,min(feecategory) as feecategory,favour,refundable from feedues where eno='" & enrollment1.Label1.Text & "' group by duedate,eno,feehead,st,favour,refundable", "feedetails1", enrollment1.dgcollections)
            enrollment1.dgcollections.Refresh()
            enrollment1.dgcollections.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            enrollment1.feecaldg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ' The form closes before the confirmation message appears.
            Me.Close()
            MsgBox("Sucessfully Inserted.")


        End If

    End Sub
 
    ''' <summary>
    ''' Fills the fee-category choices and shows the fee heads in DataGridView1.
    ''' </summary>
    Private Sub scholadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        tempsql50("Select distinct feecategory from feedetails", "schol")
        cfeecat.Items.Clear()
        ' Categories are read from dsMaster50 after the tempsql50 call, skipping null values.
        For i = 0 To dsMaster50.Tables(0).Rows.Count - 1

            If IsDBNull(dsMaster50.Tables(0).Rows(i).Item(0)) = False Then
                cfeecat.Items.Add(dsMaster50.Tables(0).Rows(i).Item(0))
            End If
        Next
        viewTableClient("Select * from feeheads", "schol", DataGridView1)
    End Sub

    ''' <summary>
    ''' Normalizes the mode to lowercase "per" or "net"; any other entry only gets a message and
    ''' keeps its text, and a scholarship saved with such a mode gets no credit rows in
    ''' Button1_Click.
    ''' </summary>
    Private Sub scholp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles scholp.LostFocus
        If UCase(Trim(scholp.Text)) = "PER" Then
            scholp.Text = "per"
        ElseIf UCase(Trim(scholp.Text)) = "NET" Then
            scholp.Text = "net"

        Else
            MsgBox("Sorry you can not change this field, now.")
        End If
    End Sub

    Private Sub scholp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scholp.SelectedIndexChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' GroupBox2 is visible only while scholf has focus.
    ''' </summary>
    Private Sub scholf_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles scholf.GotFocus
        GroupBox2.Visible = True
    End Sub

    Private Sub scholf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles scholf.LostFocus
        GroupBox2.Visible = False
    End Sub

    Private Sub scholf_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles scholf.TextChanged

    End Sub

    ''' <summary>
    ''' Painting is handed to formback.
    ''' </summary>
    Private Sub scholadd_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
