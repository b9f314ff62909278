' Loads a student's record and a pending change request, shows them side by side, and applies the
' request to the student table. Row x of dsMaster7 drives every query here: its item 0 is the
' enrollment or registration number, and its item 62 picks the request row. mover chooses a lookup
' path by the number's length and fills the display. edisplay and edisplay1 fill the current and
' requested batch, study and programme fields. Button6_Click snapshots the stored row, overwrites
' it with the request's non-null values, saves it, and stamps the request's status.
Imports System.Data.OleDb
Partial Public Class webedit1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes a value safe to place inside a single-quoted SQL literal by doubling each quote, so
    ''' O'Neil becomes O''Neil. It does not add the surrounding quotes; every caller writes those
    ''' itself.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        ' A Nothing value yields an empty string, so the caller's quotes produce the empty literal
        ' '' instead of raising an exception.
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Applies the selected change request to the studentid row matching lsid.Text. If no row
    ''' matches, it only shows an error and writes nothing.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs)
        Dim dtr As OleDbConnection
        Dim myCommand As OleDbDataAdapter
        dtr = New OleDbConnection()
        dtr.ConnectionString = CN2
        dtr.Open()
        ' The Try begins after Open, so a failed Open never reaches the Finally block. Any failure
        ' after Open still closes the connection.
        Try
        Dim dataSet1 As New DataSet()
        myCommand = New OleDbDataAdapter("select * from studentid where studid=?", dtr)
        myCommand.SelectCommand.Parameters.AddWithValue("@studid", lsid.Text)
        myCommand.Fill(dataSet1, "student")
        If dataSet1.Tables(0).Rows.Count > 0 Then
            ' Runs before any field is changed, so studdetailchanged receives the row's values as
            ' they stood before this update.
            tempsql("insert into studdetailchanged select * from studentid where studid='" & SqlLiteral(lsid.Text) & "'", "newt")
            ' The builder derives the UPDATE command that myCommand.Update uses later from this
            ' adapter's SELECT. Without it, Update has no command for a modified row.
            Dim builder As OleDbCommandBuilder = New OleDbCommandBuilder(myCommand)
            Dim r As DataRow
            r = dataSet1.Tables(0).Rows(0)
            ' Looks up the request by both rno and rownum1. The copying below reads only row 0 of
            ' dsMaster9, so it treats that first row as the request to apply.
            temppub1("select * from fiitonlinetab where rno='" & SqlLiteral(dsMaster7.Tables(0).Rows(x).Item(0).ToString) & "' and rownum1= '" & SqlLiteral(dsMaster7.Tables(0).Rows(x).Item(62).ToString()) & "'", "ols")
            ' Each copy is skipped when the source is DBNull, so an empty request field leaves the
            ' stored value as it was instead of blanking it.
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(1)) Then
                ' The value is trimmed, then proper-cased, so "  jOHN smith " is stored as "John
                ' Smith".
                r.Item(1) = StrConv(Trim(dsMaster9.Tables(0).Rows(0).Item(1).ToString), vbProperCase)
            End If

            ' Source columns are not taken in order here: source 26 goes to target 2, between
            ' sources 1 and 2.
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(26)) Then
                r.Item(2) = StrConv(Trim(dsMaster9.Tables(0).Rows(0).Item(26).ToString), vbProperCase)
            End If

            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(2)) Then
                r.Item(3) = StrConv(Trim(dsMaster9.Tables(0).Rows(0).Item(2).ToString), vbProperCase)
            End If

            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(3)) Then
                ' The comparison ignores case, so "m" or "M" stores False in column 4. Any other
                ' non-null value, including an empty string, stores True.
                If UCase(dsMaster9.Tables(0).Rows(0).Item(3).ToString) = "M" Then
                    r.Item(4) = False
                Else
                    r.Item(4) = True
                End If
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(4)) Then
                r.Item(5) = dsMaster9.Tables(0).Rows(0).Item(4)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(5)) Then
                r.Item(6) = dsMaster9.Tables(0).Rows(0).Item(5)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(6)) Then
                r.Item(7) = dsMaster9.Tables(0).Rows(0).Item(6)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(7)) Then
                r.Item(8) = dsMaster9.Tables(0).Rows(0).Item(7)
            End If
            ' From here up to source 25 the target is the source plus 8; for example, source 8
            ' goes to 16 and source 25 goes to 33. Target columns 9 to 15 are never written.
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(8)) Then
                r.Item(16) = dsMaster9.Tables(0).Rows(0).Item(8)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(9)) Then
                r.Item(17) = dsMaster9.Tables(0).Rows(0).Item(9)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(10)) Then
                r.Item(18) = dsMaster9.Tables(0).Rows(0).Item(10)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(11)) Then
                r.Item(19) = dsMaster9.Tables(0).Rows(0).Item(11)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(12)) Then
                r.Item(20) = dsMaster9.Tables(0).Rows(0).Item(12)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(13)) Then
                r.Item(21) = dsMaster9.Tables(0).Rows(0).Item(13)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(14)) Then
                r.Item(22) = dsMaster9.Tables(0).Rows(0).Item(14)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(15)) Then
                r.Item(23) = dsMaster9.Tables(0).Rows(0).Item(15)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(16)) Then
                r.Item(24) = dsMaster9.Tables(0).Rows(0).Item(16)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(17)) Then
                r.Item(25) = dsMaster9.Tables(0).Rows(0).Item(17)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(18)) Then
                r.Item(26) = dsMaster9.Tables(0).Rows(0).Item(18)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(19)) Then
                r.Item(27) = dsMaster9.Tables(0).Rows(0).Item(19)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(20)) Then
                r.Item(28) = dsMaster9.Tables(0).Rows(0).Item(20)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(21)) Then
                r.Item(29) = dsMaster9.Tables(0).Rows(0).Item(21)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(22)) Then
                r.Item(30) = dsMaster9.Tables(0).Rows(0).Item(22)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(23)) Then
                r.Item(31) = dsMaster9.Tables(0).Rows(0).Item(23)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(24)) Then
                r.Item(32) = dsMaster9.Tables(0).Rows(0).Item(24)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(25)) Then
                r.Item(33) = dsMaster9.Tables(0).Rows(0).Item(25)
            End If
            ' Sources 27 and 28 go to targets 35 and 36. Target 34 is never written.
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(27)) Then
                r.Item(35) = dsMaster9.Tables(0).Rows(0).Item(27)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(28)) Then
                r.Item(36) = dsMaster9.Tables(0).Rows(0).Item(28)
            End If
            ' Even sources 30 to 50 fill targets 37 to 47, with target = 37 + (source − 30) / 2.
            ' For example, source 40 goes to 42 and source 50 goes to 47.
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(30)) Then
                r.Item(37) = dsMaster9.Tables(0).Rows(0).Item(30)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(32)) Then
                r.Item(38) = dsMaster9.Tables(0).Rows(0).Item(32)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(34)) Then
                r.Item(39) = dsMaster9.Tables(0).Rows(0).Item(34)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(36)) Then
                r.Item(40) = dsMaster9.Tables(0).Rows(0).Item(36)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(38)) Then
                r.Item(41) = dsMaster9.Tables(0).Rows(0).Item(38)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(40)) Then
                r.Item(42) = dsMaster9.Tables(0).Rows(0).Item(40)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(42)) Then
                r.Item(43) = dsMaster9.Tables(0).Rows(0).Item(42)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(44)) Then
                r.Item(44) = dsMaster9.Tables(0).Rows(0).Item(44)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(46)) Then
                r.Item(45) = dsMaster9.Tables(0).Rows(0).Item(46)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(48)) Then
                r.Item(46) = dsMaster9.Tables(0).Rows(0).Item(48)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(50)) Then
                r.Item(47) = dsMaster9.Tables(0).Rows(0).Item(50)
            End If
            ' Odd sources 29 to 51 fill targets 48 to 59, with target = 48 + (source − 29) / 2.
            ' For example, source 41 goes to 54 and source 51 goes to 59.
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(29)) Then
                r.Item(48) = dsMaster9.Tables(0).Rows(0).Item(29)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(31)) Then
                r.Item(49) = dsMaster9.Tables(0).Rows(0).Item(31)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(33)) Then
                r.Item(50) = dsMaster9.Tables(0).Rows(0).Item(33)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(35)) Then
                r.Item(51) = dsMaster9.Tables(0).Rows(0).Item(35)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(37)) Then
                r.Item(52) = dsMaster9.Tables(0).Rows(0).Item(37)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(39)) Then
                r.Item(53) = dsMaster9.Tables(0).Rows(0).Item(39)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(41)) Then
                r.Item(54) = dsMaster9.Tables(0).Rows(0).Item(41)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(43)) Then
                r.Item(55) = dsMaster9.Tables(0).Rows(0).Item(43)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(45)) Then
                r.Item(56) = dsMaster9.Tables(0).Rows(0).Item(45)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(47)) Then
                r.Item(57) = dsMaster9.Tables(0).Rows(0).Item(47)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(49)) Then
                r.Item(58) = dsMaster9.Tables(0).Rows(0).Item(49)
            End If
            If Not IsDBNull(dsMaster9.Tables(0).Rows(0).Item(51)) Then
                r.Item(59) = dsMaster9.Tables(0).Rows(0).Item(51)
            End If
            ' Writes the modified row back through the builder's UPDATE. This happens only after
            ' the snapshot into studdetailchanged has already run.
            myCommand.Update(dataSet1, "student")
            ' Marks the row as unchanged, so a later Update on this DataSet would not send it
            ' again.
            r.AcceptChanges()
            ' The status is set on the request row that was applied (this rno and rownum1). That
            ' status is what keeps the request out of later searches that look for status is null.
            temppub1("update fiitonlinetab set status='" & SqlLiteral("UPDATED ON " & Now.ToString & " " & Form1.regby.Text) & "'" & " where rno= '" & SqlLiteral(dsMaster7.Tables(0).Rows(x).Item(0).ToString) & "' and rownum1= '" & SqlLiteral(dsMaster7.Tables(0).Rows(x).Item(62).ToString()) & "'", "tee")
            MsgBox("Updated Successfully.")
        Else
            MsgBox("Error in Retrieving the Student Details.")
        End If
        Finally
            dtr.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the current programme, study centre and batch code from studbatch for the number in
    ''' row x. It is called only from mover, after dsMaster15 has been filled with rows.
    ''' </summary>
    Private Sub edisplay()
        mastersql1("Select * from studbatch where enrollmentno='" & SqlLiteral(dsMaster7.Tables(0).Rows(x).Item(0).ToString) & "'", "se1")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            tprog.Text = dsMaster1.Tables(0).Rows(0).Item(4).ToString
            ' The batch code comes from dsMaster15 at index RECD, not from studbatch. RECD must be
            ' a valid row index there, or this line throws.
            tbcode.Text = dsMaster15.Tables(0).Rows(RECD).Item(1).ToString
            tstudy.Text = dsMaster1.Tables(0).Rows(0).Item(3).ToString
        Else
            tprog.Text = ""
            tbcode.Text = ""
            tstudy.Text = ""
            ' When studbatch has no match, all three fields are cleared first, so no values from a
            ' previous student remain next to the message.
            MsgBox("No student data details available. Kindly do update contact details first for " & dsMaster7.Tables(0).Rows(x).Item(0).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Shows the requested batch, study and programme values from the first newstuddata row for
    ''' this number whose status is still null.
    ''' </summary>
    Private Sub edisplay1()
        Dim dtr As OleDbConnection
        Dim myCommand As OleDbDataAdapter
        dtr = New OleDbConnection()
        dtr.ConnectionString = CN8
        dtr.Open()
        Dim dataSet1 As New DataSet()
        ' The "status is null" filter skips requests that have already been stamped, so only
        ' pending rows are shown.
        myCommand = New OleDbDataAdapter("select * from newstuddata where eno=? and status is null", dtr)
        myCommand.SelectCommand.Parameters.AddWithValue("@eno", dsMaster7.Tables(0).Rows(x).Item(0).ToString)
        myCommand.Fill(dataSet1, "studentr")
        ' The DataSet is disconnected once filled, so the connection can close before any rows are
        ' read.
        dtr.Close()
        If dataSet1.Tables(0).Rows.Count > 0 Then
            ' RECD is reset to 0 whenever a pending request is found.
            RECD = 0
            ' slno takes item 10 of the first pending row only; any further pending rows are
            ' ignored here.
            slno = dataSet1.Tables(0).Rows(0).Item(10)

            ntbcode.Text = dataSet1.Tables(0).Rows(0).Item(2).ToString
            ' A blank requested value unchecks its box. A non-blank value leaves the box as it was
            ' and never checks it.
            If Trim(ntbcode.Text) = "" Then
                CheckBox20.Checked = False
            End If
            ntstudy.Text = dataSet1.Tables(0).Rows(0).Item(3).ToString
            If Trim(ntstudy.Text) = "" Then
                CheckBox21.Checked = False
            End If

            ntprog.Text = dataSet1.Tables(0).Rows(0).Item(4).ToString
            If Trim(ntprog.Text) = "" Then
                CheckBox22.Checked = False
            End If

        Else
            ' With no pending request, all three boxes are unchecked.
            CheckBox20.Checked = False
            CheckBox21.Checked = False
            CheckBox22.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Finds the student for row x of dsMaster7 by the length of its number, then fills the form.
    ''' Label13 is cleared first, so a rejected number leaves it empty.
    ''' </summary>
    Private Sub mover()
        Label13.Text = ""
        ' The check uses the raw length of item 0; only the length is trimmed, not the value. A
        ' 13-character value takes the enrollment path and a 19-character value the registration
        ' path; a value padded to 14 characters falls to the error branch.
        If Trim(dsMaster7.Tables(0).Rows(x).Item(0).ToString.Length) = 13 Then
            Label17.Text = "Enrollment Number"
            mastersql("select * from studentid where studid in (Select studid from studentdata where enrollmentno='" & SqlLiteral(dsMaster7.Tables(0).Rows(x).Item(0).ToString) & "')", "studset")
            Label13.Text = dsMaster7.Tables(0).Rows(x).Item(0).ToString
            ' "enddate is null" keeps only open batch associations. edisplay runs only when at
            ' least one exists, which also makes its read of dsMaster15 possible.
            mastersql15("select * from batchassociation where eno='" & SqlLiteral(dsMaster7.Tables(0).Rows(x).Item(0).ToString) & "' and enddate is null", "studset")
            If dsMaster15.Tables(0).Rows.Count > 0 Then
                edisplay()
            Else
            End If
        ElseIf Trim(dsMaster7.Tables(0).Rows(x).Item(0).ToString.Length) = 19 Then
            Label17.Text = "Registration Number"
            mastersql("select * from studentid where studid in (Select sid from registration where regno='" & SqlLiteral(dsMaster7.Tables(0).Rows(x).Item(0).ToString) & "')", "studset")
            Label13.Text = dsMaster7.Tables(0).Rows(x).Item(0).ToString
        Else
            ' Any other length stops here, so none of the display methods below run.
            MsgBox(" Error in Reg/Enrl Number or OLD Reg/Enrl Number - " & dsMaster7.Tables(0).Rows(x).Item(0).ToString)
            Exit Sub
        End If
        ' display, display1 and checks run only when dsMaster holds at least one row. Otherwise
        ' the form keeps only the label text set above.
        If dsMaster.Tables(0).Rows.Count > 0 Then
            display()
            display1()
            checks()
        Else
        End If
    End Sub
End Class
