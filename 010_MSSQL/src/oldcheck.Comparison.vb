Partial Public Class oldcheck
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Zero-based index that stops at orecfound - 1, so clicking on the last record keeps it
        ' shown.
        If many < orecfound - 1 Then many = many + 1

        ' Shown one-based: index 2 with ten records reads "Record 3 of 10".
        Label6.Text = "Record " & (many + 1).ToString & " of " & orecfound.ToString()
        Call dispnext()
    End Sub

    Private Sub oldcheck_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
    ' How many record pairs dsClient1 holds for the comparison (Load and each decision fill it).
    Private orecfound As Integer
    ' Registrations skipped for now ("Skip this process for this record alone"): left without a SID.
    Private skipped As New List(Of String)

    ''' <summary>
    ''' Shows record pair many of dsClient1: the server's StudentID record (columns 0-20) in the
    ''' "Available in Server" boxes and the registration's details (21-41) in the "You have given"
    ''' ones, in the order of the screen's rows; clears them while no record is found.
    ''' </summary>
    Private Sub dispnext()
        Dim boxes() As TextBox = {tsname, tfname, tmname, tsmo, tfmo, tmmo, tsma, tfma, tmma, tma1, tma2, tmc, tmp, tms, tpa1, tpa2, tpc, tpp, tps, tph, tdob, _
                                  ntsname, ntfname, ntmname, ntsmo, ntfmo, ntmmo, ntsma, ntfma, ntmma, ntma1, ntma2, ntmc, ntmp, ntms, ntpa1, ntpa2, ntpac, ntpp, ntps, ntph, ntdob}
        For k = 0 To boxes.Length - 1
            boxes(k).Text = ""
            If orecfound > 0 Then boxes(k).Text = dsClient1.Tables(0).Rows(many)(k).ToString
        Next
        If orecfound = 0 Then Label6.Text = "No record to check" Else Label6.Text = "Record " & (many + 1).ToString & " of " & orecfound.ToString()
    End Sub

    ''' <summary>
    ''' Finds the records to compare: each registration of this centre still without a student id
    ''' beside every StudentID record of the same name and date of birth or the same mobile.
    ''' Columns 0-20 the server's, 21-41 the registration's, 42 regno, 43 the server's studid.
    ''' </summary>
    Private Sub findrecords()
        Dim cols As String = "{0}.candidatename, {0}.fathername, {0}.mothername, {0}.candidatemobile, {0}.fathermobile, {0}.mothermobile, " & _
            "{0}.candidatemailid, {0}.fathermail, {0}.mothermail, {0}.mailingaddress1, {0}.mailingaddress2, {0}.mailingcity, {0}.mailingpin, " & _
            "{0}.mailingstate, {0}.permanentaddress1, {0}.permanentaddress2, {0}.permanentcity, {0}.permanentpin, {0}.permanentstate, " & _
            "{0}.candidatephone, {0}.dateofbirth"
        conClient1.ConnectionString = CN2
        sqlClient1 = New OleDb.OleDbCommand("select " & String.Format(cols, "s") & ", " & String.Format(cols, "r") & ", r.regno, s.studid " & _
            "from registration r join studentid s on (s.candidatename = r.candidatename and s.dateofbirth = r.dateofbirth) " & _
            "or (s.candidatemobile = r.candidatemobile and r.candidatemobile <> '') " & _
            "where (r.sid is null or r.sid = '') and r.regcentre = ? order by r.regno, s.studid", conClient1)
        sqlClient1.Parameters.AddWithValue("?", DEFAULTRCCODE)
        daClient1.SelectCommand = sqlClient1
        dsClient1.Reset()
        daClient1.Fill(dsClient1)
        For Each r As DataRow In dsClient1.Tables(0).Select()
            If skipped.Contains(r(42).ToString) Then dsClient1.Tables(0).Rows.Remove(r)
        Next
        orecfound = dsClient1.Tables(0).Rows.Count
        If many Is Nothing OrElse many > orecfound - 1 Then many = 0
        dispnext()
    End Sub

    Private Sub oldcheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        many = 0
        findrecords()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        many = 0
        dispnext()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If many > 0 Then many = many - 1
        dispnext()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        many = Math.Max(orecfound - 1, 0)
        dispnext()
    End Sub

    ' "Yes details are matching": the registration takes the server record's student id.
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If orecfound = 0 Then Exit Sub
        Form1.copysid1(dsClient1.Tables(0).Rows(many)(42).ToString, dsClient1.Tables(0).Rows(many)(43).ToString)
        findrecords()
    End Sub

    ' "No details are not matching": the registration gets a new student id.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If orecfound = 0 Then Exit Sub
        Form1.assignsid1(dsClient1.Tables(0).Rows(many)(42).ToString)
        findrecords()
    End Sub

    ' "Skip this process for this record alone": the registration keeps no SID and leaves the list.
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If orecfound = 0 Then Exit Sub
        skipped.Add(dsClient1.Tables(0).Rows(many)(42).ToString)
        findrecords()
    End Sub
End Class
