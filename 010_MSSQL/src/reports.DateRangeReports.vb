' Shows Crystal Reports in CrystalReportViewer1 for the enrollment data, choosing the report by
' REPORTNO. Button2_Click points the chosen report's first data source connection at Ip, Db, Usr
' and Pas and builds its record selection formula from the study centre combo, the date pickers or
' the programme list. Every value taken from a control goes through FormulaText before it is
' placed inside a quoted formula literal. Button4 shows the receipt of the current enrollment
' number when REPORTNO is 18. Otherwise it clears the enrollment state and closes the form. The
' radio buttons relabel the date pickers, and the check box switches a second pair of pickers.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Partial Public Class reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped flag that CheckBox1_LostFocus sets to True or False, in step with whether
    ''' DateTimePicker1 and DateTimePicker2 are enabled.
    ''' </summary>
    Dim includedt
    ''' <summary>
    ''' Each report object is created once per form instance, so its selection formula stays set
    ''' between clicks until a branch below overwrites it.
    ''' </summary>
    Dim report12 As New edate
    Dim report13 As New Enrollment_Count21
    Dim report14 As New Enrollment_Count22
    Dim report15 As New enrollmentcount
    Dim report16 As New centrevsprog
    Dim report17 As New progvscentre
    Dim report19 As New receipttrans
    ' The bill and receipt reports of the enrollment (their report classes and layouts are not in
    ' the checkout): 6 pending holdings, 11 the full enrollment, 10 and 28 the fee bills, 18 the
    ' receipt of an account category, 21 the additional-payment receipt.
    Dim report6 As New ReportDocument
    Dim report10 As New ReportDocument
    Dim report11 As New ReportDocument
    Dim report18 As New ReportDocument
    Dim report21 As New ReportDocument
    Dim report28 As New ReportDocument
    ''' <summary>The programme and centre of the enrollment shown, cleared with it on Close.</summary>
    Dim prog, centre As Object
    ''' <summary>
    ''' Public and reset to an empty string by each of the REPORTNO 13 to 16 branches, so after a
    ''' click it holds either the last multi-centre formula or an empty string.
    ''' </summary>
    Public dsql As String

    ''' <summary>
    ''' Doubles every single quote so a control value can sit inside a single-quoted formula string,
    ''' e.g. O'Neil becomes O''Neil; Convert.ToString turns Nothing into an empty string, giving ''.
    ''' </summary>
    Private Shared Function FormulaText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim q
        q = "({enrollments.enrollmentdate} >=  date (" & Convert.ToDateTime(DateTimePicker4.Text).ToString("yyyy,MM,dd") & ") and {enrollments.enrollmentdate} <= date(" & Convert.ToDateTime(DateTimePicker3.Text).ToString("yyyy,MM,dd") & ")) and  {enrollments.cstudycentre}='" & FormulaText(sccode.Text) & "'"
        ' Only REPORTNO values 12 to 17 do anything here; any other value leaves the viewer
        ' unchanged.
        If REPORTNO = 12 Then
            ' Each branch refreshes the report, re-points connection 0 at the server and sets the
            ' selection formula, then gives the report to the viewer and refreshes the viewer.
            report12.Refresh()
            report12.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            If RadioButton1.Checked = True Then
                ' Filters one centre by enrollment date, inclusive at both ends, from
                ' DateTimePicker4 (lower bound) to DateTimePicker3 (upper bound); the text is
                ' parsed to a DateTime and formatted yyyy,MM,dd, so the fifth of March becomes
                ' date(YYYY,03,05); picker text that fails to parse throws.
                report12.RecordSelectionFormula = "{enrollments.cstudycentre}='" & FormulaText(sccode.Text) & "' and ( {enrollments.enrollmentdate} >= date (" & Convert.ToDateTime(DateTimePicker4.Text).ToString("yyyy,MM,dd") & ") and  {enrollments.enrollmentdate}<=date(" & Convert.ToDateTime(DateTimePicker3.Text).ToString("yyyy,MM,dd") & "))"
            Else
                ' Same centre and range, applied to the bill date whenever RadioButton1 is not
                ' checked.
                report12.RecordSelectionFormula = "{enrollments.cstudycentre}='" & FormulaText(sccode.Text) & "' and ( {enrollments.billdate} >= date (" & Convert.ToDateTime(DateTimePicker4.Text).ToString("yyyy,MM,dd") & ") and  {enrollments.billdate}<=date(" & Convert.ToDateTime(DateTimePicker3.Text).ToString("yyyy,MM,dd") & "))"
            End If

            CrystalReportViewer1.ReportSource = report12
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        ElseIf REPORTNO = 13 Then
            Dim f
            Dim scd
            dsql = ""
            ' A non-empty scname leaves dsql empty, so the single-centre filter on sccode.Text is
            ' used. When scname is empty, a "%" in controlcentres gives a like '*' match on every
            ' centre. Without "%", all sccode items are joined with "or", e.g. items A and B give
            ' {enrollmentcount1_1.study}='A' or {enrollmentcount1_1.study}='B'.
            If Trim(scname.Text) = "" Then
                scd = LoginForm1.controlcentres
                If InStr(LoginForm1.controlcentres, "%") > 0 Then
                    dsql = "{enrollmentcount1_1.study} like '*'"
                Else
                    For f = 0 To sccode.Items.Count - 1
                        If dsql = "" Then
                            dsql = "{enrollmentcount1_1.study}='" & FormulaText(sccode.Items.Item(f).ToString) & "'"
                        Else
                            dsql = dsql & " or {enrollmentcount1_1.study}='" & FormulaText(sccode.Items.Item(f).ToString) & "'"
                        End If
                    Next
                End If
            End If
            report13.Refresh()
            report13.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            ' dsql is still empty when scname had text or sccode had no items, and then the report
            ' is filtered on the centre in sccode.Text alone.
            If dsql = "" Then
                report13.RecordSelectionFormula = "{enrollmentcount1_1.study}='" & FormulaText(sccode.Text) & "'"
            Else
                report13.RecordSelectionFormula = dsql
            End If
            CrystalReportViewer1.ReportSource = report13
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        ElseIf REPORTNO = 14 Then
            Dim f
            Dim scd
            dsql = ""
            ' Same centre-selection rules as REPORTNO 13, applied to ectestdateq.study.
            If Trim(scname.Text) = "" Then
                scd = LoginForm1.controlcentres
                If InStr(LoginForm1.controlcentres, "%") > 0 Then
                    dsql = "{ectestdateq.study} like '*'"
                Else
                    For f = 0 To sccode.Items.Count - 1
                        If dsql = "" Then
                            dsql = "{ectestdateq.study}='" & FormulaText(sccode.Items.Item(f).ToString) & "'"
                        Else
                            dsql = dsql & " or {ectestdateq.study}='" & FormulaText(sccode.Items.Item(f).ToString) & "'"
                        End If
                    Next
                End If
            End If
            report14.Refresh()
            report14.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            If dsql = "" Then
                report14.RecordSelectionFormula = "{ectestdateq.study}='" & FormulaText(sccode.Text) & "'"
            Else
                report14.RecordSelectionFormula = dsql
            End If
            CrystalReportViewer1.ReportSource = report14
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        ElseIf REPORTNO = 15 Then
            Dim f
            Dim scd
            dsql = ""
            ' Same centre-selection rules, applied to enrollments.cstudycentre.
            If Trim(scname.Text) = "" Then
                scd = LoginForm1.controlcentres
                If InStr(LoginForm1.controlcentres, "%") > 0 Then
                    dsql = "{enrollments.cstudycentre} like '*'"
                Else
                    For f = 0 To sccode.Items.Count - 1
                        If dsql = "" Then
                            dsql = "{enrollments.cstudycentre}='" & FormulaText(sccode.Items.Item(f).ToString) & "'"
                        Else
                            dsql = dsql & " or {enrollments.cstudycentre}='" & FormulaText(sccode.Items.Item(f).ToString) & "'"
                        End If
                    Next
                End If
            End If
            report15.Refresh()
            report15.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            If dsql = "" Then
                report15.RecordSelectionFormula = "{enrollments.cstudycentre}='" & FormulaText(sccode.Text) & "'"
            Else
                report15.RecordSelectionFormula = dsql
            End If
            CrystalReportViewer1.ReportSource = report15
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        ElseIf REPORTNO = 16 Then
            Dim f
            Dim scd
            dsql = ""
            ' Same rules and field as REPORTNO 15, feeding report16.
            If Trim(scname.Text) = "" Then
                scd = LoginForm1.controlcentres
                If InStr(LoginForm1.controlcentres, "%") > 0 Then
                    dsql = "{enrollments.cstudycentre} like '*'"
                Else
                    For f = 0 To sccode.Items.Count - 1
                        If dsql = "" Then
                            dsql = "{enrollments.cstudycentre}='" & FormulaText(sccode.Items.Item(f).ToString) & "'"
                        Else
                            dsql = dsql & " or {enrollments.cstudycentre}='" & FormulaText(sccode.Items.Item(f).ToString) & "'"
                        End If
                    Next
                End If
            End If
            report16.Refresh()
            report16.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            If dsql = "" Then
                report16.RecordSelectionFormula = "{enrollments.cstudycentre}='" & FormulaText(sccode.Text) & "'"
            Else
                report16.RecordSelectionFormula = dsql
            End If
            CrystalReportViewer1.ReportSource = report16
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        ElseIf REPORTNO = 17 Then
            ' In this branch the sccode items are read as programme codes and matched on
            ' enrollments.cprogram. An empty list shows a message box instead of a report.
            If sccode.Items.Count > 0 Then
                report17.Refresh()
                report17.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
                ' A non-empty sccode.Text filters one programme. Otherwise every item goes into
                ' one parenthesised "or" group, e.g. P1 and P2 give ( {enrollments.cprogram}='P1'
                ' or {enrollments.cprogram}='P2').
                If sccode.Text <> "" Then
                    report17.RecordSelectionFormula = "{enrollments.cprogram}='" & FormulaText(sccode.Text) & "'"
                Else
                    Dim fs
                    Dim pname
                    pname = ""
                    For fs = 0 To sccode.Items.Count - 1
                        If pname = "" Then
                            pname = "( {enrollments.cprogram}='" & FormulaText(sccode.Items.Item(fs)) & "'"
                        Else
                            pname = pname & " or {enrollments.cprogram}='" & FormulaText(sccode.Items.Item(fs)) & "'"
                        End If
                    Next
                    pname = pname & ")"
                    report17.RecordSelectionFormula = pname
                End If

                CrystalReportViewer1.ReportSource = report17
                CrystalReportViewer1.Refresh()
                CrystalReportViewer1.Show()
            Else
                MsgBox("No study centre available.")
            End If
        Else

        End If

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Prints report12 whatever REPORTNO is, using its last selection formula: 3 uncollated
        ' copies of page 1 only.
        report12.PrintToPrinter(3, False, 1, 1)
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Switches the labels to enrollment dates, which Button2_Click's REPORTNO 12 branch uses
        ' when this button is checked. RadioButton2_CheckedChanged sets the bill-date labels, so
        ' nothing is needed in the Else branch.
        If RadioButton1.Checked = True Then
            Label9.Text = "Enrollment Date To"
            Label10.Text = "Enrollment Date From"
            DateTimePicker4.Enabled = True
            DateTimePicker3.Enabled = True
        Else

        End If

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' Sets the bill-date labels; with RadioButton1 unchecked, the REPORTNO 12 filter uses
        ' enrollments.billdate.
        If RadioButton2.Checked = True Then
            Label9.Text = "Bill Date To"
            Label10.Text = "Bill Date From"
            DateTimePicker4.Enabled = True
            DateTimePicker3.Enabled = True
        Else

        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears the same enrollment fields, EDITENO and this form's prog and centre as the Else
        ' branch of Button4_Click_1, then closes the form.
        enrollment.PROGRAM = Nothing
        enrollment.DIRECT = Nothing
        enrollment.REGISTRATION = Nothing
        enrollment.STUDY = Nothing
        enrollment.STUDY1 = Nothing
        enrollment.STRENGTH = Nothing
        enrollment.currentcnt = Nothing
        enrollment.ENO = Nothing
        enrollment.enrollerr = Nothing
        enrollment.centrechanged = Nothing
        enrollment.cfnd = Nothing
        enrollment.pfnd = Nothing
        EDITENO = Nothing
        prog = Nothing
        centre = Nothing
        Close()
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' For REPORTNO 18 the button shows the report19 receipt for enrollment.ENO, and unlike
        ' Button2_Click it does not refresh the viewer afterwards.
        If REPORTNO = 18 Then
            report19.Refresh()
            report19.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            report19.RecordSelectionFormula = "{eexportq1.enrollmentno}= '" & FormulaText(enrollment.ENO) & "'"
            CrystalReportViewer1.ReportSource = report19
            CrystalReportViewer1.Show()
        Else
            ' For any other REPORTNO the button acts as Close: every listed enrollment field,
            ' EDITENO, prog and centre are set to Nothing first, so none of them still holds the
            ' enrollment after the form closes.
            enrollment.PROGRAM = Nothing
            enrollment.DIRECT = Nothing
            enrollment.REGISTRATION = Nothing
            enrollment.STUDY = Nothing
            enrollment.STUDY1 = Nothing
            enrollment.STRENGTH = Nothing
            enrollment.currentcnt = Nothing
            enrollment.ENO = Nothing
            enrollment.enrollerr = Nothing
            enrollment.centrechanged = Nothing
            enrollment.cfnd = Nothing
            enrollment.pfnd = Nothing
            EDITENO = Nothing
            prog = Nothing
            centre = Nothing
            Close()
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the check box, not when it is clicked, so the pickers and includedt
    ''' follow the checked state only after focus moves; the CheckedChanged handler above does
    ''' nothing.
    ''' </summary>
    Private Sub CheckBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.LostFocus
        If CheckBox1.Checked = True Then
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
            includedt = True
        Else
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
            includedt = False
        End If
    End Sub
End Class
