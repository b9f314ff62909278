''' <summary>
''' Displays Crystal reports in CrystalReportViewer1, and the shared value CrRepEntry chooses which
''' report and which parameter group the form shows. On load, the form shows the matching group and
''' fills its lists through LoadTableServer; entries 1 and 11 show their report at once.
''' brefresh_Click, Button1_Click and Button2_Click turn the user's choices into a Crystal record
''' selection formula, connect the chosen report and hand it to the viewer. Cmbreg/cmbreg1 and
''' cmbprog/cmbprog1 are filled in the same row order so that a shown index maps to a short name.
''' The lists must be loaded before a refresh, because brefresh_Click falls back to every item in
''' cmbreg1 when no centre is picked.
''' </summary>
Public Class CrReports
    ''' <summary>
    ''' Set to True on load, and set to False by xcentrecheck or xprogcheck when the user has no
    ''' matching security row.
    ''' </summary>
    Dim rights
    ''' <summary>
    ''' Each report object is created once with the form and reused; every display first calls
    ''' Refresh, then SetConnection, then sets the formula.
    ''' </summary>
    Dim report1 As New snj21
    Dim report2 As New snj2
    Dim report3 As New Snj6
    Dim report4 As New Snj5
    Dim report5 As New Snj4
    Dim report6 As New snj3
    Dim report8 As New ecount
    Dim report9 As New RCount
    Dim report10 As New FeeCollection
    Dim report51 As New CashFlowRep1
    Dim report52 As New CentreEnrollwise
    Dim report53 As New CentrePgmNamewise
    Dim report11 As New eupdate
    ''' <summary>
    ''' Holds LoginForm1.controlcentres with "rc" replaced by "studycentrecode", and loads uses it
    ''' as a raw WHERE clause.
    ''' </summary>
    Dim cc
    ''' <summary>
    ''' Keeps the last student query that clstud_GotFocus built.
    ''' </summary>
    Dim tsql = ""
    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a single-quoted literal; O'Neil becomes
    ''' O''Neil. Convert.ToString turns Nothing into an empty string, so a null value adds nothing.
    ''' </summary>
    Private Shared Function EscapeQuotes(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Fills the centre combo pair from the user's 'COR' security row, keyed on the first five
    ''' characters of Form1.regby.Text; Substring throws if that text is shorter than five
    ''' characters. Column 2 holds either "*" for all centres or a comma-separated list of centre
    ''' code patterns.
    ''' </summary>
    Sub xcentrecheck()
        Cmbreg.Items.Clear()
        mastersql1("Select * from security where userid='" & EscapeQuotes(Form1.regby.Text.ToString.Substring(0, 5)) & "' and rights='COR'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            If dsMaster1.Tables(0).Rows(0).Item(2) = "*" Then
                ' Both columns come from one row, so the display text and its short name land at
                ' the same index in Cmbreg and cmbreg1.
                mastersql("Select Studycentrecode + ' ' + shortname, shortname from studycentres order by shortname asc", "studys")
                For i As Object = 0 To dsMaster.Tables(0).Rows.Count - 1
                    Cmbreg.Items.Add(dsMaster.Tables(0).Rows(i).Item(0)) 'display
                    cmbreg1.Items.Add(dsMaster.Tables(0).Rows(i).Item(1)) 'values
                Next
            ElseIf dsMaster1.Tables(0).Rows(0).Item(2) <> "" Then
                Dim t1, t2, t3, t4, t5, t6, i
                Dim vc() As Char
                t1 = ""
                t3 = ""
                t2 = ""
                t4 = ""
                i = 0
                t5 = ""
                t6 = ""
                t1 = dsMaster1.Tables(0).Rows(0).Item(2).ToString
                vc = New Char() {","}
                ' Trailing commas are trimmed and exactly one is added, so every entry, the last
                ' included, ends in a comma for the loop to find; "A1*,B2,," becomes "A1*,B2,".
                t1 = t1.ToString.TrimEnd(vc)
                t1 = t1 & ","
                If InStr(t1, "*") > 0 Or InStr(t1, ",") > 0 Then
                    ' A star becomes the SQL LIKE wildcard, so "A1*" matches every centre code
                    ' that starts with A1.
                    t1 = Replace(t1, "*", "%")
                    While InStr(t1, ",") > 0
                        ' Takes the text before the first comma as one pattern.
                        t2 = Microsoft.VisualBasic.Mid(t1, 1, InStr(t1, ",") - 1)
                        mastersql("Select Studycentrecode + ' ' + shortname, shortname from studycentres  where studycentrecode like '" & EscapeQuotes(t2) & "'", "studys")
                        For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                            Cmbreg.Items.Add(dsMaster.Tables(0).Rows(i).Item(0)) 'display
                            cmbreg1.Items.Add(dsMaster.Tables(0).Rows(i).Item(1)) 'value
                        Next
                        ' Replace starting at position 1 with count 1 removes only the first
                        ' pattern and its comma, so the list shrinks each pass: "A1%,B2," becomes
                        ' "B2," and then "", which ends the loop.
                        t1 = Replace(t1, Microsoft.VisualBasic.Mid(t1, 1, InStr(t1, ",")), "", 1, 1)
                    End While

                End If
            End If
        Else
            ' Without a 'COR' row the combos stay empty.
            rights = False
        End If
    End Sub
    ''' <summary>
    ''' Works like xcentrecheck but reads the 'XED' security row, takes its patterns from column 3
    ''' and fills the program combo pair.
    ''' </summary>
    Sub xprogcheck()
        cmbprog.Items.Clear()
        mastersql1("Select * from security where userid='" & EscapeQuotes(Form1.regby.Text.ToString.Substring(0, 5)) & "' and rights='XED'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            If dsMaster1.Tables(0).Rows(0).Item(3) = "*" Then
                mastersql("Select programcode + ' ' + shortname, shortname from programs where shortname is not null order by shortname asc", "prgs")
                For i As Object = 0 To dsMaster.Tables(0).Rows.Count - 1
                    cmbprog.Items.Add(dsMaster.Tables(0).Rows(i).Item(0)) 'display
                    cmbprog1.Items.Add(dsMaster.Tables(0).Rows(i).Item(1)) 'value
                Next
            ElseIf dsMaster1.Tables(0).Rows(0).Item(3) <> "" Then
                Dim t1, t2, t3, t4, t5, t6, i
                Dim vc() As Char
                t1 = ""
                t3 = ""
                t2 = ""
                t4 = ""
                i = 0
                t5 = ""
                t6 = ""
                ' The pattern list is copied out here, so the loop below can reuse mastersql1 and
                ' dsMaster1 for program lookups without losing it.
                t1 = dsMaster1.Tables(0).Rows(0).Item(3).ToString
                vc = New Char() {","}
                t1 = t1.ToString.TrimEnd(vc)
                t1 = t1 & ","
                If InStr(t1, "*") > 0 Or InStr(t1, ",") > 0 Then
                    t1 = Replace(t1, "*", "%")
                    While InStr(t1, ",") > 0
                        t2 = Microsoft.VisualBasic.Mid(t1, 1, InStr(t1, ",") - 1)
                        mastersql1("Select programcode + ' ' + shortname , shortname from programs where shortname is not null  and programcode like '" & EscapeQuotes(t2) & "' order by shortname asc", "prgs")
                        For i = 0 To dsMaster1.Tables(0).Rows.Count - 1
                            cmbprog.Items.Add(dsMaster1.Tables(0).Rows(i).Item(0)) 'display
                            cmbprog1.Items.Add(dsMaster1.Tables(0).Rows(i).Item(1)) 'values
                        Next
                        t1 = Replace(t1, Microsoft.VisualBasic.Mid(t1, 1, InStr(t1, ",")), "", 1, 1)
                    End While
                End If
            End If
        Else
            rights = False
        End If
    End Sub
    ''' <summary>
    ''' Loads the program and centre combo pairs. Each display query and its short-name query use
    ''' the same filter and ORDER BY so that indices line up.
    ''' </summary>
    Private Sub loads()
        ' A "%" in controlcentres loads every centre; otherwise the text, with "rc" renamed to
        ' studycentrecode, is put straight into the WHERE clause.
        If InStr(LoginForm1.controlcentres, "%") > 0 Then
            LoadTableServer("Select programcode + ' ' + shortname from programs where shortname is not null order by shortname asc", "program", cmbprog)
            LoadTableServer("Select  shortname from programs where shortname is not null order by shortname asc", "program", cmbprog1)
            LoadTableServer("Select studycentrecode+ ' '+ shortname from studycentres  order by studycentrecode asc", "Regaddresses", Cmbreg)
            LoadTableServer("Select shortname from studycentres  order by studycentrecode asc", "Regaddresses", cmbreg1)
        Else
            cc = LoginForm1.controlcentres
            cc = Replace(cc, "rc", "studycentrecode")
            LoadTableServer("Select programcode + ' ' + shortname from programs where shortname is not null order by shortname asc", "program", cmbprog)
            LoadTableServer("Select shortname from programs where shortname is not null order by shortname asc", "program", cmbprog1)
            LoadTableServer("Select studycentrecode + ' ' + shortname from studycentres where " & cc & " order by studycentrecode asc", "regaddresses", Cmbreg)
            LoadTableServer("Select shortname from studycentres where " & cc & " order by studycentrecode asc", "regaddresses", cmbreg1)
        End If
    End Sub
    ''' <summary>
    ''' Prepares the inputs for entry 51: financial years, empty month bounds and the centre short
    ''' names that can be checked.
    ''' </summary>
    Private Sub loadgp1()
        cmbfy.Items.Clear()
        mfrom.Text = "" : mto.Text = ""
        cstudy.Items.Clear()
        LoadTableServer("select financialyear from fycombo", "c1", cmbfy)
        LoadTableServer("Select shortname from studycentres order by shortname", "c2", cstudy)
    End Sub
    ''' <summary>
    ''' Prepares the inputs for entries 52 and 53. Students are not loaded here; clstud_GotFocus
    ''' loads them later, filtered by the choices made at that point.
    ''' </summary>
    Private Sub loadgp2()
        clcentre.Items.Clear()
        clprogram.Items.Clear()
        clstud.Items.Clear()
        cyear.Items.Clear()
        LoadTableServer("select distinct centrename from enrollmentregisterv5 order by centrename", "c1", clcentre)
        LoadTableServer("Select distinct pgmname from enrollmentregisterv5 order by pgmname", "c2", clprogram)
        ' SQL SUBSTRING is 1-based, so characters 7 to 9 of the student value are taken;
        ' "ABCDEF123XY" gives "123". Button2_Click matches the same positions.
        LoadTableServer("select distinct substring(student ,7,3) as yearofstudy from enrollmentregisterv5", "c3", cyear)
    End Sub

    Private Sub CrReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Change_Resolution runs first, before any groups are shown or hidden.
        Change_Resolution(Me, True)
        grptparameters.Visible = False : GroupBox3.Visible = False : GroupBox2.Visible = False
        rights = True
        ' Entry 1 shows report10 at once with no parameters, using the main connection values Ip,
        ' Db, Usr and Pas.
        If CrRepEntry = 1 Then
            grptparameters.Visible = False : GroupBox3.Visible = False : GroupBox1.Visible = False
            report10.Refresh()
            report10.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
            CrystalReportViewer1.ReportSource = report10
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        ElseIf CrRepEntry = 2 Or CrRepEntry = 3 Or CrRepEntry = 4 Or CrRepEntry = 5 Or CrRepEntry = 6 Or CrRepEntry = 7 Or CrRepEntry = 9 Then
            grptparameters.Visible = True
            LoadTableServer("Select distinct testdate from registration order by testdate desc", "registration1", cmbtdate)
            loads()
        ElseIf CrRepEntry = 8 Then
            grptparameters.Visible = True
            LoadTableServer("Select distinct eyear from ecount2 ", "rec2", cmbtdate)
            loads()
        ElseIf CrRepEntry = 51 Then
            GroupBox2.Visible = True
            loadgp1()
        ElseIf CrRepEntry = 52 Then
            GroupBox3.Visible = True
            loadgp2()
        ElseIf CrRepEntry = 53 Then
            GroupBox3.Visible = True
            ' Entry 53 filters only by centre and program, so the year and student inputs are
            ' hidden.
            Label4.Visible = False : cyear.Visible = False : clstud.Visible = False
            loadgp2()
        ElseIf CrRepEntry = 11 Then
            grptparameters.Visible = False
            report11.Refresh()
            report11.DataSourceConnections(0).SetConnection(Ip1, Db1, Usr1, Pas1)
            CrystalReportViewer1.ReportSource = report11
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        End If
    End Sub

    ''' <summary>
    ''' Copies enrollment numbers into testresults.joined before the report runs, so the report sees
    ''' them. It then builds the selection formula from date, centre and program, adds a default
    ''' centre restriction, and shows the report for the current entry.
    ''' </summary>
    Private Sub brefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brefresh.Click
        tempsql("update testresults set joined=enrollmentno from enrollments where enrollments.regno=testresults.regno and joined is null", "joined")
        Dim tstr, i, j
        tstr = ""
        If CrRepEntry = 8 Then
            If cmbtdate.Text <> "" Then
                tstr = "({ecount2.eyear}= '" & EscapeQuotes(cmbtdate.Text) & "')"
            End If
        Else
            If CrRepEntry = 9 Then
                If cmbtdate.Text <> "" Then
                    ' Crystal's date function takes year, month and day, so the picked text is
                    ' reformatted as yyyy,MM,dd; Convert.ToDateTime throws if the text is not a
                    ' date. Entry 9 filters regcount2, entries 2, 4 and 5 filter join7, and the
                    ' rest filter join13.
                    tstr = "({regcount2.testdate}= date (" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy,MM,dd") & ")) "
                End If
            ElseIf CrRepEntry = 2 Or CrRepEntry = 4 Or CrRepEntry = 5 Then
                If cmbtdate.Text <> "" Then
                    tstr = "({join7.testdate}= date (" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy,MM,dd") & "))"
                End If
            Else
                If cmbtdate.Text <> "" Then
                    tstr = "({join13.testdate}= date (" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy,MM,dd") & "))"
                End If
            End If
        End If
        ' The test reads the display combo, but the formula uses the short name that
        ' Cmbreg_LostFocus copied into cmbreg1. Entry 9 names the centre table regaddresses; the
        ' other entries name it studycentres.
        If Cmbreg.Text <> "" Then
            If CrRepEntry = 9 Then
                If tstr = "" Then
                    tstr = "({regaddresses.shortname}='" & EscapeQuotes(cmbreg1.Text) & "')"
                Else
                    tstr = tstr & "  and ({regaddresses.shortname}='" & EscapeQuotes(cmbreg1.Text) & "') "
                End If
            Else
                If tstr = "" Then
                    tstr = "({studycentres.shortname}='" & EscapeQuotes(cmbreg1.Text) & "')"
                Else
                    tstr = tstr & "  and ({studycentres.shortname}='" & EscapeQuotes(cmbreg1.Text) & "')"
                End If
            End If
        End If
        If cmbprog.Text <> "" Then
            If tstr = "" Then
                ' The program clause uses cmbprog1, which cmbprog_LostFocus keeps in step with
                ' cmbprog.
                tstr = "({programs.shortname}='" & EscapeQuotes(cmbprog1.Text) & "')"
            Else
                tstr = tstr & "  and ({programs.shortname}='" & EscapeQuotes(cmbprog1.Text) & "')"
            End If
        End If

        ' With no filter chosen, the report is limited to the centres loaded into cmbreg1, joined
        ' with or. Items X and Y give "(  {studycentres.shortname}='X' or
        ' {studycentres.shortname}='Y' )".
        If (Trim(tstr) = "") Then
            If CrRepEntry <> 1 Then
                If CrRepEntry = 9 Then
                    tstr = " ( "
                    For i = 0 To cmbreg1.Items.Count - 1
                        If i = cmbreg1.Items.Count - 1 Then
                            tstr = tstr & " {regaddresses.shortname}='" & EscapeQuotes(cmbreg1.Items(i)) & "'"
                        Else
                            tstr = tstr & " {regaddresses.shortname}='" & EscapeQuotes(cmbreg1.Items(i)) & "' or "
                        End If
                    Next
                    ' Only entry 9 adds the live condition, and only on this no-filter branch.
                    tstr = tstr & " )   and {regcount2.live} is True"
                Else
                    tstr = " ( "
                    For i = 0 To cmbreg1.Items.Count - 1
                        If i = cmbreg1.Items.Count - 1 Then
                            tstr = tstr & " {studycentres.shortname}='" & EscapeQuotes(cmbreg1.Items(i)) & "'"
                        Else
                            tstr = tstr & " {studycentres.shortname}='" & EscapeQuotes(cmbreg1.Items(i)) & "' or "
                        End If
                    Next
                    tstr = tstr & " )"
                End If
                ' Entries 2 to 9 each map to their own report field, and the steps are the same
                ' for each. SetConnection goes on the report's first data source after Refresh and
                ' before the viewer receives the report.
                Select Case CrRepEntry
                    Case 2
                        report1.Refresh()
                        report1.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                        report1.RecordSelectionFormula = tstr
                        CrystalReportViewer1.ReportSource = report1
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                    Case 3
                        report2.Refresh()
                        report2.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                        report2.RecordSelectionFormula = tstr
                        CrystalReportViewer1.ReportSource = report2
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                    Case 4
                        report3.Refresh()
                        report3.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                        report3.RecordSelectionFormula = tstr
                        CrystalReportViewer1.ReportSource = report3
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                    Case 5
                        report4.Refresh()
                        report4.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                        report4.RecordSelectionFormula = tstr
                        CrystalReportViewer1.ReportSource = report4
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                    Case 6
                        report5.Refresh()
                        report5.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                        report5.RecordSelectionFormula = tstr
                        CrystalReportViewer1.ReportSource = report5
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                    Case 7
                        report6.Refresh()
                        report6.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                        report6.RecordSelectionFormula = tstr
                        CrystalReportViewer1.ReportSource = report6
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                    Case 8
                        report8.Refresh()
                        report8.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                        report8.RecordSelectionFormula = tstr
                        CrystalReportViewer1.ReportSource = report8
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                    Case 9
                        report9.Refresh()
                        report9.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                        report9.RecordSelectionFormula = tstr
                        CrystalReportViewer1.ReportSource = report9
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                End Select
            End If
        Else
            ' A date or program filter was set, but possibly no centre. In that case the InStr
            ' test finds no centre table name, and the clause for every loaded centre is added
            ' with "and".
            If CrRepEntry = 9 Then
                If InStr(tstr, "regaddresses.") <= 0 Then
                    tstr = tstr & " and  ( "
                    For i = 0 To cmbreg1.Items.Count - 1
                        If i = cmbreg1.Items.Count - 1 Then
                            tstr = tstr & " {regaddresses.shortname}='" & EscapeQuotes(cmbreg1.Items(i)) & "'"
                        Else
                            tstr = tstr & " {regaddresses.shortname}='" & EscapeQuotes(cmbreg1.Items(i)) & "' or "
                        End If
                    Next
                    tstr = tstr & " )"
                End If

            Else
                If InStr(tstr, "studycentres.") <= 0 Then
                    tstr = tstr & " and  ( "
                    For i = 0 To cmbreg1.Items.Count - 1
                        If i = cmbreg1.Items.Count - 1 Then
                            tstr = tstr & " {studycentres.shortname}='" & EscapeQuotes(cmbreg1.Items(i)) & "'"
                        Else
                            tstr = tstr & " {studycentres.shortname}='" & EscapeQuotes(cmbreg1.Items(i)) & "' or "
                        End If
                    Next
                    tstr = tstr & " )"
                End If
            End If
            Select Case CrRepEntry
                ' Entries 1 and 2 both show report1 here.
                Case 1, 2
                    report1.Refresh()
                    report1.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                    report1.RecordSelectionFormula = tstr
                    CrystalReportViewer1.ReportSource = report1
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                Case 3
                    report2.Refresh()
                    report2.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                    report2.RecordSelectionFormula = tstr
                    CrystalReportViewer1.ReportSource = report2
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                Case 4
                    report3.Refresh()
                    report3.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                    report3.RecordSelectionFormula = tstr
                    CrystalReportViewer1.ReportSource = report3
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                Case 5
                    report4.Refresh()
                    report4.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                    report4.RecordSelectionFormula = tstr
                    CrystalReportViewer1.ReportSource = report4
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                Case 6
                    report5.Refresh()
                    report5.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                    report5.RecordSelectionFormula = tstr
                    CrystalReportViewer1.ReportSource = report5
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                Case 7
                    report6.Refresh()
                    report6.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                    report6.RecordSelectionFormula = tstr
                    CrystalReportViewer1.ReportSource = report6
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                Case 8
                    report8.Refresh()
                    report8.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                    report8.RecordSelectionFormula = tstr
                    CrystalReportViewer1.ReportSource = report8
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                Case 9
                    report9.Refresh()
                    report9.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                    report9.RecordSelectionFormula = tstr
                    CrystalReportViewer1.ReportSource = report9
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
            End Select
        End If
    End Sub

    Private Sub Cmbreg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmbreg.LostFocus
        ' Cmbreg and cmbreg1 are filled row for row in the same order, so the same index gives the
        ' short name used in formulas. Typed text that is not in the list leaves SelectedIndex at
        ' -1, and the short name is then cleared.
        If Cmbreg.Text <> "" Then cmbreg1.Text = If(Cmbreg.SelectedIndex >= 0, cmbreg1.Items(Cmbreg.SelectedIndex), "")
    End Sub

    Private Sub Cmbreg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbreg.SelectedIndexChanged
    End Sub

    Private Sub cmbprog_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbprog.LostFocus
        ' Maps the shown program text to its short name by shared index, as Cmbreg_LostFocus does
        ' for centres; typed text that is not in the list clears cmbprog1.
        If cmbprog.Text <> "" Then cmbprog1.Text = If(cmbprog.SelectedIndex >= 0, cmbprog1.Items(cmbprog.SelectedIndex), "")
    End Sub

    Private Sub cmbprog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbprog.SelectedIndexChanged
    End Sub

    Private Sub CrReports_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Only entry 51 acts on this button.
        If CrRepEntry = 51 Then showreport51()
    End Sub
    ''' <summary>
    ''' Shows a half-transparent maximized wait window, builds the entry-51 formula from financial
    ''' year, month range and checked centres, and displays report51. The wait window is closed
    ''' whether the report succeeds or fails.
    ''' </summary>
    Public Sub showreport51()
        Dim uform As New System.Windows.Forms.Form()
        With uform
            .Size = New System.Drawing.Size(500, 500)
            .Location = New System.Drawing.Point(600, 100)
            .Name = "Sample2"
            .Text = "Generating Report"
            .StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            .WindowState = FormWindowState.Maximized
            .Opacity = 0.5
            .ControlBox = False
        End With

        Dim ulbl As New System.Windows.Forms.Label()
        With ulbl
            .AutoSize = False
            .Location = New System.Drawing.Point(500, 400)
            .Size = New System.Drawing.Size(500, 100)
            Dim ufont As New System.Drawing.Font("Microsoft Sans Serif", 10, Drawing.FontStyle.Bold)
            .Font = ufont
            .Text = "Please wait....."
        End With
        uform.Controls.Add(ulbl)
        uform.Show()
        ulbl.Refresh()
        uform.Refresh()
        ' DoEvents lets the wait window paint before the report work blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim tstr, tstr1, i, j
            tstr = ""
            If cmbfy.Text <> "" Then
                ' "20" is put before the last two characters of the chosen year, so a value ending
                ' in 24 gives FY = 2024, compared as a number.
                tstr = tstr & " ({cashFlowR1V.FY} = 20" & cmbfy.Text.ToString.Substring(cmbfy.Text.ToString.Length - 2) & ")"
            Else
            End If
            If mfrom.Text <> "" Then
                If tstr <> "" Then tstr = tstr & " and"
                ' Only mfrom is checked. Val gives 0 for empty or non-numeric text, so an empty
                ' mto makes the upper bound 0.
                tstr = tstr & " ({cashFlowRT.months} >= " & Val(Trim(mfrom.Text)) & " and  {cashFlowRT.months} <=  " & Val(Trim(mto.Text)) & ")"
            Else

            End If
            If cstudy.CheckedItems.Count > 0 Then
                tstr1 = ""
                If tstr <> "" Then tstr = tstr & " and"
                tstr = tstr & " ("
                For i = 0 To cstudy.CheckedItems.Count - 1
                    tstr = tstr & " {studycentres.shortname} =  '" & EscapeQuotes(cstudy.CheckedItems(i)) & "' or"
                Next
                ' The loop leaves a trailing "or". Trimming trailing r's and then o's removes it,
                ' because each value ends with a quote followed by a space: "... 'A' or" becomes
                ' "... 'A' ".
                tstr = tstr.ToString.TrimEnd("r")
                tstr = tstr.ToString.TrimEnd("o")
                tstr = tstr & ")"
            Else
            End If
            report51.Refresh()
            report51.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
            report51.RecordSelectionFormula = tstr
            CrystalReportViewer1.ReportSource = report51
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
            ulbl.Text = "Completed. "
            ulbl.Refresh()
            uform.Refresh()
            System.Windows.Forms.Application.DoEvents()
            uform.Close()
        Catch Ex As Exception
            ' Only the first 150 characters of the error message are shown, and the wait window is
            ' still closed.
            MsgBox("Error in Generating Report." & Microsoft.VisualBasic.Left(Ex.Message.ToString, 150))
            uform.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the student list each time it gains focus, filtered by the centres and programs
    ''' checked so far. This is plain SQL, so column names appear without the Crystal braces.
    ''' </summary>
    Private Sub clstud_GotFocus(sender As Object, e As System.EventArgs) Handles clstud.GotFocus
        Dim i
        Dim tstr As Object = ""
        If clcentre.CheckedItems.Count > 0 Then
            tstr = "("
            For i = 0 To clcentre.CheckedItems.Count - 1
                tstr = tstr & " centrename =  '" & EscapeQuotes(clcentre.CheckedItems(i)) & "' or"
            Next
            tstr = tstr.ToString.TrimEnd("r")
            tstr = tstr.ToString.TrimEnd("o")
            tstr = tstr & ")"
        Else

        End If
        If clprogram.CheckedItems.Count > 0 Then
            ' The program group is joined with "and" only when a centre group already exists;
            ' otherwise it opens the first group.
            If tstr <> "" Then
                tstr = tstr & " and ("
            Else
                tstr = "("
            End If
            For i = 0 To clprogram.CheckedItems.Count - 1
                tstr = tstr & " pgmname =  '" & EscapeQuotes(clprogram.CheckedItems(i)) & "' or"
            Next
            tstr = tstr.ToString.TrimEnd("r")
            tstr = tstr.ToString.TrimEnd("o")
            tstr = tstr & ")"
        Else

        End If
        ' With nothing checked, every distinct student is loaded.
        If tstr <> "" Then
            tsql = "Select DISTINCT student from enrollmentregisterv5 where " & tstr
            LoadTableServer(tsql, "c3", clstud)
        Else
            tsql = "Select DISTINCT student from enrollmentregisterv5"
            LoadTableServer(tsql, "c3", clstud)
        End If
    End Sub

    Private Sub clstud_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles clstud.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Builds the Crystal formula for entry 52 or 53 from the checked lists, using the same "or"
    ''' trimming as showreport51. The report is shown only when at least one condition was built.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim i
        Dim tstr As Object = ""
        If CrRepEntry = 52 Then
            If clcentre.CheckedItems.Count > 0 Then
                tstr = "("
                For i = 0 To clcentre.CheckedItems.Count - 1
                    tstr = tstr & " {enrollmentregisterv5.centrename} =  '" & EscapeQuotes(clcentre.CheckedItems(i)) & "' or"
                Next
                tstr = tstr.ToString.TrimEnd("r")
                tstr = tstr.ToString.TrimEnd("o")
                tstr = tstr & ")"
            Else
            End If
            If clprogram.CheckedItems.Count > 0 Then
                If tstr <> "" Then
                    tstr = tstr & " and ("
                Else
                    tstr = "("
                End If
                For i = 0 To clprogram.CheckedItems.Count - 1
                    tstr = tstr & " {enrollmentregisterv5.pgmname} =  '" & EscapeQuotes(clprogram.CheckedItems(i)) & "' or"
                Next
                tstr = tstr.ToString.TrimEnd("r")
                tstr = tstr.ToString.TrimEnd("o")
                tstr = tstr & ")"
            Else

            End If
            If clstud.CheckedItems.Count > 0 Then
                If tstr <> "" Then
                    tstr = tstr & " and ("
                Else
                    tstr = "("
                End If
                For i = 0 To clstud.CheckedItems.Count - 1
                    tstr = tstr & " {enrollmentregisterv5.student} =  '" & EscapeQuotes(clstud.CheckedItems(i)) & "' or"
                Next
                tstr = tstr.ToString.TrimEnd("r")
                tstr = tstr.ToString.TrimEnd("o")
                tstr = tstr & ")"
            Else

            End If
            ' In Crystal's like, ? matches one character and * any run, so year "123" gives
            ' '??????123*', which matches characters 7 to 9 as in loadgp2. The year is added only
            ' when another condition already exists.
            If cyear.Text <> "" Then
                If tstr <> "" Then
                    tstr = tstr & " and   {enrollmentregisterv5.student} like '??????" & EscapeQuotes(cyear.Text) & "*'"
                End If
            End If
            If tstr <> "" Then
                report52.Refresh()
                report52.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                report52.RecordSelectionFormula = tstr
                CrystalReportViewer1.ReportSource = report52
                CrystalReportViewer1.Refresh()
                CrystalReportViewer1.Show()
            Else
            End If
        ElseIf CrRepEntry = 53 Then
            If clcentre.CheckedItems.Count > 0 Then
                tstr = "("
                For i = 0 To clcentre.CheckedItems.Count - 1
                    tstr = tstr & " {enrollmentregisterv5.centrename} =  '" & EscapeQuotes(clcentre.CheckedItems(i)) & "' or"
                Next
                tstr = tstr.ToString.TrimEnd("r")
                tstr = tstr.ToString.TrimEnd("o")
                tstr = tstr & ")"
            Else

            End If
            If clprogram.CheckedItems.Count > 0 Then
                If tstr <> "" Then
                    tstr = tstr & " and ("
                Else
                    tstr = "("
                End If
                For i = 0 To clprogram.CheckedItems.Count - 1
                    tstr = tstr & " {enrollmentregisterv5.pgmname} =  '" & EscapeQuotes(clprogram.CheckedItems(i)) & "' or"
                Next
                tstr = tstr.ToString.TrimEnd("r")
                tstr = tstr.ToString.TrimEnd("o")
                tstr = tstr & ")"
            Else

            End If
            If tstr <> "" Then
                report53.Refresh()
                report53.DataSourceConnections(0).SetConnection(Ip, Db, Usr, Pas)
                report53.RecordSelectionFormula = tstr
                CrystalReportViewer1.ReportSource = report53
                CrystalReportViewer1.Refresh()
                CrystalReportViewer1.Show()
            Else
            End If
        End If
    End Sub
End Class
