' Works through pending online contact-detail update requests for the control centres assigned to
' the signed-in user, then lets the operator page through them one registration number at a time.
' The load handler checks rights, passes each matched 19-character request to fiittostud, and
' reads the user's centre list into cntlcentre. The navigation buttons use cntlcentre to rerun the
' same filtered query and call mover to show the selected request. They share x, the row index
' into dsMaster7, with xx, the ordinal of the current distinct rno, and lt, the count of distinct
' rno values.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Public Class webedit1
    Inherits System.Windows.Forms.Form

    Private Sub webedit1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        rnum1 = 0
        ' rights is set to True just before the two checks, so a False seen below can only come
        ' from xcentrecheck or xprogcheck.
        rights = True
        xcentrecheck()
        xprogcheck()
        If rights = False Then
            MsgBox("Sorry you are not Authorised.")
            Me.Close()
            Exit Sub
        End If


        Dim utb12, utb13, user, usercontrollevel, fiit, s As Object
        MREC = -2
        usercontrollevel = ""
        ' The user id is the first five characters of regby, so regby must be at least five
        ' characters long or Substring throws.
        user = AssignTableServer("Select applicablecent from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='UCD' ", "PassPass1")


        If UCase(user) = "NO" Or user = "" Then
            MsgBox("Error in obtaining control centres. Can not Proceed.")
            Exit Sub
        End If

        ' An empty condition from controlcents means no restriction. It is replaced with a
        ' match-all pattern so the rewrite below still produces valid SQL.
        usercontrollevel = controlcents(user)
        If usercontrollevel = "NO" Then
            MsgBox("Error in obtaining control centres. Can not Proceed.")
            Exit Sub
        End If
        If usercontrollevel = "" Then
            usercontrollevel = " regcentre like '%' "
        End If
        ' This turns the regcentre condition into a test on characters 7 and 8 of rno. For
        ' example, " regcentre like '%' " becomes "substring(rno,7,2) like  '%' ".
        fiit = Replace(usercontrollevel, "regcentre like", "")
        fiit = Replace(fiit, "rc =", "")
        fiit = "substring(rno,7,2) like " & fiit
        fiit = Replace(fiit, "or", " or substring(rno,7,2) like ")
        mastersql7("select  * from fiitonlinetab where ( " & fiit & " ) and (len(rno)=19 and status is null )", "updts1")
        Me.Cursor = Cursors.WaitCursor
        Dim sid As Object
        Dim suggest As String
        For i = 0 To dsMaster7.Tables(0).Rows.Count - 1
            ' A request is matched to a student only when its rno is the regno of a live
            ' registration. Matched requests go to fiittostud.
            sid = AssignTableServer("Select sid from registration where regno='" & Replace(dsMaster7.Tables(0).Rows(i).Item(0).ToString, "'", "''") & "' and live=1", "ss3")

            If sid <> "" And UCase(sid) <> "NO" Then
                fiittostud(sid)
            Else
                suggest = "<html><body>" & "Dear Mr/Ms " & dsMaster7.Tables(0).Rows(i).Item(1) & "<br><br>" & "Your request to update contact details  dated " & dsMaster7.Tables(0).Rows(i).Item(52) & " is not processed.<br>" & " Please check wether you have entered your registration number correctly. We advice you to contact the study centre for successful update.<br>Sorry for the inconveniences caused.<br><br>" & " Thank you!<br><br>SOLRENOR(TEAM)" & " </body></html>"

                If Not IsDBNull(dsMaster7.Tables(0).Rows(i).Item(7)) Then
                    If RegexUtilities.IsValidEmail(dsMaster7.Tables(0).Rows(i).Item(7)) Then
                    End If
                End If


            End If
        Next

        Dim p As Integer
        p = 0

        If Trim(user) <> "*" Then
            If Len(Trim(user)) > 2 Then
                ' This counts the commas in the centre list. Codes are taken as two characters at
                ' positions 1, 4, 7 and so on. For example, "01,05" gives p=1 and builds
                ' "'01','05',", and the trailing comma is removed next.
                For i = 1 To Len(Trim(user))
                    If Mid(Trim(user), i, 1) = "," Then
                        p = p + 1
                    End If
                Next i
                For i = 0 To p
                    cntlcentre = cntlcentre & "'" & Mid(user, i * 3 + 1, 2) & "',"
                Next i
                cntlcentre = Mid(cntlcentre, 1, Len(cntlcentre) - 1)
            Else
                cntlcentre = "'" & Trim(user) & "'"
            End If

            ' Only 13-character numbers with a null status are listed. This is the distinct set,
            ' so lt below counts registration numbers rather than rows.
            mastersql7("select distinct rno  from fiitonlinetab where (centrecode in (" & cntlcentre & ") and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno", "updts1")
        Else
            cntlcentre = Trim(user)
            mastersql7("select distinct rno  from fiitonlinetab where (centrecode='" & DEFAULTRCCODE & "' and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno", "updts1")

        End If

        ltot.Text = "Total Record(s) Found - " & dsMaster7.Tables(0).Rows.Count
        lt = dsMaster7.Tables(0).Rows.Count
        x = 0
        If dsMaster7.Tables(0).Rows.Count <= 0 Then
            GroupBox1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
        ElseIf dsMaster7.Tables(0).Rows.Count > 0 Then
            Button2.Enabled = True
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Button7.Enabled = False
            Button1.Enabled = False


        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button3.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
        Button7.Enabled = True
        Button1.Enabled = True
        lsid.Text = ""
        ClearAll(GroupBox1)
        checksall()
        lsuggest.Text = ""
        x = 0
        xx = 0

        lrec.Text = "You are in Record - " & (xx + 1).ToString
        If cntlcentre = "*" Then
            ' This replaces the distinct list with every pending row, grouped by rno with the
            ' newest rownum1 first. From here on, x indexes rows and xx indexes rno groups. If
            ' cntlcentre is neither "*" nor at least four characters long, such as "'01'", the
            ' distinct list stays loaded.
            mastersql7("select *  from fiitonlinetab where (centrecode='" & DEFAULTRCCODE & "' and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno,rownum1 desc", "updts1")
        ElseIf Len(cntlcentre) >= 4 Then
            mastersql7("select *  from fiitonlinetab where (centrecode in (" & cntlcentre & ") and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno,rownum1 desc", "updts1")
        End If
        Me.Cursor = Cursors.WaitCursor
        mover()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ss

        If cntlcentre = "*" Then
            ' Math.Max keeps the row index at 0 when already on the first row. In that case the
            ' count is for the first group and fails the guard below.
            temppub1("select count(*) from fiitonlinetab where rno= '" & Replace(dsMaster7.Tables(0).Rows(Math.Max(x - 1, 0)).Item(0).ToString(), "'", "''") & "' and status is null and centrecode='" & DEFAULTRCCODE & "'", "tee")

        ElseIf Len(cntlcentre) >= 4 Then
            temppub1("select count(*) from fiitonlinetab where rno= '" & Replace(dsMaster7.Tables(0).Rows(Math.Max(x - 1, 0)).Item(0).ToString(), "'", "''") & "' and status is null and centrecode in (" & cntlcentre & ")", "tee")
        End If

        ' temppub1 leaves its result in dsMaster9. Row 0 holds the number of pending rows for that
        ' rno.
        ss = dsMaster9.Tables(0).Rows(0).Item(0)

        ' x is a row index into dsMaster7 and moves by the pending-row count of the rno before x. This
        ' guard keeps it from going below zero.
        If x - ss >= 0 Then
            lsid.Text = ""
            ClearAll(GroupBox1)
            checksall()
            lsuggest.Text = ""

            x = x - ss
            xx = xx - 1
            lrec.Text = "You are in Record - " & (xx + 1).ToString
            mover()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ss
        If cntlcentre = "*" Then
            temppub1("select count(*) from fiitonlinetab where rno= '" & Replace(dsMaster7.Tables(0).Rows(x).Item(0).ToString(), "'", "''") & "' and status is null and centrecode='" & DEFAULTRCCODE & "'", "tee")
        ElseIf Len(cntlcentre) >= 4 Then
            ' This counts the rows in the current group so that x can jump to the first row of the
            ' next group.
            temppub1("select count(*) from fiitonlinetab where rno= '" & Replace(dsMaster7.Tables(0).Rows(x).Item(0).ToString(), "'", "''") & "' and status is null and centrecode in (" & cntlcentre & ")", "tee")
        End If

        ss = dsMaster9.Tables(0).Rows(0).Item(0)

        ' xx is bounded by lt, the number of distinct rno values. With groups A (2 rows) and B (3
        ' rows), moving next from x=0 gives x=2 and xx=1.
        If xx < (lt - 1) Then

            lsid.Text = ""
            ClearAll(GroupBox1)
            checksall()
            lsuggest.Text = ""

            x = x + ss
            xx = xx + 1
            lrec.Text = "You are in Record - " & (xx + 1).ToString
            mover()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ss
        If cntlcentre = "*" Then
            ' This reloads the full row set into dsMaster9 with the same ordering as dsMaster7. A
            ' position found here is therefore valid in dsMaster7.
            temppub1("select *  from fiitonlinetab where (centrecode='" & DEFAULTRCCODE & "' and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno,rownum1 desc", "tee")
        ElseIf Len(cntlcentre) >= 4 Then
            temppub1("select *  from fiitonlinetab where (centrecode in (" & cntlcentre & ") and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno,rownum1 desc", "tee")
        End If
        ss = dsMaster9.Tables(0).Rows.Count - 1
        ' Starting from the last row, this walks back while the previous row has the same rno,
        ' which lands on the first row of the last group. For rows A,A,B,B,B, ss goes from 4 to 3
        ' to 2 and stops because row 1 is A.
        While ss > 0 AndAlso dsMaster9.Tables(0).Rows(ss - 1).Item(0).ToString() = dsMaster9.Tables(0).Rows(ss).Item(0).ToString()
            ss = ss - 1
        End While
        lsid.Text = ""
        ClearAll(GroupBox1)
        checksall()
        lsuggest.Text = ""

        x = ss
        xx = lt - 1

        ' With untyped operands, + converts the string "1" to a number and adds it, so the label
        ' shows xx+1 like the other buttons.
        lrec.Text = "You are in Record - " & (xx + (1).ToString)
        mover()
        Me.Cursor = Cursors.Default
    End Sub


End Class
