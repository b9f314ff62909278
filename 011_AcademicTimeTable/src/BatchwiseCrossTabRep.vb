''' <summary>
''' Builds a Crystal cross-tab report of timetable records for one centre code and a date range,
''' either for all departments or only for departments picked from a grid. On load the centre combo
''' is filled, and Proceed lists the centre's departments in the grid. Each grid click adds a
''' department to the shared fields stDept, n1 and Temp. Submit then calls Datewise, which filters
''' the report by dates and centre only, or Deptwise, which turns the chosen departments into staff
''' IDs, those IDs into batch and FDV pairs, and adds the pairs to the report filter. Clear resets
''' that shared selection state.
''' </summary>
Public Class BatchwiseCrossTabRep
    ''' <summary>
    ''' n is the department count from the last Proceed; n1 counts grid clicks and is the loop bound
    ''' Deptwise uses over Temp.
    ''' </summary>
    Private n As Integer, n1 As Integer
    Private stDept As String
    ''' <summary>
    ''' dpt collects the CDept OR clause for Deptwise; Stt, bc and FDV hold query text and formula
    ''' pieces rebuilt on each Deptwise run.
    ''' </summary>
    Private dpt As String, Stt As String, bc As String, FDV As String
    Private Temp As Array
    ''' <summary>
    ''' Gives an empty string for Nothing or DBNull, otherwise the text with each single quote
    ''' doubled so it fits inside a quoted literal: O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function QuoteText(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return Replace(CStr(v), "'", "''")
    End Function
    Private Sub BatchwiseCrossTabRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        CentreCodes()
        ' Copies every element of arr, from index 0 to its upper bound, into the centre combo.
        Dim a As Integer = UBound(arr)
        Dim b As Integer = 0
        For b = 0 To a
            cmbCC.Items.Add(arr(b))
        Next
        CRViewer91.Visible = False
        n1 = 0
        Label1.Visible = False
        DataGrid1.Visible = False
        lblNote.Visible = False
        txtDept.Visible = False
        ' Starting with the label "All" makes the first Submit run Datewise, because
        ' cmdSubmit_Click maps "All" to the "Depts" marker.
        cmdSubmit.Text = "All"
        cmdClear.Visible = False
        PBox1.Visible = False
    End Sub
    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub
    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub
    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim c As Integer, s As String
        ' The handler goes on only when CentreChecking returns 1; any other value does nothing
        ' here.
        c = CentreChecking(cmbCC.Text)
        If c = 1 Then
            CRViewer91.Visible = False
            If cmbCC.Text <> "" And txtSD.Text <> "" And txtED.Text <> "" Then
                ' A centre matches exactly or as a substring, so for C1 both CCentre='C1' and a
                ' longer value containing C1 pass; rows with a null or empty CDept are dropped.
                s = "Select distinct CDept from StaffDetailsView where (CCentre='" + Replace(cmbCC.Text, "'", "''") + "' OR CCentre LIKE '%" + Replace(cmbCC.Text, "'", "''") + "%') and CDept is NOT NULL and CDept<>''"
                mastersql(s, "StaffDetailsView")
                n = dsMaster.Tables(0).Rows.Count
                If n > 0 Then
                    DataGrid1.DataSource = dsMaster.Tables(0).DefaultView
                    DataGrid1.Visible = True
                    Label1.Visible = True
                    lblNote.Visible = True
                    txtDept.Visible = True
                    cmdClear.Visible = True
                    ' When departments exist, Submit moves beside the grid and is relabelled; the
                    ' else branch puts it back at its load position as "All".
                    cmdSubmit.Top = 129
                    cmdSubmit.Left = 692
                    cmdSubmit.Text = "Submit"
                    DataGrid1.Columns(0).Width = 200
                    DataGrid1.ReadOnly = True
                Else
                    Label1.Visible = False
                    DataGrid1.Visible = False
                    lblNote.Visible = False
                    txtDept.Visible = False
                    cmdClear.Visible = False
                    cmdSubmit.Top = 94
                    cmdSubmit.Left = 258
                    cmdSubmit.Text = "All"
                    DataGrid1.DataSource = Nothing
                    CRViewer91.Visible = False
                    ' "Depts" is the marker that cmdSubmit_Click reads as no department chosen.
                    txtDept.Text = "Depts"
                    MsgBox("Departments are not available for the specified centre code(s):" + cmbCC.Text)
                End If
            Else
                MsgBox("Please check your centre code/Start Date/End Date.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' One report instance is shared by Datewise and Deptwise; each run resets its connection and
    ''' its selection formula before the viewer shows it.
    ''' </summary>
    Dim Report19 As New CrystalReport19
    Public Sub Datewise()
        PBox1.Visible = True
        Report19.Refresh()
        Report19.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db-user>", "<db-password>")
        ' Crystal formula syntax is used: dates go in #yyyy-MM-dd# literals and like takes * as
        ' its wildcard, so centre C1 gives CentCode='C1' or CentCode like '*C1*'.
        Report19.RecordSelectionFormula = "({TTCrossTab2.Dates} >= #" + Format(Calendar1.Value, "yyyy-MM-dd") + "# And {TTCrossTab2.Dates} <= #" + Format(Calendar2.Value, "yyyy-MM-dd") + "#)  AND ({TTCrossTab2.CentCode}='" + QuoteText(cmbCC.Text) + "' or {TTCrossTab2.CentCode} like '*" + QuoteText(cmbCC.Text) + "*')"
        CRViewer91.ReportSource = Report19
        CRViewer91.RefreshReport()
        PBox1.Visible = False
        CRViewer91.Visible = True
        CRViewer91.Show()
    End Sub
    Public Sub Deptwise()
        Dim s1 As String
        Dim i, j, k As Integer
        Dim EmpIDS As String = ""
        CRViewer91.Visible = False
        ' Adds one term per clicked department, so Temp {"Maths","Physics"} gives CDept='Maths' OR
        ' CDept='Physics'; dpt is not reset here, only in cmdClear_Click.
        For i = 0 To n1 - 1
            If dpt <> "" Then
                dpt = dpt + " OR " + "CDept='" + Replace(Temp(i), "'", "''") + "'"
            Else
                dpt = "CDept='" + Replace(Temp(i), "'", "''") + "'"
            End If
        Next
        s1 = "Select EmpID from StaffDetailsView where (" + dpt + ") AND EmpID IS NOT NULL"
        mastersql1(s1, "StaffDetailsView")
        ' Each EmpID becomes a FacultyID term; if no staff match, a message is shown and the
        ' report is not built.
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            PBox1.Visible = True
            For j = 0 To dsMaster1.Tables(0).Rows.Count - 1
                If EmpIDS <> "" Then
                    EmpIDS = EmpIDS + " OR " + "FacultyID ='" + QuoteText(dsMaster1.Tables(0).Rows(j).Item(0)) + "'"
                Else
                    EmpIDS = "FacultyID ='" + QuoteText(dsMaster1.Tables(0).Rows(j).Item(0)) + "'"
                End If
            Next
        Else
            PBox1.Visible = False
            MsgBox("Sorry, No records are available for the selected Departments.")
            Exit Sub
        End If
        bc = ""
        FDV = ""
        ' This SQL query takes its dates as quoted strings, unlike the # literals in the Crystal
        ' formula below.
        Stt = "Select BatchCode,FDV from TTCrossTab2 where (" + EmpIDS + ") AND (Dates>='" + Format(Calendar1.Value, "yyyy-MM-dd") + "' and Dates<='" + Format(Calendar2.Value, "yyyy-MM-dd") + "')"
        mastersql2(Stt, "TTCrossTab2")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            PBox1.Visible = True
            ' Each result row adds one term to bc and one to FDV. For example, rows (B1,F1) and
            ' (B2,F2) give bc = "(...='B1' AND ...='F1') OR (...='B2' AND ...='F2')". Repeated rows repeat their terms.
            For k = 0 To dsMaster2.Tables(0).Rows.Count - 1
                If bc <> "" Then
                    bc = bc + " OR " + "({TTCrossTab2.BatchCode}=" + "'" + QuoteText(dsMaster2.Tables(0).Rows(k).Item(0)) + "' AND {TTCrossTab2.FDV}='" + QuoteText(dsMaster2.Tables(0).Rows(k).Item(1)) + "')"
                Else
                    bc = "({TTCrossTab2.BatchCode}=" + "'" + QuoteText(dsMaster2.Tables(0).Rows(k).Item(0)) + "' AND {TTCrossTab2.FDV}='" + QuoteText(dsMaster2.Tables(0).Rows(k).Item(1)) + "')"
                End If
                If FDV <> "" Then
                    FDV = FDV + " OR " + "{TTCrossTab2.FDV}=" + "'" + QuoteText(dsMaster2.Tables(0).Rows(k).Item(1)) + "'"
                Else
                    FDV = "{TTCrossTab2.FDV}=" + "'" + QuoteText(dsMaster2.Tables(0).Rows(k).Item(1)) + "'"
                End If
            Next
        Else
            PBox1.Visible = False
            MsgBox("Sorry, No records are available for the selected dates.")
            Exit Sub
        End If

        ' The connection is set again after Refresh, the same steps Datewise takes.
        Report19.Refresh()
        Report19.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "<db-user>", "<db-password>")
        ' bc is an OR list of batch and FDV pairs. A record passes when its batch and its FDV
        ' both match the same row.
        Report19.RecordSelectionFormula = "({TTCrossTab2.Dates} >= #" + Format(Calendar1.Value, "yyyy-MM-dd") + "# And {TTCrossTab2.Dates} <= #" + Format(Calendar2.Value, "yyyy-MM-dd") + "#)  AND ({TTCrossTab2.CentCode}='" + QuoteText(cmbCC.Text) + "' or {TTCrossTab2.CentCode} like '*" + QuoteText(cmbCC.Text) + "*') AND (" + bc + ")"
        CRViewer91.ReportSource = Report19
        CRViewer91.RefreshReport()
        PBox1.Visible = False
        CRViewer91.Visible = True
        CRViewer91.Show()
    End Sub
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim i As Integer = CentreChecking(cmbCC.Text)
        If i = 1 Then
            If txtSD.Text <> "" And txtED.Text <> "" And cmbCC.Text <> "" Then
                ' Dates typed into the text boxes are taken, as FollowupRep3 does.
                Dim sd, ed As Date
                ' If a text box does not parse, its calendar keeps its old value, and the report
                ' uses the calendar values.
                If Date.TryParse(txtSD.Text, sd) Then Calendar1.Value = sd
                If Date.TryParse(txtED.Text, ed) Then Calendar2.Value = ed
                ' The "All" label forces Datewise even when txtDept holds text.
                If cmdSubmit.Text = "All" Then
                    txtDept.Text = "Depts"
                End If
                ' An empty box or the "Depts" marker runs Datewise; any other text is taken as a
                ' department selection built by grid clicks.
                If txtDept.Text = "Depts" Or txtDept.Text = "" Then
                    Datewise()
                Else
                    Deptwise()
                End If
            Else
                MsgBox("Please enter CentreCode(s), Start Date and End Date")
            End If
        End If
    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtDept.Text = ""
        stDept = ""
        dpt = ""
        n1 = 0
        ' With no selection held, the handler stops early, so the progress box, the viewer and the
        ' button label stay as they were.
        If Temp IsNot Nothing AndAlso Temp.Length > 0 Then
            Array.Clear(Temp, 0, Temp.Length)
        Else
            Exit Sub
        End If
        PBox1.Visible = False
        CRViewer91.Visible = False
        ' txtDept was emptied above, so the label goes back to "All".
        If txtDept.Text = "" Then
            cmdSubmit.Text = "All"
        Else
            cmdSubmit.Text = "Submit"
        End If
    End Sub
    Private Sub DataGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        PBox1.Visible = False
        CRViewer91.Visible = False
        cmdClear.Enabled = True
        If stDept <> "" Then
            ' Takes the first cell of the first selected row. Clicking Maths and then Physics
            ' gives stDept "Maths, Physics" and n1 = 2; the same department clicked twice is added
            ' twice.
            stDept = stDept + ", " + DataGrid1.SelectedRows.Item(0).Cells(0).Value
            n1 = n1 + 1
        ElseIf stDept = "" Then
            stDept = DataGrid1.SelectedRows.Item(0).Cells(0).Value
            n1 = n1 + 1
        End If
        If stDept <> "" Then
            txtDept.Text = stDept
            ' Temp is rebuilt from the whole string on each click, split on the same ", "
            ' separator used to join it.
            Temp = Split(stDept, ", ")
        ElseIf txtDept.Text = "" Then
            stDept = ""
        End If
        If txtDept.Text = "" Then
            cmdSubmit.Text = "All"
        Else
            cmdSubmit.Text = "Submit"
        End If
    End Sub
    Private Sub BatchwiseCrossTabRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
