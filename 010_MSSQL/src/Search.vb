''' <summary>
''' Searches the registration table for candidates within the test centres that the logged-in user's
''' control-centre filter allows, then shows the matching rows one at a time. Button1_Click first
''' reads LoginForm1.controlcentres and runs a query for the allowed test-centre codes. It then runs
''' a second query on registration and reads both results from dsMaster.Tables(0). The count goes
''' into rc, and the navigation buttons move cnt within 0 to rc-1, set dr and call fill, which
''' copies the row into t0 through t10. A new search must run before navigating, because the buttons
''' index the last loaded table.
''' </summary>
Public Class Search
    Public sqlst
    ''' <summary>
    ''' Row count of the most recent registration search; the navigation buttons treat rc-1 as the
    ''' last index.
    ''' </summary>
    Public rc
    ''' <summary>
    ''' Zero-based index of the displayed row in dsMaster.Tables(0).
    ''' </summary>
    Public cnt
    ''' <summary>
    ''' Row that fill copies into the text boxes.
    ''' </summary>
    Dim dr As DataRow
   
    ''' <summary>
    ''' Copies column i into box ti, which matches the eleven-column select order, so candidatename
    ''' lands in t0 and applicationno in t10. Clearing first keeps a null column blank instead of
    ''' showing the previous record's value.
    ''' </summary>
    Private Sub fill()
        Call clearfill()
        If Not (IsDBNull(dr.Item(0))) Then t0.Text = dr.Item(0).ToString
        If Not (IsDBNull(dr.Item(1))) Then t1.Text = dr.Item(1).ToString
        If Not (IsDBNull(dr.Item(2))) Then t2.Text = dr.Item(2).ToString
        If Not (IsDBNull(dr.Item(3))) Then t3.Text = dr.Item(3).ToString
        If Not (IsDBNull(dr.Item(4))) Then t4.Text = dr.Item(4).ToString
        If Not (IsDBNull(dr.Item(5))) Then t5.Text = dr.Item(5).ToString
        If Not (IsDBNull(dr.Item(6))) Then t6.Text = dr.Item(6).ToString
        If Not (IsDBNull(dr.Item(7))) Then t7.Text = dr.Item(7).ToString
        If Not (IsDBNull(dr.Item(8))) Then t8.Text = dr.Item(8).ToString
        If Not (IsDBNull(dr.Item(9))) Then t9.Text = dr.Item(9).ToString
        If Not (IsDBNull(dr.Item(10))) Then t10.Text = dr.Item(10).ToString
    End Sub
    Private Sub clearfill()
        t0.Text = ""
        t1.Text = ""
        t2.Text = ""
        t3.Text = ""
        t4.Text = ""
        t5.Text = ""
        t6.Text = ""
        t7.Text = ""
        t8.Text = ""
        t9.Text = ""
        t10.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cond
        Call clearfill()
        Dim rcwise
        ' Rewrites the user's filter so it targets the controlcentre column, and maps the *
        ' wildcard to SQL's %. For example, "rc like 'N*'" becomes "controlcentre like 'N%'".
        rcwise = Replace(LoginForm1.controlcentres, "rc", "controlcentre")
        rcwise = Replace(rcwise, "regcentre", "controlcentre")
        rcwise = Replace(rcwise, "*", "%")
        Call mastersql("select testcentrecode from testcentres where " & rcwise, "testcentres")
        Dim lop

        ' Walks the rows from last to first and ORs the test-centre codes, doubling quotes. For
        ' codes A and B it builds " Where ( testcentre='B' or testcentre='A'", which is closed
        ' below.
        lop = dsMaster.Tables(0).Rows.Count
        Dim st
        st = ""
        While lop > 0
            If st = "" Then
                st = " Where ( testcentre='" + Replace(dsMaster.Tables(0).Rows(lop - 1).Item(0).ToString, "'", "''") + "'"
            Else
                st = st & " or testcentre='" & Replace(dsMaster.Tables(0).Rows(lop - 1).Item(0).ToString, "'", "''") & "'"
            End If
            lop = lop - 1
        End While
        ' If no centres match, 1=0 makes the search return nothing rather than every registration.
        ' The " )" added next closes either opening.
        If st = "" Then st = " Where ( 1=0"
        st = st & " )"
        Dim qry
        qry = ""

        Dim numword As String
        numword = Replace(tnum.Text, "'", "''")
        Dim textword As String
        textword = Replace(ttext.Text, "'", "''")

        ' The number box is matched as a substring against the registration number and every phone
        ' field. When both boxes are filled, the two groups are joined with AND.
        If Trim(tnum.Text) <> "" Then
            qry = " ( regno like '%" + numword + "%' or candidatephone like '%" + numword + "%' or candidatemobile  like '%" + numword + "%' or fatherphone like '%" + numword + "%' or fatheroffphone  like '%" + numword + "%' or fathermobile like '%" + numword + "%' or motherphone like '%" + numword + "%' or motheroffphone like  '%" + numword + "%' or mothermobile like  '%" + numword + "%' ) "
        End If

        If Trim(ttext.Text) <> "" Then
            If qry = "" Then
                qry = " ( candidatename like '%" + textword + "%' or fathername like '%" + textword + "%' or mothername  like '%" + textword + "%' or candidatemailid like '%" + textword + "%' or fathermail  like '%" + textword + "%' or mailingaddress1 like '%" + textword + "%' or mailingaddress2 like '%" + textword + "%' or remark like  '%" + textword + "%') "
            Else
                qry = qry & " and  ( candidatename like '%" & textword & "%' or fathername like '%" & textword & "%' or mothername  like '%" & textword & "%' or candidatemailid like '%" & textword & "%' or fathermail  like '%" & textword & "%' or mailingaddress1 like '%" & textword & "%' or mailingaddress2 like '%" & textword & "%' or remark like  '%" & textword & "%') "
            End If
        End If
        If qry <> "" Then
            cond = st & " and " & qry
        Else
            cond = st
        End If

        Dim sf
        sf = ""

        sf = " candidatename,fathername,mothername,mailingaddress1,mailingaddress2,mailingcity,mailingpin,candidatemobile, candidatemailid,regno,applicationno  "

        ' Because sf was just set to a non-empty list, the explicit column list is used, and fill
        ' depends on its order.
        If Trim(sf) = "" Then
            cond = "select * from registration " & cond
        Else
            cond = "select " & sf & " from registration " & cond
        End If

        Call mastersql(cond, "registration")
        ' rc sets the navigation bounds. GroupBox2 is enabled only when at least one row came
        ' back.
        rc = dsMaster.Tables(0).Rows.Count
        Label4.Text = dsMaster.Tables(0).Rows.Count & " Record(s) Found"
        If rc > 0 Then
            Label4.BackColor = Color.Green
            Label4.ForeColor = Color.LightPink
            GroupBox2.Enabled = True
        Else
            Label4.BackColor = Color.Red
            Label4.ForeColor = Color.AntiqueWhite
            GroupBox2.Enabled = False
        End If


        ' Resets the position, but no row is shown until a navigation button is pressed.
        cnt = 0
    End Sub

    Private Sub Search_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
    End Sub

   
    ''' <summary>
    ''' Moves to the next row, stopping at index rc-1.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If cnt < rc - 1 Then
            cnt = cnt + 1
            dr = dsMaster.Tables(0).Rows(cnt)
            Call fill()
        Else
            MsgBox("Already in Last Record")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Jumps to row 0 and resets cnt to match.
        dr = dsMaster.Tables(0).Rows(0)
        cnt = 0
        Call fill()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Jumps to index rc-1.
        cnt = rc - 1
        dr = dsMaster.Tables(0).Rows(cnt)
        Call fill()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Moves back one row, stopping at index 0.
        If cnt > 0 Then
            cnt = cnt - 1
            dr = dsMaster.Tables(0).Rows(cnt)
            Call fill()

        Else
            MsgBox("Already in First Record")
        End If
    End Sub

    Private Sub tnum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tnum.TextChanged

    End Sub

    Private Sub Search_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
