' Applies edits to one student's stored details and records that the edit happened. The Button6
' handler reads the row for the id in lsid, saves a copy into studdetailchanged, overwrites
' columns with non-blank box values and writes the row back. It then stamps the matching
' fiitonlinetab row using row x of dsMaster7.
Imports System.Data.OleDb
Partial Public Class webedit
    Inherits System.Windows.Forms.Form

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Using CN1 As New System.Data.OleDb.OleDbConnection
        CN1.ConnectionString = CN2
        CN1.Open()
        Dim CM1 As OleDbDataAdapter
        Dim DSM1 As New DataSet
        Dim cmd As Object = " studid, candidatename,candidatemobile,candidatemailid,fathername,fathermobile, fathermail,mothername,mothermobile,mothermail,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingpin,permanentaddress1,permanentaddress2,permanentcity,permanentstate,permanentpin,localaddress1,localaddress2,localcity,localstate,localpin "
        ' OleDb binds parameters by position, not by name, so the single value added next fills
        ' this ?.
        CM1 = New System.Data.OleDb.OleDbDataAdapter("select " & cmd & " from studentid where studid=?", CN1)
        CM1.SelectCommand.Parameters.AddWithValue("@studid", lsid.Text)
        CM1.Fill(DSM1, "student")

        ' An unknown id writes nothing and only shows the error message.
        If DSM1.Tables(0).Rows.Count > 0 Then
            ' The copy is taken before saving, so it keeps the prior values. Because it uses
            ' select *, both tables need matching column layouts.
            tempsql("insert into studdetailchanged select * from studentid where studid='" & Replace(lsid.Text, "'", "''") & "'", "newt")


            Dim CB1 As OleDbCommandBuilder
            ' The builder derives its UPDATE from the select, which includes studid to locate the
            ' row.
            CB1 = New OleDbCommandBuilder(CM1)
            Dim mr As DataRow
            mr = DSM1.Tables(0).Rows(0)
            mr(0) = DSM1.Tables(0).Rows(0).Item(0)
            ' A blank or whitespace-only box keeps the loaded value, and mail ids are lowercased.
            ' Only columns 1 to 19 are assigned, so the local address columns keep their stored
            ' values.
            If Trim(ntsname.Text) <> "" Then mr(1) = Trim(ntsname.Text)
            If Trim(ntsmo.Text) <> "" Then mr(2) = Trim(ntsmo.Text)
            If LCase(Trim(ntsma.Text)) <> "" Then mr(3) = LCase(Trim(ntsma.Text))
            If Trim(ntfname.Text) <> "" Then mr(4) = Trim(ntfname.Text)
            If Trim(ntfmo.Text) <> "" Then mr(5) = Trim(ntfmo.Text)
            If LCase(Trim(ntfma.Text)) <> "" Then mr(6) = LCase(Trim(ntfma.Text))
            If Trim(ntmname.Text) <> "" Then mr(7) = Trim(ntmname.Text)
            If Trim(ntmmo.Text) <> "" Then mr(8) = Trim(ntmmo.Text)
            If LCase(Trim(ntmma.Text)) <> "" Then mr(9) = LCase(Trim(ntmma.Text))
            If Trim(ntma1.Text) <> "" Then mr(10) = Trim(ntma1.Text)
            If Trim(ntma2.Text) <> "" Then mr(11) = Trim(ntma2.Text)
            If Trim(ntmc.Text) <> "" Then mr(12) = Trim(ntmc.Text)
            If Trim(ntms.Text) <> "" Then mr(13) = Trim(ntms.Text)
            If Trim(ntmp.Text) <> "" Then mr(14) = Trim(ntmp.Text)
            If Trim(ntpa1.Text) <> "" Then mr(15) = Trim(ntpa1.Text)
            If Trim(ntpa2.Text) <> "" Then mr(16) = Trim(ntpa2.Text)
            If Trim(ntpac.Text) <> "" Then mr(17) = Trim(ntpac.Text)
            If Trim(ntps.Text) <> "" Then mr(18) = Trim(ntps.Text)
            If Trim(ntpp.Text) <> "" Then mr(19) = Trim(ntpp.Text)
            CM1.Update(DSM1, "student")
            mr.AcceptChanges()
            ' The status text combines the current time and Form1.regby. Row x of dsMaster7 must
            ' exist, because its first two columns pick the row to stamp.
            temppub1("update fiitonlinetab set status='UPDATED ON " & Now.ToString & " " & Replace(Form1.regby.Text, "'", "''") & "' where rno= '" & Replace(dsMaster7.Tables(0).Rows(x).Item(0).ToString, "'", "''") & "' and  rownum1= '" & Replace(dsMaster7.Tables(0).Rows(x).Item(1).ToString, "'", "''") & "'", "tee")

            MsgBox("Updated Successfully.")

        Else
            MsgBox("Error in Retrieving the Student Details.")
        End If
        End Using


    End Sub

    Private Sub checksall()
        CheckBox1.CheckState = CheckState.Checked
        CheckBox2.CheckState = CheckState.Checked
        CheckBox3.CheckState = CheckState.Checked
        CheckBox4.CheckState = CheckState.Checked
        CheckBox5.CheckState = CheckState.Checked
        CheckBox6.CheckState = CheckState.Checked
        CheckBox7.CheckState = CheckState.Checked
        CheckBox8.CheckState = CheckState.Checked
        CheckBox9.CheckState = CheckState.Checked
        CheckBox10.CheckState = CheckState.Checked
        CheckBox11.CheckState = CheckState.Checked
        CheckBox12.CheckState = CheckState.Checked
    End Sub


    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Each repaint is handed to formback.
    ''' </summary>
    Private Sub webedit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
