Partial Public Class webedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the online record at row x of dsMaster7 into the student's studentid row, whose
    ''' studid is lsid.Text (set by display from column 63). The connection is opened before the
    ''' Try, and the Finally disposes it on every path after that, including when an exception is
    ''' thrown.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim conn As New OleDb.OleDbConnection
        conn.ConnectionString = CN2
        conn.Open()
        Try
        Dim dscmdaco As OleDb.OleDbDataAdapter
        Dim dsaco As DataSet = New DataSet()
        ' The studentid row is fetched through this adapter so that the command builder below can
        ' derive the UPDATE that writes the edited row back.
        dscmdaco = New OleDb.OleDbDataAdapter("select * from studentid where studid=?", conn)
        dscmdaco.SelectCommand.Parameters.AddWithValue("@studid", lsid.Text)
        dscmdaco.Fill(dsaco, "student")
        If dsaco.Tables(0).Rows.Count > 0 Then
            ' This runs before any field is overwritten, so the copy in studdetailchanged holds
            ' the student's details as they were before this update.
            tempsql("insert into studdetailchanged select * from studentid where studid='" & lsid.Text & "'", "newt")
            ' The builder must exist before dscmdaco.Update is called, because it supplies the
            ' UPDATE command that Update runs.
            Dim cb As New OleDb.OleDbCommandBuilder(dscmdaco)
            Dim foa As DataRow = dsaco.Tables(0).Rows(0)
            ' Reloads the same online row that the list points at, matched on both rno and
            ' rownum1. The code below reads it as row 0 of dsMaster9, so it expects at least one
            ' match.
            temppub1("select * from fiitonlinetab where rno='" + dsMaster7.Tables(0).Rows(x).Item(0).ToString + "' and rownum1= '" + dsMaster7.Tables(0).Rows(x).Item(1).ToString + "'", "ols")
            ' Each field is copied only when the online value is not null. An empty online field
            ' therefore leaves the stored value unchanged instead of blanking it. Online column 1
            ' goes to column 1, but 26 goes to 2 and 2 goes to 3, so the positions do not line up
            ' one to one.
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(1)))) Then
                foa.Item(1) = dsMaster9.Tables(0).Rows(0).Item(1)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(26)))) Then
                foa.Item(2) = dsMaster9.Tables(0).Rows(0).Item(26)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(2)))) Then
                foa.Item(3) = dsMaster9.Tables(0).Rows(0).Item(2)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(3)))) Then
                ' The comparison ignores case, so "m" or "M" stores False. Any other non-null
                ' value, including an empty string, stores True.
                If UCase(dsMaster9.Tables(0).Rows(0).Item(3).ToString) = "M" Then
                    foa.Item(4) = False
                Else
                    foa.Item(4) = True
                End If
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(4)))) Then
                foa.Item(5) = dsMaster9.Tables(0).Rows(0).Item(4)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(5)))) Then
                foa.Item(6) = dsMaster9.Tables(0).Rows(0).Item(5)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(6)))) Then
                foa.Item(7) = dsMaster9.Tables(0).Rows(0).Item(6)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(7)))) Then
                foa.Item(8) = dsMaster9.Tables(0).Rows(0).Item(7)
            End If
            ' Online columns 8 to 25 map to studentid columns 16 to 33 by adding 8. For example,
            ' online 8 goes to 16 and online 25 goes to 33.
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(8)))) Then
                foa.Item(16) = dsMaster9.Tables(0).Rows(0).Item(8)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(9)))) Then
                foa.Item(17) = dsMaster9.Tables(0).Rows(0).Item(9)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(10)))) Then
                foa.Item(18) = dsMaster9.Tables(0).Rows(0).Item(10)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(11)))) Then
                foa.Item(19) = dsMaster9.Tables(0).Rows(0).Item(11)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(12)))) Then
                foa.Item(20) = dsMaster9.Tables(0).Rows(0).Item(12)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(13)))) Then
                foa.Item(21) = dsMaster9.Tables(0).Rows(0).Item(13)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(14)))) Then
                foa.Item(22) = dsMaster9.Tables(0).Rows(0).Item(14)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(15)))) Then
                foa.Item(23) = dsMaster9.Tables(0).Rows(0).Item(15)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(16)))) Then
                foa.Item(24) = dsMaster9.Tables(0).Rows(0).Item(16)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(17)))) Then
                foa.Item(25) = dsMaster9.Tables(0).Rows(0).Item(17)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(18)))) Then
                foa.Item(26) = dsMaster9.Tables(0).Rows(0).Item(18)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(19)))) Then
                foa.Item(27) = dsMaster9.Tables(0).Rows(0).Item(19)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(20)))) Then
                foa.Item(28) = dsMaster9.Tables(0).Rows(0).Item(20)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(21)))) Then
                foa.Item(29) = dsMaster9.Tables(0).Rows(0).Item(21)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(22)))) Then
                foa.Item(30) = dsMaster9.Tables(0).Rows(0).Item(22)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(23)))) Then
                foa.Item(31) = dsMaster9.Tables(0).Rows(0).Item(23)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(24)))) Then
                foa.Item(32) = dsMaster9.Tables(0).Rows(0).Item(24)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(25)))) Then
                foa.Item(33) = dsMaster9.Tables(0).Rows(0).Item(25)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(27)))) Then
                foa.Item(35) = dsMaster9.Tables(0).Rows(0).Item(27)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(28)))) Then
                foa.Item(36) = dsMaster9.Tables(0).Rows(0).Item(28)
            End If
            ' From here the even online columns 30 to 50 fill studentid columns 37 to 47 in order,
            ' and the odd online columns 29 to 51 then fill 48 to 59. For example, online 40 is
            ' the sixth even column, (40-30)/2+1, so it goes to 37+5 = 42.
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(30)))) Then
                foa.Item(37) = dsMaster9.Tables(0).Rows(0).Item(30)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(32)))) Then
                foa.Item(38) = dsMaster9.Tables(0).Rows(0).Item(32)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(34)))) Then
                foa.Item(39) = dsMaster9.Tables(0).Rows(0).Item(34)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(36)))) Then
                foa.Item(40) = dsMaster9.Tables(0).Rows(0).Item(36)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(38)))) Then
                foa.Item(41) = dsMaster9.Tables(0).Rows(0).Item(38)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(40)))) Then
                foa.Item(42) = dsMaster9.Tables(0).Rows(0).Item(40)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(42)))) Then
                foa.Item(43) = dsMaster9.Tables(0).Rows(0).Item(42)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(44)))) Then
                foa.Item(44) = dsMaster9.Tables(0).Rows(0).Item(44)
            End If
            ' This follows the same pairing as display and display1. display shows studentid
            ' column 46 in tfmo and display1 shows online column 48 in ntfmo, so this copy makes
            ' the two sides agree.
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(46)))) Then
                foa.Item(45) = dsMaster9.Tables(0).Rows(0).Item(46)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(48)))) Then
                foa.Item(46) = dsMaster9.Tables(0).Rows(0).Item(48)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(50)))) Then
                foa.Item(47) = dsMaster9.Tables(0).Rows(0).Item(50)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(29)))) Then
                foa.Item(48) = dsMaster9.Tables(0).Rows(0).Item(29)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(31)))) Then
                foa.Item(49) = dsMaster9.Tables(0).Rows(0).Item(31)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(33)))) Then
                foa.Item(50) = dsMaster9.Tables(0).Rows(0).Item(33)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(35)))) Then
                foa.Item(51) = dsMaster9.Tables(0).Rows(0).Item(35)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(37)))) Then
                foa.Item(52) = dsMaster9.Tables(0).Rows(0).Item(37)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(39)))) Then
                foa.Item(53) = dsMaster9.Tables(0).Rows(0).Item(39)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(41)))) Then
                foa.Item(54) = dsMaster9.Tables(0).Rows(0).Item(41)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(43)))) Then
                foa.Item(55) = dsMaster9.Tables(0).Rows(0).Item(43)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(45)))) Then
                foa.Item(56) = dsMaster9.Tables(0).Rows(0).Item(45)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(47)))) Then
                foa.Item(57) = dsMaster9.Tables(0).Rows(0).Item(47)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(49)))) Then
                foa.Item(58) = dsMaster9.Tables(0).Rows(0).Item(49)
            End If
            If (Not (IsDBNull(dsMaster9.Tables(0).Rows(0).Item(51)))) Then
                foa.Item(59) = dsMaster9.Tables(0).Rows(0).Item(51)
            End If


            ' Update sends the changed row through the builder's UPDATE command. AcceptChanges
            ' then marks the row as unchanged, so the same edits are not sent again.
            dscmdaco.Update(dsaco, "student")
            foa.AcceptChanges()

            ' The load query only lists rows whose status is null. Once this status is set, the
            ' next load of the form leaves this row out of the list.
            temppub1("update fiitonlinetab set status='UPDATED ON " & Now.ToString & " " & Replace(Form1.regby.Text, "'", "''") & "' where rno= '" & Replace(dsMaster7.Tables(0).Rows(x).Item(0).ToString, "'", "''") & "' and  rownum1= '" & Replace(dsMaster7.Tables(0).Rows(x).Item(1).ToString, "'", "''") & "'", "tee")

            MsgBox("Updated Successfully.")
        Else
            MsgBox("Error in Retrieving the Student Details.")
        End If
        Finally
            conn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the stored details for row x of dsMaster7 and shows them beside the online values.
    ''' Button2 to Button5 call this after they move x. x must already be a valid row index.
    ''' </summary>
    Private Sub mover()
        Label13.Text = ""
        ' The length of rno decides the lookup. 13 characters means an enrolment number, resolved
        ' through studentdata. 19 characters means a registration number, resolved through
        ' registration. Both lookups end in studentid.
        If Trim(dsMaster7.Tables(0).Rows(x).Item(0).ToString.Length) = 13 Then
            Label17.Text = "Enrollment Number"
            ' The number is placed into the SQL text as it is. dsMaster, which this call fills, is
            ' what the row count check below reads.
            mastersql("select * from studentid where studid in (Select studid from studentdata where enrollmentno='" & dsMaster7.Tables(0).Rows(x).Item(0).ToString & "')", "studset")
            Label13.Text = dsMaster7.Tables(0).Rows(x).Item(0).ToString

        ElseIf Trim(dsMaster7.Tables(0).Rows(x).Item(0).ToString.Length) = 19 Then
            Label17.Text = "Registration Number"
            mastersql("select * from studentid where studid in (Select sid from registration where regno='" & dsMaster7.Tables(0).Rows(x).Item(0).ToString & "')", "studset")
            Label13.Text = dsMaster7.Tables(0).Rows(x).Item(0).ToString
        Else
            ' For any other length the message names the number and nothing is loaded. Label13
            ' stays empty because it was cleared above.
            MsgBox(" Error in Reg/Enrl Number or OLD Reg/Enrl Number - " & dsMaster7.Tables(0).Rows(x).Item(0).ToString)
            Exit Sub
        End If
        ' display reads row RECD of dsMaster, and display1 sets RECD to 0. Because display runs
        ' first, it uses whatever value RECD holds before this call.
        If dsMaster.Tables(0).Rows.Count > 0 Then
            display()
            display1()
            checks()
        Else
            MsgBox("Sorry no details available for - " & dsMaster7.Tables(0).Rows(x).Item(0).ToString)
            ' When there is no studentid match, only GroupBox1 is cleared. The labels set above
            ' still show the current number.
            ClearAll(GroupBox1)
        End If
    End Sub
    ''' <summary>
    ''' Shows the online record for row x of dsMaster7 in the nt fields, beside the stored values
    ''' that display shows. The column positions are the same ones Button6 copies from. For example,
    ''' ntsmo reads column 6 and Button6 writes column 6 into foa column 7, which display shows in
    ''' tsmo.
    ''' </summary>
    Private Sub display1()
        Dim conn As New OleDb.OleDbConnection
        ' This reads through CN13, while Button6 writes studentid through CN2 and reads the online
        ' row with temppub1.
        conn.ConnectionString = CN13
        conn.Open()
        Try
        Dim dscmdaco As OleDb.OleDbDataAdapter
        Dim dsaco As DataSet = New DataSet()
        ' The query is parameterised and matches on both rno and rownum1. One rno can therefore
        ' have several online rows, and only the listed one is shown.
        dscmdaco = New OleDb.OleDbDataAdapter("select * from fiitonlinetab where rno=? and rownum1=?", conn)
        dscmdaco.SelectCommand.Parameters.AddWithValue("@rno", dsMaster7.Tables(0).Rows(x).Item(0).ToString)
        dscmdaco.SelectCommand.Parameters.AddWithValue("@rownum1", dsMaster7.Tables(0).Rows(x).Item(1))
        dscmdaco.Fill(dsaco, "studentr")
        ' Only the first matching row is read. If nothing matches, the Rows(0) access throws, and
        ' the Finally still disposes the connection.
        RECD = 0
        ntsname.Text = dsaco.Tables(0).Rows(RECD).Item(1).ToString

        ntfname.Text = dsaco.Tables(0).Rows(RECD).Item(26).ToString
        ntmname.Text = dsaco.Tables(0).Rows(RECD).Item(27).ToString
        ntma1.Text = dsaco.Tables(0).Rows(RECD).Item(8).ToString
        ntma2.Text = dsaco.Tables(0).Rows(RECD).Item(9).ToString
        ntmc.Text = dsaco.Tables(0).Rows(RECD).Item(10).ToString
        ntms.Text = dsaco.Tables(0).Rows(RECD).Item(11).ToString
        ntmp.Text = dsaco.Tables(0).Rows(RECD).Item(13).ToString
        ntpa1.Text = dsaco.Tables(0).Rows(RECD).Item(14).ToString
        ntpa2.Text = dsaco.Tables(0).Rows(RECD).Item(15).ToString
        ntpac.Text = dsaco.Tables(0).Rows(RECD).Item(16).ToString
        ntps.Text = dsaco.Tables(0).Rows(RECD).Item(17).ToString
        ntpp.Text = dsaco.Tables(0).Rows(RECD).Item(19).ToString
        ntla1.Text = dsaco.Tables(0).Rows(RECD).Item(20).ToString
        ntla2.Text = dsaco.Tables(0).Rows(RECD).Item(21).ToString
        ntlac.Text = dsaco.Tables(0).Rows(RECD).Item(22).ToString
        ntls.Text = dsaco.Tables(0).Rows(RECD).Item(23).ToString
        ntlp.Text = dsaco.Tables(0).Rows(RECD).Item(25).ToString
        ntsmo.Text = dsaco.Tables(0).Rows(RECD).Item(6).ToString
        ' The father and mother mobile and mail fields come from online columns 48 to 51. In
        ' Button6 these map to studentid columns 46, 58, 47 and 59.
        ntfmo.Text = dsaco.Tables(0).Rows(RECD).Item(48).ToString
        ntmmo.Text = dsaco.Tables(0).Rows(RECD).Item(49).ToString
        ntsma.Text = dsaco.Tables(0).Rows(RECD).Item(7).ToString
        ntfma.Text = dsaco.Tables(0).Rows(RECD).Item(50).ToString
        ntmma.Text = dsaco.Tables(0).Rows(RECD).Item(51).ToString

        Finally
            ' The connection is disposed here whether or not the reads above succeed.
            conn.Dispose()
        End Try
    End Sub


End Class
