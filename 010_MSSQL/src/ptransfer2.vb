' Shows a fee plan's due schedule in feecaldg, writes that schedule into pfeedues for the number
' in Label1, and lists the scholarships whose eligible program list matches that number. On load,
' feedetails rows for the plan in Label2, the default centre and the program in Label3 fill
' feecaldg and are summed into fee and ST totals. Button1 runs feedueins, which replaces the
' pfeedues rows and then rebinds both grids from pfeedues. The labels are read by the load query,
' so they are expected to be set before the form is shown.
Imports MSSQL.modGlob
Imports System.Data.OleDb
Public Class ptransfer2
    Public Sub feedueins()
        ' Removing the earlier rows first means a second run replaces the schedule instead of
        ' duplicating it.
        mastersql("delete from pfeedues where eno='" + Replace(Label1.Text, "'", "''") + "'", "feedues")
        Using cn As New OleDbConnection
        cn.ConnectionString = CN2
        cn.Open()
        Dim ds As New DataSet
        Dim r As DataRow
        ' This select mainly gives the adapter the pfeedues schema, so that OleDbCommandBuilder
        ' can generate the INSERT used by Update.
        Dim da As OleDbDataAdapter = New OleDbDataAdapter("select * from pfeedues where eno='" + Replace(Label1.Text, "'", "''") + "'", cn)

        da.Fill(ds, "feedues")
        Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(da)

        ' Grid columns are copied by position into table columns 2–7 and 9–10, following the
        ' column order set by the load query. Column 1 gets an empty string and column 8 is left
        ' unset.
        For i = 0 To feecaldg.Rows.Count - 1
            r = ds.Tables("feedues").NewRow()
            r(0) = Label1.Text
            r(1) = ""
            r(2) = feecaldg.Item(0, i).Value
            r(3) = feecaldg.Item(1, i).Value
            r(4) = feecaldg.Item(2, i).Value
            r(5) = feecaldg.Item(3, i).Value
            r(6) = feecaldg.Item(4, i).Value
            r(7) = feecaldg.Item(5, i).Value
            r(9) = feecaldg.Item(6, i).Value
            r(10) = feecaldg.Item(7, i).Value
            ds.Tables("feedues").Rows.Add(r)

            ' Calling Update inside the loop sends each new row as soon as it is added. Rows
            ' already sent become Unchanged, so they are not inserted again.
            da.Update(ds, "feedues")
        Next
        End Using
        ' After this call, feecaldg shows the saved pfeedues rows in place of the feedetails view.
        viewTableMaster2("select * from pfeedues where eno='" + Replace(Label1.Text, "'", "''") + "'", "feedetails2", feecaldg)
        ' Rows are grouped by due date, head, favour, ST and refundable, so dgcollections shows
        ' one summed amount for each group.
        viewTableMaster("select eno,feehead ,sum(amt) as amt,st,duedate,min(mode) as mode,min(feecategory) as feecategory,favour,refundable from pfeedues where eno='" + Replace(Label1.Text, "'", "''") + "' group by duedate,eno,feehead,favour,st,refundable", "feedetails1", dgcollections)
        dgcollections.Refresh()

    End Sub

    Private Sub ptransfer2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)

        ' The column order here fixes the grid positions used by the totals loop below and by
        ' feedueins.
        viewTableMaster2("select feehead,amount as amountdue,strate,insdate,mode,feecategory,company+chequefavour as [favour],refundable from feedetails where feeplancode='" + Replace(Label2.Text, "'", "''") + "' and centres like '%" + Replace(DEFAULTRCCODE, "'", "''") + "%' and programcode like '%" + Replace(Label3.Text, "'", "''") + "%' order by insdate,feecategory,mode", "feedetails", feecaldg)

        GroupBox2.Visible = True
        GroupBox1.Visible = False
        ' The totals are declared as Object, so + and * on the cell values are late-bound.
        Dim ca As Object = 0
        Dim cb As Object = 0
        For a = 0 To feecaldg.Rows.Count - 1
            If Not IsDBNull(feecaldg.Item(1, a)) Then
                If feecaldg.Item(1, a).Value.ToString() <> "" Then
                    ca = ca + feecaldg.Item(1, a).Value
                    ' ST is the amount times strate/100. For example, 10000 at 18 adds 1800. The
                    ' total is rounded only when it is displayed.
                    cb = cb + feecaldg.Item(1, a).Value * (feecaldg.Item(2, a).Value / 100)
                End If
            End If

        Next

        Label4.Text = "Original amount to be collected  Fee : " + ca.ToString + " and ST : " + Math.Round(cb, 0).ToString
    End Sub

    Private Sub ptransfer2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        Button1.Enabled = False
        GroupBox1.Visible = True

        feedueins()

        dgcollections.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        Button1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        showschols()
    End Sub
    Public Sub showschols()
        pschols.Show()
        ' FOUNDSCH is cleared before the scan, and again after each match, so that every
        ' scholarship is tested on its own.
        FOUNDSCH = False
        pschols.schol.Items.Clear()

        ' Only scholarships that are still valid and open either to every centre or to the
        ' student's centre are read.
        mastersql1("Select Distinct scholgroup,scholdescription,eligibleprograms from scholarships where (validity is null or validity >= getdate()) and (studycentres='*' or studycentres like '%" & Replace(enrollment.STUDY & "", "'", "''") & "%') group by scholgroup,scholdescription,eligibleprograms", "schols")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            Dim i As Object = 0
            While i < dsMaster1.Tables(0).Rows.Count
                Dim cm As Object = dsMaster1.Tables(0).Rows(i)(2).ToString
                Dim cab As String
                Dim temp As String
                Dim cablen As String
                ' The trailing comma lets every item, including the last one, be cut off at its
                ' following comma.
                cm = cm & ","

                While Len(Trim(cm)) > 0

                    ' temp is the first program left in the list.
                    temp = Mid(cm, 1, cm.ToString.IndexOf(","))
                    'pick programs 1 by 1

                    If InStr(cm, Mid(Label1.Text, 1, 4)) > 0 Then
                        ' Any occurrence of the first four characters of Label1 in the remaining
                        ' list counts as a match.
                        FOUNDSCH = True
                        Exit While
                    End If


                    ' A star after some text acts as a prefix wildcard. For example, "BSC*"
                    ' matches when Label1 begins with BSC.
                    If temp.IndexOf("*") > 0 Then
                        cab = Mid(temp, 1, temp.IndexOf("*"))
                        cablen = CStr(Len(Trim(cab)))
                        If (InStr(Trim(Mid(Label1.Text, 1, cablen)), Trim(cab)) > 0) Then
                            FOUNDSCH = True
                            Exit While
                        End If
                    Else
                        If temp = "*" Then
                            FOUNDSCH = True
                            Exit While
                        End If
                    End If

                    temp = temp + ","
                    ' Removing the first "temp," shortens cm, and the loop ends once the list is
                    ' empty.
                    cm = Replace(cm, temp, "", 1, 1)

                End While
                If FOUNDSCH = True Then

                    ' Each item's text is the group and the description, joined by " / ".
                    pschols.schol.Items.Add(dsMaster1.Tables(0).Rows(i)(0).ToString + " / " + dsMaster1.Tables(0).Rows(i)(1).ToString)
                    FOUNDSCH = False
                End If
                i = i + 1
            End While
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        pscholadd.Show()
        pscholadd.scholc.Text = Label1.Text
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The labels are copied before ptransfer3 is shown, because its Load handler may read
        ' them.
        ptransfer3.Label1.Text = Label1.Text
        ptransfer3.Label2.Text = Label2.Text
        ptransfer3.Show()
        Me.Close()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
