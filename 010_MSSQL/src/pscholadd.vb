''' <summary>
''' A form for adding scholarship entries as negative fee-due rows. On load it fills cfeecat with
''' the distinct fee categories. When scholf gets focus, it shows the fee heads that have dues for
''' the chosen category and scholc. Button1 pairs each comma-separated fee head in scholf with the
''' value at the same position in scholv. It refuses to add entries if a scholarship is already
''' recorded for that enrolment and category. Otherwise it inserts one negative row per grouped due
''' row of each head, refreshes feechange.dgcollections and closes.
''' </summary>
Public Class pscholadd
    ''' <summary>
    ''' Counts non-overlapping occurrences of strDelimiter by restarting InStr one character past
    ''' each hit; e.g. "A,B," with "," finds positions 2 and 4 and returns 2.
    ''' </summary>
    Function counters(ByVal strInput As [String], ByVal strDelimiter As [String]) As Integer
        Dim lngPositionFound As Integer
        Dim intStartPosition As Integer = 1
        Dim k As Integer = 0
        While True
            lngPositionFound = InStr(intStartPosition, strInput, strDelimiter)
            If lngPositionFound = 0 Then
                Exit While
            End If
            k = k + 1
            intStartPosition = lngPositionFound + 1
        End While
        Return (k)
    End Function

    ''' <summary>
    ''' Doubles each single quote so a value such as O'Neil becomes O''Neil and stays inside the
    ''' quoted SQL literal.
    ''' </summary>
    Private Function sqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

    Private Sub pscholadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        tempsql50("Select distinct feecategory from feedetails", "schol")
        cfeecat.Items.Clear()
        For i = 0 To dsMaster50.Tables(0).Rows.Count - 1
            ' Null categories are skipped so the combo box holds only real values.
            If Not IsDBNull(dsMaster50.Tables(0).Rows(i).Item(0)) Then
                cfeecat.Items.Add(dsMaster50.Tables(0).Rows(i).Item(0))
            End If
        Next
    End Sub
    Private Sub pscholadd_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    Private Sub scholf_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles scholf.GotFocus
        ' With no category chosen, the fee-head grid is not queried or shown.
        If cfeecat.Text = "" Then
            Exit Sub
        End If
        GroupBox2.Visible = True
        viewTableMastert("select * from feeheads where feeheadcode in ( select distinct feehead from pfeedues where feecategory='" & sqlText(cfeecat.Text) & "' and eno='" & sqlText(scholc.Text) & "')", "schol", DataGridView1)
    End Sub

    Private Sub scholf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles scholf.LostFocus
        ' The fee-head list is only visible while scholf has focus.
        GroupBox2.Visible = False
    End Sub

    Private Sub scholf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scholf.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Every field must be non-blank before anything is read or written.
        If Trim(scholc.Text) = "" Or Trim(schold.Text) = "" Or Trim(scholf.Text) = "" Or Trim(scholp.Text) = "" Or Trim(cfeecat.Text) = "" Or Trim(scholv.Text) = "" Then
            MsgBox("All Informations are Mandatory .")
            Exit Sub
        End If
        Dim f1, f2, f3, f4 As Object
        f1 = scholf.Text
        ' Trailing commas are trimmed and exactly one is added back, so "A,B,," becomes "A,B," and
        ' every item, the last one included, ends with a comma.
        f1 = f1.ToString.TrimEnd(",")
        f1 = f1 & ","
        f2 = scholv.Text
        f2 = f2.ToString.TrimEnd(",")
        f2 = f2 & ","
        ' Each comma marks one item, so this compares the number of fee heads with the number of
        ' values.
        If counters(f1, ",") <> counters(f2, ",") Then
            MsgBox("Number of Feeheads not matching with number of values.")
            Exit Sub
        End If

        Dim myconnection As OleDb.OleDbConnection
        Dim mydataAdapter As OleDb.OleDbDataAdapter
        Dim myds As DataSet
        myconnection = New OleDb.OleDbConnection
        myconnection.ConnectionString = CN2
        myconnection.Open()
        myds = New DataSet
        ' A row with a non-empty scholtype for this enrolment and category means a scholarship
        ' already exists there.
        mydataAdapter = New OleDb.OleDbDataAdapter("select * from pfeedues where eno='" & sqlText(scholc.Text) & "'  and feecategory='" & sqlText(cfeecat.Text) & "' and (scholtype is not null and scholtype<>'')", myconnection)
        mydataAdapter.Fill(myds, "schols")
        myconnection.Close()
        If myds.Tables(0).Rows.Count > 0 Then
            MsgBox("Scholarship Code already exists.")
            Exit Sub
        End If
        ' Each pass takes the leading head (f3) and value (f4), then strips both at the end of the
        ' loop, so the loop stops once f1 has no comma left.
        While InStr(f1, ",") > 0
            f3 = Mid(f1, 1, InStr(f1, ",") - 1)
            f4 = Mid(f2, 1, InStr(f2, ",") - 1)
            Dim k As Object
            k = dsMaster.Tables(0).Rows.Count
            Select Case UCase(scholp.Text)
                ' Only PER and NET insert rows; any other type consumes the pair without writing,
                ' and the success message still follows.
                Case "PER", "NET"
                    Dim myconnection1 As OleDb.OleDbConnection
                    Dim mydataAdapter1 As OleDb.OleDbDataAdapter
                    Dim myds1 As DataSet
                    myconnection1 = New OleDb.OleDbConnection
                    myconnection1.ConnectionString = CN2
                    myconnection1.Open()
                    myds1 = New DataSet
                    ' Groups the head's existing dues so amountdue is the summed amt for each
                    ' distinct due date, mode, category, favour, refundable and st combination.
                    tempsql51("select feehead,sum(amt) as amountdue,max(st) 'ST',duedate,mode,feecategory,[favour],refundable from pfeedues where eno='" & sqlText(feechange.Label8.Text) & "' and feehead='" & sqlText(f3) & "' and feecategory='" & sqlText(Trim(cfeecat.Text)) & "'  group by duedate,feecategory,feehead,mode,refundable,favour,st", "fi1")
                    Dim stequal
                    stequal = ""
                    If dsMaster51.Tables(0).Rows.Count > 0 Then
                        For i1 = 0 To dsMaster51.Tables(0).Rows.Count - 1
                            ' Column 6 of the grouped result is favour, so stequal carries that
                            ' value into column 9 of the new row.
                            stequal = dsMaster51.Tables(0).Rows(i1).Item(6).ToString
                            mydataAdapter1 = New OleDb.OleDbDataAdapter("select * from pfeedues where eno='" & sqlText(feechange.Label8.Text) & "' and feehead='" & sqlText(f3) & "' and feecategory='" & sqlText(Trim(cfeecat.Text)) & "'", myconnection1)
                            ' Existing pfeedues rows for the head are loaded so the command
                            ' builder can derive the insert; a new row is only added when such
                            ' rows exist.
                            mydataAdapter1.Fill(myds1, "feedues")
                            If myds1.Tables(0).Rows.Count > 0 Then
                                Dim comb As OleDb.OleDbCommandBuilder
                                comb = New OleDb.OleDbCommandBuilder(mydataAdapter1)
                                Dim newRow As DataRow
                                newRow = myds1.Tables("feedues").NewRow()
                                newRow.Item(0) = feechange.Label8.Text
                                newRow.Item(1) = schold.Text
                                newRow.Item(2) = UCase(Trim(f3))
                                If UCase(scholp.Text) = "PER" Then
                                    ' For PER the value is a percentage of the group's total, e.g.
                                    ' f4=10 and amountdue=500 gives -50.
                                    newRow.Item(3) = -1 * (f4 / 100) * dsMaster51.Tables(0).Rows(i1).Item(1)
                                ElseIf UCase(scholp.Text) = "NET" Then
                                    ' For NET the value is a fixed amount, e.g. "75" gives -75.
                                    newRow.Item(3) = -1 * Val(f4)
                                Else
                                    MsgBox("Error in Percentage.")
                                    Exit Sub
                                End If
                                newRow.Item(4) = dsMaster51.Tables(0).Rows(i1).Item(2)
                                newRow.Item(5) = dsMaster51.Tables(0).Rows(i1).Item(3)
                                newRow.Item(6) = dsMaster51.Tables(0).Rows(i1).Item(4)
                                newRow.Item(7) = dsMaster51.Tables(0).Rows(i1).Item(5)
                                If UCase(Trim(scholp.Text)) = "PER" Then
                                    ' Column 8 keeps the percentage for PER rows and 0 for NET
                                    ' rows.
                                    newRow.Item(8) = f4
                                Else
                                    newRow.Item(8) = 0
                                End If
                                ' When favour is empty, column 9 is left unset on the new row.
                                If stequal = "" Then
                                Else
                                    newRow.Item(9) = stequal
                                End If
                                newRow.Item(10) = dsMaster51.Tables(0).Rows(i1).Item(7)

                                myds1.Tables("feedues").Rows.Add(newRow)
                                ' Each grouped due row is written immediately, so one head can
                                ' produce several scholarship rows.
                                mydataAdapter1.Update(myds1, "feedues")
                            End If
                        Next
                    End If
                    myconnection1.Close()
                Case Else
            End Select

            ' Removes the first occurrence of the leading segment including its comma; because the
            ' search starts at position 1, "A,B," becomes "B,".
            f1 = Replace(f1, Mid(f1, 1, InStr(f1, ",")), "", 1, 1)
            f2 = Replace(f2, Mid(f2, 1, InStr(f2, ",")), "", 1, 1)
        End While
        ' Reloads the enrolment's dues into the feechange grid so the new negative rows appear in
        ' order.
        viewTableMaster2("select * from pfeedues where eno='" & sqlText(feechange.Label8.Text) & "'order by duedate,feecategory,feehead,mode,refundable,favour,st", "feedetails4", feechange.dgcollections)
        Me.Close()
        MsgBox("Sucessfully Inserted.")
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    Private Sub cfeecat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cfeecat.SelectedIndexChanged

    End Sub
End Class
