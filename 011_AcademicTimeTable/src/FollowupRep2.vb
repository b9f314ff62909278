''' <summary>
''' Builds a per-day, per-person followup count report for a chosen date range and set of centre
''' codes, then shows it in a Crystal Reports viewer. cmdProceed_Click checks the inputs, copies any
''' parseable typed dates into the two pickers and calls Datewise, which reads the range from the
''' pickers. Datewise empties the FollowupRep2 table and refills it with one row per followup date
''' and follower, first from Attendance and then from GeneralFollowup. It then binds Report24 to
''' that table, while the ValueChanged handlers keep each picker's text box in step with it.
''' </summary>
Public Class FollowupRep2

    ''' <summary>
    ''' One report instance is kept for the form's lifetime and refreshed each time Datewise runs.
    ''' </summary>
    Dim Report24 As New CrystalReport24


    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Sub Datewise()
        Dim i, j As Integer
        Dim UniqueDt As Date
        Dim user, user1 As String
        Dim sqlstr, sqlstr2, sqlstr5, str1 As String
        Dim CntTotalF, CntTotalE As Long
        ' These prefixes become OR-joined filters on characters 5–6 of the enrolment number; the
        ' Attendance table uses EnrollNo and the GeneralFollowup table uses ENo.
        Dim CenCode As String = "substring(EnrollNo,5,2)="
        Dim CenCode1 As String = "substring(ENo,5,2)="

        ' The picture box stays visible while the queries run and is hidden again in both outcome
        ' branches.
        CRViewer91.Visible = False
        PBox1.Visible = True

        ' Quotes are doubled before splitting because each code is embedded in SQL literals. For
        ' example, "01,05" gives CenCode = substring(EnrollNo,5,2)='01' Or substring(EnrollNo, 5,
        ' 2) = '05'.
        Dim str() As String = Split(Trim(Replace(cmbCC.Text, "'", "''")), ",")

        ' With a single code, i is still 0 here, so str(i) is that code.
        If UBound(str) = 0 Then
            CenCode = CenCode & "'" & str(i) & "'"
        Else
            For i = 0 To UBound(str)
                If i = UBound(str) Then
                    CenCode = CenCode & "'" & str(i) & "'"
                Else
                    CenCode = CenCode & "'" & str(i) & "'" & " Or substring(EnrollNo, 5, 2) = "
                End If
            Next
        End If
        If UBound(str) = 0 Then
            CenCode1 = CenCode1 & "'" & str(j) & "'"
        Else
            For j = 0 To UBound(str)
                If j = UBound(str) Then
                    CenCode1 = CenCode1 & "'" & str(j) & "'"
                Else
                    CenCode1 = CenCode1 & "'" & str(j) & "'" & " Or substring(ENo, 5, 2) = "
                End If
            Next
        End If

        CntTotalF = 0
        CntTotalE = 0
        ' The work table is emptied first, so the report only shows rows written by this run.
        str1 = "delete From FollowupRep2"
        mastersql1(str1, "FollowupRep2")

        ' Only dates that have a non-null follower within the inclusive picker range and the
        ' chosen centres are listed, in ascending order.
        sqlstr = "select distinct FollowedOn From Attendance where " & "(FollowedOn>='" & Format(Calendar1.Value, "yyyy-MM-dd") & "' And FollowedOn<='" & Format(Calendar2.Value, "yyyy-MM-dd") & "') " & "AND (FollowedBy IS NOT NULL) AND (" & CenCode & ") " & "Order By FollowedOn Asc"

        mastersql2(sqlstr, "Attendance")

        If dsMaster2.Tables(0).Rows.Count > 0 Then

            For j = 0 To dsMaster2.Tables(0).Rows.Count - 1
                ' The formatted string is converted back to a Date, which drops any time part
                ' before it is used in the per-date queries.
                UniqueDt = Format(dsMaster2.Tables(0).Rows(j)(0), "yyyy-MM-dd")
                sqlstr2 = "select distinct FollowedBy from Attendance where FollowedOn='" & Format(UniqueDt, "yyyy-MM-dd") & "' AND (" & CenCode & ")"
                mastersql3(sqlstr2, "Attendance")
                For i = 0 To dsMaster3.Tables(0).Rows.Count - 1
                    user = Replace(CStr(dsMaster3.Tables(0).Rows(i)(0)), "'", "''")
                    ' This counts Followup values for one follower on one date; COUNT of a column
                    ' skips nulls in that column.
                    str1 = "select count(Followup) AS CNT from Attendance where followedby='" & user & "' AND followedon='" & Format(UniqueDt, "yyyy-MM-dd") & "' AND (" & CenCode & ")"
                    mastersql4(str1, "Attendance")
                    If dsMaster4.Tables(0).Rows.Count > 0 Then
                        CntTotalF = dsMaster4.Tables(0).Rows(0)(0)
                    Else
                        CntTotalF = 0
                    End If

                    ' This counts distinct enrolment numbers, so a student followed up several
                    ' times that day counts once.
                    sqlstr5 = "select count(distinct enrollno) AS CNT1 from Attendance where " & " followedby='" & user & "' AND followedon='" & Format(UniqueDt, "yyyy-MM-dd") & "' AND (" & CenCode & ")"
                    mastersql5(sqlstr5, "Attendance")
                    CntTotalE = dsMaster5.Tables(0).Rows(0)(0)
                    str1 = "insert into FollowUpRep2(FollowedBy,TotFollowup,Followedon,TotEnos) values('" & user & "'," & CntTotalF & ",'" & Format(UniqueDt, "yyyy-MM-dd") & "'," & CntTotalE & ")"

                    mastersql6(str1, "FollowUpRep2")

                Next
            Next

            ' General followups are collected only inside this branch, so they are only gathered
            ' when Attendance returned at least one date.
            sqlstr2 = "select distinct DatOfFollow From GeneralFollowup where " & "(DatOfFollow>='" & Format(Calendar1.Value, "yyyy-MM-dd") & "' And DatOfFollow<='" & Format(Calendar2.Value, "yyyy-MM-dd") & "') " & "AND (FollowedBy IS NOT NULL) AND (" & CenCode1 & ") " & "Order By DatOfFollow Asc"
            mastersql1_1(sqlstr2, "GeneralFollowup")
            For i = 0 To dsMaster1_1.Tables(0).Rows.Count - 1
                UniqueDt = Format(dsMaster1_1.Tables(0).Rows(i)(0), "yyyy-MM-dd")
                sqlstr2 = "select distinct FollowedBy from GeneralFollowup where DatOfFollow='" & Format(UniqueDt, "yyyy-MM-dd") & "' AND (" & CenCode1 & ")"
                mastersql1_2(sqlstr2, "GeneralFollowup")
                For j = 0 To dsMaster1_2.Tables(0).Rows.Count - 1
                    user = Replace(CStr(dsMaster1_2.Tables(0).Rows(j)(0)), "'", "''")
                    ' The "(G)" suffix keeps general followup rows apart from same-named
                    ' Attendance rows in the shared FollowUpRep2 table.
                    user1 = user & "(G)"
                    str1 = "select count(*) AS CNT from GeneralFollowup where followedby='" & user & "' AND DatOfFollow='" & Format(UniqueDt, "yyyy-MM-dd") & "' AND (" & CenCode1 & ")"
                    mastersql1_3(str1, "GeneralFollowup")
                    ' A COUNT query with no GROUP BY returns exactly one row, so Rows(0) is
                    ' present even when nothing matches.
                    CntTotalF = dsMaster1_3.Tables(0).Rows(0)(0)

                    str1 = "select count(distinct eno) AS CNT from GeneralFollowup where " & " followedby='" & user & "' AND DatOfFollow='" & Format(UniqueDt, "yyyy-MM-dd") & "' AND (" & CenCode1 & ")"
                    mastersql1_4(str1, "GeneralFollowup")
                    CntTotalE = dsMaster1_4.Tables(0).Rows(0)(0)
                    str1 = "insert into FollowUpRep2(FollowedBy,TotFollowup,Followedon,TotEnos) values('" & user1 & "'," & CntTotalF & ",'" & Format(UniqueDt, "yyyy-MM-dd") & "'," & CntTotalE & ")"
                    mastersql(str1, "FollowUpRep2")
                Next
            Next

            Report24.Refresh()
            Report24.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db-user>", "<db-password>")
            ' The selection formula limits the report to the same inclusive date range, using
            ' Crystal's #date# literal syntax.
            Report24.RecordSelectionFormula = "({FollowupRep2.Followedon} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {FollowupRep2.Followedon} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#)"
            CRViewer91.ReportSource = Report24
            CRViewer91.RefreshReport()
            PBox1.Visible = False
            CRViewer91.Visible = True
            CRViewer91.Show()
        Else
            CRViewer91.Visible = False
            PBox1.Visible = False
            MsgBox("Sorry, No data is found for your request parameters")
        End If

    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim st As Integer
        CRViewer91.Visible = False
        PBox1.Visible = False
        ' The report only proceeds when CentreChecking returns 1; any other value ends the click
        ' without a message here.
        st = CentreChecking(cmbCC.Text)
        If st = 1 Then
            ' All three fields must be non-empty; the text boxes are filled by the pickers'
            ' ValueChanged handlers or typed into.
            If txtSD.Text <> "" And txtED.Text <> "" And cmbCC.Text <> "" Then
                ' Dates typed into the text boxes are taken, as FollowupRep3 does.
                Dim sd, ed As Date
                ' A date that fails to parse leaves its picker unchanged, and that picker value is
                ' what Datewise uses. Setting a new value raises ValueChanged, which rewrites the
                ' text box in dd-MMM-yyyy form.
                If Date.TryParse(txtSD.Text, sd) Then Calendar1.Value = sd
                If Date.TryParse(txtED.Text, ed) Then Calendar2.Value = ed
                Call Datewise()
            Else
                MsgBox("Please check your CentreCode, Start Date and End Date")
            End If
        End If

    End Sub

    Private Sub FollowupRep2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim J As Integer
        Change_Resolution(Me, True)

        Call CentreCodes()
        ' The combo box is filled from arr after CentreCodes is called, and the user may also type
        ' a comma-separated list of codes.
        For J = 0 To UBound(arr)
            cmbCC.Items.Add(arr(J))
        Next

        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub

    Private Sub FollowupRep2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
