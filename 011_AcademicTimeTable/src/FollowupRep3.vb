Public Class FollowupRep3
    Dim Report26 As New CrystalReport26
    ''' <summary>
    ''' Calculate writes TotP, TotA, TotL, TotStud, FolComp and FolPen, and Datewise reads them
    ''' straight after to build the insert. The flags cnt1 to cnt4 each mark one batch-code prefix
    ''' as already summarised for the current date.
    ''' </summary>
    Dim TotP, TotA, TotL, FolComp, FolPen, cnt1, cnt2, cnt3, cnt4 As Integer
    Dim dat As Date
    Dim st, st1, st2, st3, st4, st5, st6, st8, st9, Start As String
    Dim TotFol, TotEno As Long
    Dim bc, Temp As String
    Dim TotStud As Long
    Dim i, j As Integer

    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' The text box copies the picker in dd-MMM-yyyy form. Datewise later parses this text back
        ' into the picker, so typed dates and picked dates both end up in the same range.
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub
    ''' <summary>
    ''' Runs five count queries for one date and one batch-code prefix, matched by LIKE 'prefix%'.
    ''' Each count is of distinct EnrollNo for one status, so a student with rows of different
    ''' statuses that day is counted under each one.
    ''' </summary>
    Private Sub Calculate(ByVal dat, ByVal start)
        st3 = "select count(distinct EnrollNo) as cnt From Attendance where " + _
            "Dates='" + Format(dat, "yyyy-MM-dd") + "' AND BatchCode LIKE '" & start & "%' AND Attendance='P'"
        mastersql3(st3, "Attendance")
        TotP = dsMaster3.Tables(0).Rows(0).Item(0)
        st4 = "select count(distinct EnrollNo) as cnt From Attendance where " + _
            "Dates='" + Format(dat, "yyyy-MM-dd") + "' AND BatchCode LIKE '" & start & "%' AND Attendance='A'"
        mastersql4(st4, "Attendance")
        TotA = dsMaster4.Tables(0).Rows(0).Item(0)
        st5 = "select count(distinct EnrollNo) as cnt From Attendance where " + _
            "Dates='" + Format(dat, "yyyy-MM-dd") + "' AND BatchCode LIKE '" & start & "%' AND Attendance='L'"
        mastersql5(st5, "Attendance")
        TotL = dsMaster5.Tables(0).Rows(0).Item(0)
        ' Example: 10 present, 3 absent and 1 late give TotStud = 14.
        TotStud = TotP + TotA + TotL
        ' Among absentees, a Followup that is non-empty and not the text 'NULL' counts as
        ' completed. Otherwise it counts as pending. For example, 3 absent with 2 follow-ups
        ' entered gives FolComp 2 and FolPen 1.
        st6 = "select count(distinct EnrollNo) as cnt From Attendance where " + _
            "Dates='" + Format(dat, "yyyy-MM-dd") + "' AND BatchCode LIKE '" & start & "%' AND Attendance='A' AND Followup IS NOT Null AND Followup<>'' AND Followup<>'NULL'"
        mastersql6(st6, "Attendance")
        FolComp = dsMaster6.Tables(0).Rows(0).Item(0)
        st8 = "select count(distinct EnrollNo) as cnt From Attendance where " + _
            "Dates='" + Format(dat, "yyyy-MM-dd") + "' AND BatchCode LIKE '" & start & "%' AND Attendance='A' AND (Followup IS Null or Followup='' or Followup='NULL')"
        mastersql8(st8, "Attendance")
        FolPen = dsMaster8.Tables(0).Rows(0).Item(0)
    End Sub


    Public Sub Datewise()
        bc = ""
        ' FollowupCons is emptied first so that each run rebuilds the summary rows from scratch.
        st = "delete From FollowupCons"
        mastersql(st, "FollowupCons")
        ' The range comes from the picker values, which are first set from any dates typed in the text boxes.
        Dim sd, ed As Date
        If Date.TryParse(txtSD.Text, sd) Then Calendar1.Value = sd
        If Date.TryParse(txtED.Text, ed) Then Calendar2.Value = ed
        ' Both ends of the range are inclusive. The distinct dates found drive the outer loop.
        st1 = "select distinct dates From Attendance where (Dates>='" + Format(Calendar1.Value, "yyyy-MM-dd") + "' And dates<='" + Format(Calendar2.Value, "yyyy-MM-dd") + "') AND DATES IS NOT NULL"
        mastersql1(st1, "Attendance")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            CRViewer91.Visible = False
            PBox1.Visible = True

            For i = 0 To dsMaster1.Tables(0).Rows.Count - 1
                ' The prefix flags are reset for every date. This gives at most one summary row
                ' per prefix per date, however many batches share that prefix.
                cnt1 = 0 : cnt2 = 0 : cnt3 = 0 : cnt4 = 0

                ' The formatted string is converted back to a Date, which drops any time part
                ' before the date is reused in later queries.
                dat = Format(dsMaster1.Tables(0).Rows(i).Item(0), "yyyy-MM-dd")
                st2 = "select distinct BatchCode From Attendance where Dates='" + Format(dat, "yyyy-MM-dd") + "' AND BATCHCODE IS NOT NULL"
                mastersql2(st2, "Attendance")
                If dsMaster2.Tables(0).Rows.Count > 0 Then
                    For j = 0 To dsMaster2.Tables(0).Rows.Count - 1
                        Temp = dsMaster2.Tables(0).Rows(j).Item(0)
                        ' bc is cleared for each batch code. A code whose prefix is unknown, or
                        ' whose prefix was already handled for this date, therefore inserts
                        ' nothing.
                        bc = ""
                        TotStud = 0
                        ' Only the first two characters are compared. A date with batches MD1 and
                        ' MD2 runs Calculate once, and the LIKE 'MD%' query covers both batches.
                        If Mid(Temp, 1, 2) = "MD" And cnt1 <> 1 Then
                            cnt1 = 1
                            bc = "MVM" : Start = "MD"
                            Call Calculate(dat, Start)
                        End If
                        If Mid(Temp, 1, 2) = "MG" And cnt2 <> 1 Then
                            cnt2 = 1
                            bc = "MUGAPPAIR" : Start = "MG"
                            Call Calculate(dat, Start)
                        End If
                        If Mid(Temp, 1, 2) = "VV" And cnt3 <> 1 Then
                            cnt3 = 1
                            bc = "VALASARAWAKKAM" : Start = "VV"
                            Call Calculate(dat, Start)
                        End If
                        If Mid(Temp, 1, 2) = "GP" And cnt4 <> 1 Then
                            cnt4 = 1
                            bc = "FTR" : Start = "GP"
                            Call Calculate(dat, Start)
                        End If


                        If bc <> "" Then
                            ' The values come from the fields that the Calculate call just above
                            ' left behind.
                            st9 = "insert into FollowUpCons(Dates,Batches,TotStud,TotP,TotA,FolComp,FolPen,TotL) values('" + Format(dat, "yyyy-MM-dd") + "','" + bc + "'," + CStr(TotStud) + "," + CStr(TotP) + "," + CStr(TotA) + "," + CStr(FolComp) + "," + CStr(FolPen) + "," + CStr(TotL) + ")"
                            mastersql9(st9, "FollowUpCons")
                        End If


                    Next

                End If
            Next

            Report26.Refresh()
            ' Points the report's first data connection at the configured server and the TimeTable
            ' database before the report is shown.
            Report26.DataSourceConnections(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "report_user", "<db-password>")
            ' Crystal date literals use #...#. The report is limited to the same inclusive range
            ' that was used to build FollowupCons.
            Report26.RecordSelectionFormula = "({FollowupCons.Dates} >= #" + Format(Calendar1.Value, "yyyy-MM-dd") + "# And {FollowupCons.dates} <= #" + Format(Calendar2.Value, "yyyy-MM-dd") + "#)"
            CRViewer91.ReportSource = Report26
            CRViewer91.RefreshReport()
            ' The progress box stays visible while the rows are built. It is then swapped for the
            ' viewer.
            PBox1.Visible = False
            CRViewer91.Visible = True
            CRViewer91.Show()
        Else
            ' This branch runs when the range contains no attendance dates, so FollowupCons is
            ' left empty.
            CRViewer91.Visible = False
            PBox1.Visible = False
            MsgBox("Sorry, No data is found for your request parameters")
        End If

    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        CRViewer91.Visible = False
        PBox1.Visible = False
        ' Only emptiness is checked here. Text that fails Date.TryParse in Datewise leaves the
        ' matching picker at its current value.
        If txtSD.Text <> "" And txtED.Text <> "" Then
            Call Datewise()
        Else
            MsgBox("Please Enter  Start Date and End Date")
        End If

    End Sub

    Private Sub FollowupRep3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The viewer and progress box start hidden until a report is produced.
        MainModule.Change_Resolution(Me, True)
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub

    '************************************* Watermark background-for entire form *************************

    Private Sub FollowupRep3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Drawing is passed to the shared routine on every repaint of the form.
        MainModule.formback(Me, e)
    End Sub

End Class
