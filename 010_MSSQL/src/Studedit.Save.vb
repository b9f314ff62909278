' Saves edits to one student record and keeps a history of earlier versions. Button6 reads the
' studentid row for the shown studid through an adapter and copies the untouched row into
' studdetailchanged, stamped with the registering user and time. It then overwrites the row's
' columns by position from the form's controls and writes them back through a command builder. It
' finally pushes the proper-cased name and father name to studentdata through both mastersql and
' temppub. Button7 lists the saved history in trackup1, and TabPage2 fills the eight board lists
' whenever the tab is entered.
Partial Public Class studedit
    Inherits System.Windows.Forms.Form

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If MREC >= -1 Then

            Dim cn As New OleDb.OleDbConnection
            Try

                cn.ConnectionString = CN2
                cn.Open()


                Dim ds As New DataSet


                ' OleDb parameters are positional, so the "?" name given to AddWithValue is only a
                ' label; the value binds to the single ? in the query.
                Dim da As New OleDb.OleDbDataAdapter("select * from studentid where studid=?", cn)
                da.SelectCommand.Parameters.AddWithValue("?", lsid.Text)
                da.Fill(ds, "student")


                ' When no row matches, nothing is copied or written; the Exit Sub still passes
                ' through Finally, so the connection is disposed.
                If ds.Tables(0).Rows.Count > 0 Then

                    ' The history copy is taken before the row is changed, so studdetailchanged
                    ' keeps the old values. Any failure here is only shown, and the save still
                    ' goes ahead.
                    Try
                        tempsql("insert into studdetailchanged select * from studentid where studid='" & Replace(lsid.Text, "'", "''") & "'", "ba1")
                        ' Stamps rc as "/<regby>/<yyyy-MM-dd HH:mm>". Earlier history rows already
                        ' start with "/", so only the copy just inserted is matched. If
                        ' studentid's own rc already started with "/", the new copy keeps that
                        ' value and gets no stamp.
                        tempsql("update studdetailchanged  set rc='/" & Replace(Form1.regby.Text, "'", "''") & "/" & Format(Now, "yyyy-MM-dd HH:mm") & "' where studid='" & Replace(lsid.Text, "'", "''") & "' and ( rc not like '/%' or rc is null )", "ba2")

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try


                    ' The builder derives the UPDATE from the "select *" above, so that select
                    ' must return the table's key column for da.Update to work.
                    Dim cm As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)
                    Dim mydr As DataRow = ds.Tables(0).Rows(0)

                    ' Columns are addressed by ordinal in "select *", so a change to studentid's
                    ' column order silently moves every assignment below. Names are proper-cased
                    ' after trimming, e.g. "  jOHN smith " becomes "John Smith".
                    mydr(63) = Trim(lsid.Text)
                    mydr(1) = StrConv((Trim(tsname.Text)), VbStrConv.ProperCase)
                    mydr(2) = StrConv((Trim(tfname.Text)), VbStrConv.ProperCase)

                    mydr(35) = StrConv((Trim(tmname.Text)), VbStrConv.ProperCase)
                    mydr(16) = Trim(tma1.Text)
                    mydr(17) = Trim(tma2.Text)

                    mydr(18) = Trim(tmc.Text)

                    mydr(19) = Trim(tms.Text)

                    mydr(21) = Trim(tmp.Text)


                    mydr(22) = Trim(tpa1.Text)

                    mydr(23) = Trim(tpa2.Text)


                    mydr(24) = Trim(tpc.Text)



                    mydr(25) = Trim(tps.Text)

                    mydr(27) = Trim(tpp.Text)

                    mydr(28) = Trim(tla1.Text)

                    mydr(29) = Trim(tla2.Text)
                    mydr(30) = Trim(tlc.Text)
                    mydr(31) = Trim(tls.Text)
                    mydr(33) = Trim(tlp.Text)
                    mydr(7) = Trim(tsmo.Text)
                    mydr(46) = Trim(tfmo.Text)
                    mydr(58) = Trim(tmmo.Text)
                    mydr(8) = Trim(tsma.Text)
                    mydr(47) = Trim(tfma.Text)
                    mydr(59) = Trim(tmma.Text)
                    mydr(3) = dob1.Value
                    ' Gender is stored as 1 when male is checked and 0 in every other case.
                    If male.Checked = True Then
                        mydr(4) = 1
                    Else
                        mydr(4) = 0
                    End If
                    mydr(60) = Trim(tschid.Text)

                    mydr(11) = Trim(tschname.Text)
                    mydr(12) = Trim(tschadd.Text)
                    mydr(13) = Trim(tschcity.Text)
                    mydr(64) = Trim(tregby.Text)
                    mydr(81) = Trim(tpt.Text)
                    mydr(82) = Trim(tct.Text)
                    mydr(83) = Trim(tmt.Text)
                    mydr(84) = Trim(tbt.Text)


                    mydr(73) = Trim(c5.Text)


                    mydr(74) = Trim(c6.Text)

                    mydr(75) = Trim(c7.Text)

                    mydr(76) = Trim(c8.Text)


                    mydr(77) = Trim(c9.Text)


                    mydr(78) = Trim(c10.Text)

                    mydr(79) = Trim(c11.Text)

                    mydr(80) = Trim(c12.Text)

                    ' Val reads only the leading number, so "72.5%" gives 72.5, and an empty or
                    ' non-numeric box gives 0.
                    mydr(65) = Val(Trim(p5.Text))

                    mydr(66) = Val(Trim(p6.Text))


                    mydr(67) = Val(Trim(p7.Text))

                    mydr(68) = Val(Trim(p8.Text))

                    mydr(69) = Val(Trim(p9.Text))

                    mydr(70) = Val(Trim(p10.Text))

                    mydr(71) = Val(Trim(p11.Text))

                    mydr(72) = Val(Trim(p12.Text))

                    mydr(36) = Trim(tfq.Text)
                    mydr(37) = Trim(tfoc.Text)
                    mydr(38) = Trim(tfd.Text)

                    mydr(39) = Trim(tfog.Text)

                    mydr(40) = Trim(tfo1.Text)
                    mydr(41) = Trim(tfo2.Text)


                    mydr(42) = Trim(tfo3.Text)

                    mydr(44) = Trim(tfph.Text)
                    mydr(45) = Trim(tfe.Text)
                    mydr(43) = Trim(tfl.Text)
                    mydr(48) = Trim(tmq.Text)
                    mydr(49) = Trim(tmoc.Text)
                    mydr(50) = Trim(tmd.Text)

                    mydr(51) = Trim(tmog.Text)

                    mydr(52) = Trim(tmo1.Text)
                    mydr(53) = Trim(tmo2.Text)


                    mydr(54) = Trim(tmo3.Text)

                    mydr(56) = Trim(tmph.Text)
                    mydr(57) = Trim(tme.Text)
                    mydr(55) = Trim(tml.Text)

                    ' Only this single changed row is sent; the history copy above was already
                    ' written separately through tempsql.
                    da.Update(ds, "student")
                    mydr.AcceptChanges()

                    ''''''''''''''sending data to server ''''''''''''''     
                    mastersql("update studentdata set candidatename='" & Replace(StrConv((Trim(tsname.Text)), VbStrConv.ProperCase), "'", "''") & "', fathername = '" & Replace(StrConv((Trim(tfname.Text)), VbStrConv.ProperCase), "'", "''") & "' where studid='" & Replace(lsid.Text, "'", "''") & "' and enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "st")
                    ' Both calls get the same text. The row must match on both studid and
                    ' enrollmentno, so a wrong teno value leaves studentdata's name untouched.
                    temppub("update studentdata set candidatename='" & Replace(StrConv((Trim(tsname.Text)), VbStrConv.ProperCase), "'", "''") & "', fathername = '" & Replace(StrConv((Trim(tfname.Text)), VbStrConv.ProperCase), "'", "''") & "' where studid='" & Replace(lsid.Text, "'", "''") & "' and enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "st")

                    MsgBox("Updated successfully.")
                Else
                    MsgBox("Error in retrieving the student details.")
                    Exit Sub
                End If

            Catch
                ' This catch takes failures from opening, filling, da.Update or the two server
                ' calls, and shows one generic message without the exception text.
                MsgBox("Error in saving the data.")
                Exit Sub
            Finally
                ' Finally runs on every exit from the Try, including both Exit Sub paths.
                cn.Dispose()
            End Try

        End If

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub TabPage2_Enter(sender As Object, e As EventArgs) Handles TabPage2.Enter

        ' The same board query is loaded into c5 through c12, the controls whose text is saved
        ' into columns 73–80. This repeats every time the tab is entered.
        LoadTableServer("Select board from boards", "c5", c5)
        LoadTableServer("Select board from boards", "c6", c6)
        LoadTableServer("Select board from boards", "c7", c7)
        LoadTableServer("Select board from boards", "c8", c8)
        LoadTableServer("Select board from boards", "c9", c9)
        LoadTableServer("Select board from boards", "c10", c10)
        LoadTableServer("Select board from boards", "c11", c11)
        LoadTableServer("Select board from boards", "c12", c12)


    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The form is shown first and its grid filled afterwards with every history row for the
        ' current studid, oldest stamps included.
        trackup1.Show()
        viewTableClient("Select * from studdetailchanged where studid='" & Replace(lsid.Text, "'", "''") & "'", "vtr", trackup1.DataGridView1)
    End Sub

    Private Sub studedit_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' This and each tab-page paint handler pass the form itself, not the tab page, along with
        ' the page's paint arguments.
        formback(Me, e)

    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Me.Close()

    End Sub

    Private Sub TabPage1_Paint(sender As Object, e As PaintEventArgs) Handles TabPage1.Paint
        formback(Me, e)

    End Sub

    Private Sub TabPage2_Paint(sender As Object, e As PaintEventArgs) Handles TabPage2.Paint
        formback(Me, e)

    End Sub

    Private Sub TabPage3_Paint(sender As Object, e As PaintEventArgs) Handles TabPage3.Paint
        formback(Me, e)

    End Sub

    Private Sub TabPage4_Paint(sender As Object, e As PaintEventArgs) Handles TabPage4.Paint
        formback(Me, e)

    End Sub

    Private Sub Label53_Click(sender As Object, e As EventArgs) Handles Label53.Click

    End Sub

End Class
