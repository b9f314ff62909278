''' <summary>
''' Searches the enosearch view for candidates, restricted to the login's study centres, then shows
''' the matching rows one at a time in twelve text boxes. Button1 builds and runs the query, stores
''' the row count in rc and resets the position cnt to 0. The first, previous, next and last buttons
''' move cnt within 0 to rc-1, point dr at that row of dsMaster's first table and call fill to show
''' it. Navigation reads dsMaster and rc, so a search must run before any of these buttons is used.
''' </summary>
Public Class searcheno
    Public rc
    Public cnt
    Dim dr As DataRow
    ''' <summary>
    ''' Copies columns 0 to 11 of dr into t0 to t11. The boxes are cleared first, so a null column
    ''' shows an empty box instead of the previous record's value.
    ''' </summary>
    Private Sub fill()
        clearfill()
        If Not IsDBNull(dr(0)) Then t0.Text = dr(0).ToString
        If Not IsDBNull(dr(1)) Then t1.Text = dr(1).ToString
        If Not IsDBNull(dr(2)) Then t2.Text = dr(2).ToString
        If Not IsDBNull(dr(3)) Then t3.Text = dr(3).ToString
        If Not IsDBNull(dr(4)) Then t4.Text = dr(4).ToString
        If Not IsDBNull(dr(5)) Then t5.Text = dr(5).ToString
        If Not IsDBNull(dr(6)) Then t6.Text = dr(6).ToString
        If Not IsDBNull(dr(7)) Then t7.Text = dr(7).ToString
        If Not IsDBNull(dr(8)) Then t8.Text = dr(8).ToString
        If Not IsDBNull(dr(9)) Then t9.Text = dr(9).ToString
        If Not IsDBNull(dr(10)) Then t10.Text = dr(10).ToString
        If Not IsDBNull(dr(11)) Then t11.Text = dr(11).ToString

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
        t11.Text = ""

    End Sub
    ''' <summary>
    ''' Doubles single quotes so that typed text stays inside the quoted LIKE literal: O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function sqltext(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    Private Sub searcheno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim srccentre

        ' Points the login's centre filter at the cstudycentre column and turns * wildcards into
        ' SQL % wildcards, so regcentre like 'A*' becomes cstudycentre like 'A%'.
        srccentre = Replace(LoginForm1.controlcentres, "regcentre", "cstudycentre")
        srccentre = Replace(srccentre, "*", "%")
        srccentre = Replace(srccentre, "rc", "cstudycentre")
        Dim whr, sfld, wrd, qry
        Dim snum As String = sqltext(tnum.Text)
        Dim stext As String = sqltext(ttext.Text)
        wrd = ""
        ' The number box matches as a substring against the enrollment number and all eight phone
        ' and mobile columns.
        If Trim(tnum.Text) <> "" Then
            wrd = " ( enrollmentno like '%" & snum & "%' or candidatephone like '%" & snum & "%' or candidatemobile  like '%" & snum & "%' or fatherphone like '%" & snum & "%' or fatheroffphone  like '%" & snum & "%' or fathermobile like '%" & snum & "%' or motherphone like '%" & snum & "%' or motheroffphone like  '%" & snum & "%' or mothermobile like  '%" & snum & "%' ) "
        End If
        If Trim(ttext.Text) <> "" Then
            ' When both boxes are filled, the two groups are joined with AND, so a row must match
            ' the number in one group and the text in the other.
            If wrd = "" Then
                wrd = " ( candidatename like '%" & stext & "%' or fathername like '%" & stext & "%' or mothername  like '%" & stext & "%' or candidatemailid like '%" & stext & "%' or fathermail  like '%" & stext & "%' or mailingaddress1 like '%" & stext & "%' or mailingaddress2 like '%" & stext & "%') "
            Else
                wrd = wrd & " and  ( candidatename like '%" & stext & "%' or fathername like '%" & stext & "%' or mothername  like '%" & stext & "%' or candidatemailid like '%" & stext & "%' or fathermail  like '%" & stext & "%' or mailingaddress1 like '%" & stext & "%' or mailingaddress2 like '%" & stext & "%') "
            End If

        End If
        ' The centre restriction applies in both branches. With both boxes empty, the search lists
        ' every record of the allowed centres.
        If wrd <> "" Then
            whr = "where (  " & srccentre & ")  and " & wrd
        Else
            whr = "where ( " & srccentre & ")"
        End If
        sfld = ""
        ' This column order fixes the meaning of dr(0) to dr(11) in fill: name first and program
        ' last.
        sfld = " candidatename,fathername,mothername,mailingaddress1,mailingaddress2,mailingcity,mailingpin,candidatemobile, candidatemailid,enrollmentno,cstudycentre,cprogram  "
        If Trim(sfld) = "" Then
            qry = "select * from enosearch " & whr & " order by cstudycentre,cprogram,enrollmentno"
        Else
            qry = "select " & sfld & " from enosearch " & whr & " order by cstudycentre,cprogram,enrollmentno"
        End If
        mastersql(qry, "registration")
        Label4.Text = dsMaster.Tables(0).Rows.Count & " Record(s) Found"
        ' GroupBox2 is enabled only when the search returns at least one row.
        If dsMaster.Tables(0).Rows.Count > 0 Then
            Label4.BackColor = Color.Green
            Label4.ForeColor = Color.LightPink
            GroupBox2.Enabled = True
        Else
            Label4.BackColor = Color.Red
            Label4.ForeColor = Color.AntiqueWhite
            GroupBox2.Enabled = False
        End If
        ' The position resets to the first row after each new search.
        rc = dsMaster.Tables(0).Rows.Count
        cnt = 0
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        dr = dsMaster.Tables(0).Rows(0)
        cnt = 0
        fill()
        ' cnt is zero-based, so the label adds one: the third row, cnt 2, shows as record 3.
        Label4.Text = dsMaster.Tables(0).Rows.Count & " Record(s) Found and You are in record " & cnt + 1

    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Previous stops at cnt 0 and shows a message instead of moving.
        If cnt > 0 Then
            cnt = cnt - 1
            dr = dsMaster.Tables(0).Rows(cnt)
            fill()
            Label4.Text = dsMaster.Tables(0).Rows.Count & " Record(s) Found and You are in record " & cnt + 1
        Else
            MsgBox("Already in First Record")
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Next moves at most to rc-1, so with 5 rows cnt stops at 4.
        If cnt < (rc - 1) Then
            cnt = cnt + 1
            dr = dsMaster.Tables(0).Rows(cnt)
            fill()
            Label4.Text = dsMaster.Tables(0).Rows.Count & " Record(s) Found and You are in record " & cnt + 1
        Else
            MsgBox("Already in Last Record")
        End If
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Last jumps straight to the final row, index rc-1.
        cnt = rc - 1
        dr = dsMaster.Tables(0).Rows(cnt)
        fill()
        Label4.Text = dsMaster.Tables(0).Rows.Count & " Record(s) Found and You are in record " & cnt + 1
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Background drawing is handed to formback on every repaint.
    ''' </summary>
    Private Sub searcheno_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub


    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
