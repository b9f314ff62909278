' Copies one applicant record from fiitonlinetab into studentid. display1 reads the fiitonlinetab
' row whose rno equals column 0 of dsMaster7 row x into the form's text boxes, and clears the
' check box of each key field that comes back blank. insnow then writes those text boxes, possibly
' edited, as a new studentid row, adds a short studentdata row, and stamps the same fiitonlinetab
' row as updated. Both methods rely on the shared index x pointing at the same dsMaster7 row
' between the two calls.
Imports System.Data.OleDb
Partial Public Class webedit1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values are stored by column position, so studentid's column order must match these indices.
    ''' For example, ntfname, which display1 fills from fiitonlinetab column 26, lands in studentid
    ''' column 2.
    ''' </summary>
    Private Sub insnow(ByVal sid)
        Using cnu As New OleDbConnection
        cnu.ConnectionString = CN2
        cnu.Open()
        Dim dau As OleDbDataAdapter
        Dim dsu As New DataSet
        ' The select supplies the schema for NewRow and the columns the command builder needs. Any
        ' rows it loads are Unchanged, so Update sends only the row added below.
        Dim cmdu As New OleDbCommand("select * from studentid where studid=?", cnu)
        cmdu.Parameters.AddWithValue("?", Convert.ToString(sid))
        dau = New OleDbDataAdapter(cmdu)
        dau.Fill(dsu, "student")
        ' Without this builder the adapter has no InsertCommand, and the Update call below would
        ' fail.
        Dim cbu As OleDbCommandBuilder = New OleDbCommandBuilder(dau)
        Dim xu As DataRow
        xu = dsu.Tables(0).NewRow
        xu.Item(63) = sid
        ' Names are trimmed and proper-cased, so "  jOHN smith " becomes "John Smith". The values
        ' for columns 8, 47 and 59 are lower-cased instead.
        xu.Item(1) = StrConv(Trim(ntsname.Text), vbProperCase)
        xu.Item(7) = Trim(ntsmo.Text)
        xu.Item(8) = LCase(Trim(ntsma.Text))
        xu.Item(2) = StrConv(Trim(ntfname.Text), vbProperCase)
        xu.Item(46) = Trim(ntfmo.Text)
        xu.Item(47) = LCase(Trim(ntfma.Text))
        xu.Item(35) = StrConv(Trim(ntmname.Text), vbProperCase)
        xu.Item(58) = Trim(ntmmo.Text)
        xu.Item(59) = LCase(Trim(ntmma.Text))
        xu.Item(16) = Trim(ntma1.Text)
        xu.Item(17) = Trim(ntma2.Text)
        xu.Item(18) = Trim(ntmc.Text)
        xu.Item(19) = Trim(ntms.Text)
        xu.Item(21) = Trim(ntmp.Text)
        xu.Item(22) = Trim(ntpa1.Text)
        xu.Item(23) = Trim(ntpa2.Text)
        xu.Item(24) = Trim(ntpac.Text)
        xu.Item(25) = Trim(ntps.Text)
        xu.Item(27) = Trim(ntpp.Text)
        xu.Item(28) = Trim(ntla1.Text)
        xu.Item(29) = Trim(ntla2.Text)
        xu.Item(30) = Trim(ntlac.Text)
        xu.Item(31) = Trim(ntls.Text)
        xu.Item(33) = Trim(ntlp.Text)
        xu.Item(36) = Trim(ntfq.Text)
        xu.Item(37) = Trim(ntfoc.Text)
        xu.Item(39) = Trim(ntfor.Text)
        xu.Item(40) = Trim(ntfoad1.Text)
        xu.Item(41) = Trim(ntfoad2.Text)
        xu.Item(43) = Trim(ntfph.Text)
        xu.Item(44) = Trim(ntfoph.Text)
        xu.Item(48) = Trim(ntmq.Text)
        xu.Item(49) = Trim(ntmoc.Text)
        xu.Item(51) = Trim(ntmor.Text)
        xu.Item(52) = Trim(ntmoad1.Text)
        xu.Item(53) = Trim(ntmoad2.Text)
        xu.Item(55) = Trim(ntmph.Text)
        xu.Item(56) = Trim(ntmoph.Text)
        xu.Item(81) = Trim(ntpt.Text)
        xu.Item(82) = Trim(ntct.Text)
        xu.Item(83) = Trim(ntmt.Text)
        xu.Item(84) = Trim(ntbt.Text)
        xu.Item(85) = Trim(ntpr.Text)
        xu.Item(6) = Trim(ntph.Text)
        ' The date is parsed with the current culture and stored as text, so 15/08/2004 under a
        ' day-first culture becomes "2004-08-15". Empty or unparseable text throws here, before
        ' the row is added, so nothing is written.
        xu.Item(3) = Convert.ToDateTime(ntdob.Text).ToString("yyyy-MM-dd")
        If UCase(Trim(ntsex.Text)) = "M" Then
            xu.Item(4) = 1
        Else
            xu.Item(4) = 0
        End If
        dsu.Tables(0).Rows.Add(xu)
        ' The new row goes out as one INSERT. If it throws, none of the follow-up statements run.
        dau.Update(dsu, "student")
        ' Single quotes are doubled so that values can sit inside SQL string literals; a'b becomes
        ' 'a''b'.
        Dim sidq As String = Replace(Convert.ToString(sid), "'", "''")
        ' The same row goes to the "studp" and "studs" targets, with sid used for both studid and
        ' enrollmentno.
        temppub("insert into studentdata(studid,enrollmentno,candidatename) values ('" & sidq & "','" & sidq & "','" & Replace(StrConv(Trim(ntsname.Text), vbProperCase), "'", "''") & "')", "studp")
        tempsql("insert into studentdata(studid,enrollmentno,candidatename) values ('" & sidq & "','" & sidq & "','" & Replace(StrConv(Trim(ntsname.Text), vbProperCase), "'", "''") & "')", "studs")

        ' The status becomes "UPDATED ON", the current time in local format and Form1.regby's
        ' text. The row is matched on rno (column 0) and rownum1 (column 62) of dsMaster7 row x,
        ' the row display1 loaded.
        temppub1("update fiitonlinetab set status='UPDATED ON " & Now.ToString & " " & Replace(Form1.regby.Text, "'", "''") & "' where rno= '" & Replace(dsMaster7.Tables(0).Rows(x)(0).ToString, "'", "''") & "' and  rownum1= '" & Replace(dsMaster7.Tables(0).Rows(x)(62).ToString, "'", "''") & "'", "tee")
        MsgBox("Updated Successfully.")
        End Using
    End Sub
    ''' <summary>
    ''' Check boxes are only ever cleared here, never set. A box unchecked for one record therefore
    ''' stays unchecked unless other code rechecks it.
    ''' </summary>
    Private Sub display1()
        Using con13 As New OleDbConnection
        con13.ConnectionString = CN13
        con13.Open()
        Dim da13 As OleDbDataAdapter
        Dim ds13 As New DataSet
        Dim cmd13 As New OleDbCommand("select * from fiitonlinetab where rno=?", con13)
        cmd13.Parameters.AddWithValue("?", dsMaster7.Tables(0).Rows(x)(0).ToString)
        da13 = New OleDbDataAdapter(cmd13)
        da13.Fill(ds13, "studentr")
        ' Only the first matching row is shown. If none matches, Rows(0) throws before any text
        ' box changes.
        RECD = 0
        ntsname.Text = StrConv(Trim(ds13.Tables(0).Rows(RECD)(1).ToString), vbProperCase)
        If Trim(ntsname.Text) = "" Then
            CheckBox1.Checked = False
        End If
        ntfname.Text = StrConv(Trim(ds13.Tables(0).Rows(RECD)(26).ToString), vbProperCase)
        If Trim(ntfname.Text) = "" Then
            CheckBox2.Checked = False
        End If
        ntmname.Text = StrConv(Trim(ds13.Tables(0).Rows(RECD)(27).ToString), vbProperCase)
        If Trim(ntmname.Text) = "" Then
            CheckBox3.Checked = False
        End If
        ntma1.Text = (ds13.Tables(0).Rows(RECD)(8).ToString)
        If Trim(ntma1.Text) = "" Then
            CheckBox10.Checked = False
        End If
        ntma2.Text = (ds13.Tables(0).Rows(RECD)(9).ToString)
        ntmc.Text = (ds13.Tables(0).Rows(RECD)(10).ToString)
        ntms.Text = (ds13.Tables(0).Rows(RECD)(11).ToString)
        ntmp.Text = (ds13.Tables(0).Rows(RECD)(13).ToString)
        ntpa1.Text = (ds13.Tables(0).Rows(RECD)(14).ToString)
        If Trim(ntpa1.Text) = "" Then
            CheckBox11.Checked = False
        End If
        ntpa2.Text = (ds13.Tables(0).Rows(RECD)(15).ToString)
        ntpac.Text = (ds13.Tables(0).Rows(RECD)(16).ToString)
        ntps.Text = (ds13.Tables(0).Rows(RECD)(17).ToString)
        ntpp.Text = (ds13.Tables(0).Rows(RECD)(19).ToString)
        ntla1.Text = (ds13.Tables(0).Rows(RECD)(20).ToString)
        If Trim(ntla1.Text) = "" Then
            CheckBox12.Checked = False
        End If
        ntla2.Text = (ds13.Tables(0).Rows(RECD)(21).ToString)
        ntlac.Text = (ds13.Tables(0).Rows(RECD)(22).ToString)
        ntls.Text = (ds13.Tables(0).Rows(RECD)(23).ToString)
        ntlp.Text = (ds13.Tables(0).Rows(RECD)(25).ToString)
        ntsmo.Text = (ds13.Tables(0).Rows(RECD)(6).ToString)
        If Trim(ntsmo.Text) = "" Then
            CheckBox4.Checked = False
        End If
        ntfmo.Text = (ds13.Tables(0).Rows(RECD)(48).ToString)
        If Trim(ntfmo.Text) = "" Then
            CheckBox5.Checked = False
        End If
        ntmmo.Text = (ds13.Tables(0).Rows(RECD)(49).ToString)
        If Trim(ntmmo.Text) = "" Then
            CheckBox6.Checked = False
        End If
        ntsma.Text = (ds13.Tables(0).Rows(RECD)(7).ToString)
        If Trim(ntsma.Text) = "" Then
            CheckBox7.Checked = False
        End If
        ntfma.Text = (ds13.Tables(0).Rows(RECD)(50).ToString)
        If Trim(ntfma.Text) = "" Then
            CheckBox8.Checked = False
        End If
        ntmma.Text = (ds13.Tables(0).Rows(RECD)(51).ToString)
        If Trim(ntmma.Text) = "" Then
            CheckBox9.Checked = False
        End If
        ' The date is copied as raw text, but insnow later parses it with Convert.ToDateTime, so
        ' the stored format must parse in the current culture.
        ntdob.Text = (ds13.Tables(0).Rows(RECD)(2).ToString)
        If Trim(ntdob.Text) = "" Then
            CheckBox14.Checked = False
        End If

        ' insnow writes 1 only when this trims to "M" in either case, so "Male" becomes 0.
        ntsex.Text = (ds13.Tables(0).Rows(RECD)(3).ToString)
        If Trim(ntsex.Text) = "" Then
            CheckBox15.Checked = False
        End If
        ntph.Text = (ds13.Tables(0).Rows(RECD)(5).ToString)
        If Trim(ntph.Text) = "" Then
            CheckBox13.Checked = False
        End If

        ntfq.Text = (ds13.Tables(0).Rows(RECD)(28).ToString)
        ntfoc.Text = (ds13.Tables(0).Rows(RECD)(30).ToString)
        If Trim(ntfoc.Text) = "" Then
            CheckBox17.Checked = False
        End If
        ntfor.Text = (ds13.Tables(0).Rows(RECD)(34).ToString)
        ntfoad1.Text = (ds13.Tables(0).Rows(RECD)(36).ToString)
        ntfoad2.Text = (ds13.Tables(0).Rows(RECD)(38).ToString)

        ntfoph.Text = (ds13.Tables(0).Rows(RECD)(42).ToString)
        ntfph.Text = (ds13.Tables(0).Rows(RECD)(44).ToString)

        ntmq.Text = (ds13.Tables(0).Rows(RECD)(29).ToString)
        ntmoc.Text = (ds13.Tables(0).Rows(RECD)(31).ToString)
        If Trim(ntmoc.Text) = "" Then
            CheckBox18.Checked = False
        End If
        ntmor.Text = (ds13.Tables(0).Rows(RECD)(35).ToString)
        ntmoad1.Text = (ds13.Tables(0).Rows(RECD)(37).ToString)
        ntmoad2.Text = (ds13.Tables(0).Rows(RECD)(39).ToString)
        ntmoph.Text = (ds13.Tables(0).Rows(RECD)(43).ToString)
        ntmph.Text = (ds13.Tables(0).Rows(RECD)(45).ToString)
        ntpt.Text = (ds13.Tables(0).Rows(RECD)(57).ToString)
        If Trim(ntpt.Text) = "" Then
            CheckBox19.Checked = False
        End If
        ntct.Text = (ds13.Tables(0).Rows(RECD)(58).ToString)
        ntmt.Text = (ds13.Tables(0).Rows(RECD)(59).ToString)
        ntbt.Text = (ds13.Tables(0).Rows(RECD)(60).ToString)
        ntpr.Text = (ds13.Tables(0).Rows(RECD)(61).ToString)

        ' ntbcode, ntstudy and ntprog are filled and checked here, but insnow writes none of them
        ' to studentid.
        ntbcode.Text = (ds13.Tables(0).Rows(RECD)(63).ToString)
        If Trim(ntbcode.Text) = "" Then
            CheckBox20.Checked = False
        End If
        ntstudy.Text = (ds13.Tables(0).Rows(RECD)(53).ToString)
        If Trim(ntstudy.Text) = "" Then
            CheckBox21.Checked = False
        End If
        ntprog.Text = (ds13.Tables(0).Rows(RECD)(64).ToString)
        If Trim(ntprog.Text) = "" Then
            CheckBox22.Checked = False
        End If
        End Using


    End Sub

End Class
