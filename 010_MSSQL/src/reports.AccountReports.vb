Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows a receipt or fee report for the current enrollment (enrollment.ENO) from
    ''' the text in accountcat. The report object (report10, report18, report21 or report28) is
    ''' chosen from REPORTNO, the shape of the receipt text and the enrollment date. Every path
    ''' points the chosen report at the server in m1, sets its Crystal record selection formulas,
    ''' fills formula fields from scalar queries and then binds it to CrystalReportViewer1.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' transbill starts as an empty string, not Nothing, so the later .ToString, InStr and
        ' string concatenations work when no category can be taken from the text.
        Dim transbill As Object = ""
        ' Takes the category from between the first and second slash of the receipt text. InStr is
        ' 1-based, so Substring(InStr(...)) starts just past the first slash. For "123/Course
        ' Fee/T", InStr gives 4 and Substring(4) gives "Course Fee/T". The second slash is then at
        ' 11, so Substring(0, 10) leaves "Course Fee". With no slash, transbill stays empty. With
        ' one slash, it keeps everything after it.
        If Not accountcat.Text = "" Then
            If InStr(accountcat.Text, "/") > 0 Then
                transbill = accountcat.Text.ToString.Substring(InStr(accountcat.Text, "/"))
                If InStr(transbill, "/") > 0 Then transbill = transbill.ToString.Substring(0, InStr(transbill, "/") - 1)
            End If

        End If

        ' Both refreshes run before any branch is chosen, so report10 and the viewer are refreshed
        ' even when a different report ends up shown.
        report10.Refresh()
        CrystalReportViewer1.Refresh()
        ' For REPORTNO 10, a receipt whose fifth character from the end is "A" gets report21 and
        ' the method ends there. Any other text falls through to the general handling below.
        If REPORTNO = 10 Then
            Dim regno As Object
            report21.Refresh()
            regno = Trim(accountcat.Text).Length
            ' regno is the trimmed length, and the length check stops Substring from going
            ' negative. For "X/A0001" (length 7), index 2 is "A", so this branch is taken. Texts
            ' shorter than five characters skip it.
            If regno >= 5 AndAlso Trim(accountcat.Text).Substring(regno - 5, 1) = "A" Then

                ' Points the report's first data connection at the server, database and
                ' credentials held in m1 before the viewer binds to it.
                report21.DataSourceConnections.Item(0).SetConnection(m1.Ip, m1.Db, m1.Usr, m1.Pas)
                report21.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "' and {payments.receiptno}='" & accountcat.Text & "' "
                CrystalReportViewer1.ReportSource = report21
                CrystalReportViewer1.Refresh()
                CrystalReportViewer1.Show()

                ' Exit Sub keeps the date-based branches below from replacing the report21 source
                ' that was just set.
                Exit Sub
            End If
        End If
        ' With blank receipt text, nothing past the refreshes above runs, and the viewer keeps its
        ' previous source.
        If Not Trim(accountcat.Text) = "" Then
            If REPORTNO = 18 Then
                report18.Refresh()
                ' Because transbill is cut out of accountcat.Text, InStr finds it whenever it is
                ' non-empty. A text with a slash and some category after it therefore gets the
                ' narrower report18 filter, which also matches payments.accountcat.
                If transbill.ToString <> "" AndAlso InStr(accountcat.Text, transbill) > 0 Then
                    report18.DataSourceConnections.Item(0).SetConnection(m1.Ip, m1.Db, m1.Usr, m1.Pas)
                    report18.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "' and {payments.receiptno}='" & accountcat.Text & "' and  {payments.accountcat}='" & transbill & "'"
                    CrystalReportViewer1.ReportSource = report18
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                    Exit Sub
                End If

                ' Fallback for REPORTNO 18 when no category could be taken from the text: the
                ' filter is by enrollment and receipt number only.
                report18.DataSourceConnections.Item(0).SetConnection(m1.Ip, m1.Db, m1.Usr, m1.Pas)
                report18.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "' and {payments.receiptno}='" & accountcat.Text & "'"
                CrystalReportViewer1.ReportSource = report18

                CrystalReportViewer1.Show()
                ' Exit Sub here ends the REPORTNO 18 handling, so report18 is never overwritten by
                ' the report10/report28 logic.
                Exit Sub
            End If
            Dim edate As Date
            Dim duedt As Object
            ' Convert.ToDateTime throws if enroldate.Text cannot be parsed, so this control must
            ' hold a valid date whenever this point is reached.
            edate = Convert.ToDateTime(enroldate.Text)
            ' The date is formatted as yyyy-MM-dd so that plain string comparison with the fixed
            ' cutoff string orders the same way the dates do.
            If edate.ToString("yyyy-MM-dd") >= "2012-01-29" Then
                ' The match ignores case on both sides. When transbill is empty, InStr returns 1
                ' for the empty search string, so this condition also holds then.
                If InStr(UCase(accountcat.Text), UCase(transbill)) > 0 Then
                    ' A "/T" anywhere in the receipt text switches on the Transferbill formula
                    ' field. The Boolean True is turned into the string "True" when it is assigned
                    ' to the formula text.
                    If InStr(accountcat.Text, "/T") > 0 Then

                        report10.DataDefinition.FormulaFields.Item("Transferbill").Text = True
                    End If

                    report10.Refresh()

                    report10.DataSourceConnections.Item(0).SetConnection(m1.Ip, m1.Db, m1.Usr, m1.Pas)
                    Dim mindate As Object
                    ' mindate is the enrollment's earliest payment date, using insdated where
                    ' collectedon is null, in SQL Server style 101 (mm/dd/yyyy). It is wrapped in
                    ' single quotes so Crystal reads it as a string literal.
                    mindate = AssignTableServer("Select  convert(varchar(10),min(isnull(collectedon,insdated)),101) from payments where enrollmentno='" & enrollment.ENO & "'  ", "XXyy")
                    report10.DataDefinition.FormulaFields.Item("mindate").Text = "'" & mindate & "'"

                    report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "'"
                    ' tempsql leaves its result in dsMaster2, which the following checks read.
                    ' Single quotes in the receipt text are doubled so that a receipt number with
                    ' an apostrophe still forms a valid SQL string literal.
                    tempsql("select convert(varchar(10),min(isnull(collectedon,insdated)),101) from payments where  enrollmentno='" & enrollment.ENO & "'   and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "xc")
                    If dsMaster2.Tables(0).Rows.Count > 0 Then

                        If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(0)) Then
                            ' Both values are style-101 strings, so equality means the selected
                            ' receipt carries the enrollment's earliest payment date.
                            If mindate = dsMaster2.Tables(0).Rows(0).Item(0) Then
                                ' A non-empty changedby on this receipt limits the subreport to
                                ' fee dues in the transbill category. Otherwise only dues with
                                ' duestatus 0 are listed.
                                If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "'   and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "xc") = "" Then
                                    report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = '" & transbill & "' "

                                Else
                                    report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' "

                                End If

                                ' ParseExact turns the MM/dd/yyyy value from dsMaster2 into
                                ' yyyy-MM-dd, which matches convert style 120 on collectedon. cpay
                                ' is therefore the total collected on that same day, leaving out
                                ' receipt numbers containing "/R" or "/A". ISNULL makes the total
                                ' 0 when nothing matches.
                                report10.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select  ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and convert(Varchar(10),collectedon,120) = '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                            Else
                                ' For a receipt that is not the earliest, the changedby lookup
                                ' also requires accountcat to contain transbill.
                                If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "xc") = "" Then
                                    report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "'  "

                                Else
                                    report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' "

                                End If

                                ' ppay sums payments collected strictly before the receipt's date,
                                ' and cpay sums those collected on that date, with the same "/R"
                                ' and "/A" exclusions.
                                report10.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select  ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                                report10.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select  ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and convert(Varchar(10),collectedon,120) = '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                            End If

                        Else

                        End If
                    Else

                    End If
                    ' When eback is set, the cd formula shows Testresult.enrollment_date in
                    ' dd/MM/yyyy form.
                    If eback = True Then

                        report10.DataDefinition.FormulaFields.Item("cd").Text = Convert.ToDateTime(Testresult.enrollment_date).ToString("dd/MM/yyyy")
                    End If
                    ' duedt comes from the refundable column of this enrollment's fee dues,
                    ' ignoring nulls.
                    duedt = AssignTableServer("select distinct refundable  from feedues where refundable is not null and  eno='" & enrollment.ENO & "'", "XXyy")
                    ' This appends to the subreport filter chosen above, so it must run after
                    ' every branch that assigns that filter. Otherwise the due-date condition
                    ' would be lost.
                    report10.Subreports.Item(0).RecordSelectionFormula = report10.Subreports.Item(0).RecordSelectionFormula & " and {feedues.duedate}> '" & duedt & "'"
                    ' On this path the main report is filtered by enrollment only, not by receipt.
                    ' The receipt-specific figures reach the report through the formula fields set
                    ' above.
                    report10.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "'"
                    CrystalReportViewer1.ReportSource = report10
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                Else
                    ' report28 handles enrollments before the cutoff whose text passes the earlier
                    ' category check. It follows the same Transferbill, connection and mindate
                    ' sequence as report10.
                    If InStr(accountcat.Text, "/T") > 0 Then

                        report28.DataDefinition.FormulaFields.Item("Transferbill").Text = True
                    End If
                    report28.Refresh()
                    report28.DataSourceConnections.Item(0).SetConnection(m1.Ip, m1.Db, m1.Usr, m1.Pas)
                    Dim mindate As Object
                    ' Unlike the report10 path, mindate here uses only collectedon, with no
                    ' fallback to insdated.
                    mindate = AssignTableServer("Select  convert(varchar(10),min(collectedon),101) from payments where enrollmentno='" & enrollment.ENO & "'", "XXyy")
                    report28.DataDefinition.FormulaFields.Item("mindate").Text = "'" & mindate & "'"

                    ' The receipt lookup matches receipt numbers containing the fixed category
                    ' text, not the exact receipt typed in accountcat.
                    tempsql("select convert(varchar(10),min(collectedon),101) from payments where  enrollmentno='" & enrollment.ENO & "' and receiptno like '%SOLRENOR Limited%'", "xc")
                    If dsMaster2.Tables(0).Rows.Count > 0 Then

                        If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(0)) Then
                            If mindate = dsMaster2.Tables(0).Rows(0).Item(0) Then
                                If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "' and receiptno like '%SOLRENOR Limited%'", "XXyy") = "" Then
                                    report28.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} like '%SOLRENOR Limited%'"

                                Else
                                    report28.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} like '%SOLRENOR Limited%'"

                                End If

                                ' In this branch cpay is the category total across all dates,
                                ' leaving out receipt numbers that match the excluded pattern.
                                ' ppay is the total collected before the receipt's date.
                                report28.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select  ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "' and accountcat  like '%SOLRENOR Limited%' and receiptno not like '%foundation%'", "XXyy") & "'"
                                report28.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select  ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "' and accountcat  like '%SOLRENOR Limited%' and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                            Else
                                ' The later-receipt case filters out the transbill category with
                                ' "not like" and "<>", where the earlier-receipt case keeps the
                                ' fixed category.
                                If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "' and accountcat not like '%" & transbill & "%' and receiptno like '%SOLRENOR Limited%'", "XXyy") = "" Then
                                    report28.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} <> '" & transbill & "'"

                                Else
                                    report28.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} <> '" & transbill & "'"

                                End If

                                report28.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select  ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "' and accountcat not like '%" & transbill & "%' and receiptno like '%SOLRENOR Limited%'", "XXyy") & "'"
                                report28.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select  ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "' and accountcat not like '%" & transbill & "%' and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                            End If

                        Else

                        End If

                        ' When the receipt lookup returned rows, the main report is filtered by
                        ' enrollment only.
                        report28.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "' "
                        CrystalReportViewer1.ReportSource = report28
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()

                    Else
                        ' When the lookup returned no rows, the main report also restricts
                        ' payments.accountcat to the fixed category pattern.
                        report28.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "' and {payments.accountcat} like '%SOLRENOR Limited%'"
                        CrystalReportViewer1.ReportSource = report28
                        CrystalReportViewer1.Refresh()
                        CrystalReportViewer1.Show()
                    End If
                End If

            ElseIf InStr(accountcat.Text, "Books") > 0 Then
                ' This branch covers pre-cutoff receipt texts containing "Books". Every sum and
                ' lookup in it leaves out payments whose accountcat contains "Course Fee".
                If InStr(accountcat.Text, "/T") > 0 Then
                    report10.DataDefinition.FormulaFields.Item("Transferbill").Text = True

                End If
                report10.Refresh()

                report10.DataSourceConnections.Item(0).SetConnection(m1.Ip, m1.Db, m1.Usr, m1.Pas)
                Dim mindate As Object
                ' mindate is the earliest non-"Course Fee" collection date for the enrollment, in
                ' style 101.
                mindate = AssignTableServer("Select  convert(varchar(10),min(collectedon),101) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat not like '%Course Fee%'", "XXyy")
                report10.DataDefinition.FormulaFields.Item("mindate").Text = "'" & mindate & "'"

                tempsql("select convert(varchar(10), min(collectedon), 101) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat not like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "xc")
                If dsMaster2.Tables(0).Rows.Count > 0 Then

                    If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(0)) Then

                        If mindate = dsMaster2.Tables(0).Rows(0).Item(0) Then
                            If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat not like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") = "" Then
                                ' Crystal's "like" uses * as its wildcard, so '*Books*' matches
                                ' any fee category that contains Books. The SQL queries use % for
                                ' the same purpose.
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} like '*Books*' "

                            Else
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} like  '*Books*' "

                            End If

                            ' Here cpay is the amount of this one receipt, not a same-day total as
                            ' on the post-cutoff path.
                            report10.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat not like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") & "'"
                            report10.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat not like '%Course Fee%' and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                        Else
                            If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat not like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") = "" Then
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} like '*Books*' "

                            Else
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} like  '*Books*' "

                            End If

                            report10.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat not like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") & "'"
                            report10.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat not like '%Course Fee%' and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                        End If

                    Else

                    End If
                Else

                End If
                ' The main report shows only this receipt's rows whose accountcat is not exactly
                ' 'Course Fee'.
                report10.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "'  and {payments.accountcat}<>'Course Fee' and {payments.receiptno}='" & accountcat.Text & "'"
                CrystalReportViewer1.ReportSource = report10
                CrystalReportViewer1.Refresh()
                CrystalReportViewer1.Show()

            ElseIf InStr(accountcat.Text, "SOLRENOR Foundation") > 0 Then
                ' This branch covers pre-cutoff texts containing the fixed foundation category.
                ' Its queries match accountcat against transbill with a "like" pattern.
                If InStr(accountcat.Text, "/T") > 0 Then

                    report10.DataDefinition.FormulaFields.Item("Transferbill").Text = True
                End If
                report10.Refresh()
                report10.DataSourceConnections.Item(0).SetConnection(m1.Ip, m1.Db, m1.Usr, m1.Pas)
                Dim mindate As Object
                ' mindate is limited to payments whose accountcat contains transbill. An empty
                ' transbill gives the pattern '%%', which matches every non-null category.
                mindate = AssignTableServer("Select  convert(varchar(10),min(collectedon),101) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%'", "XXyy")
                report10.DataDefinition.FormulaFields.Item("mindate").Text = "'" & mindate & "'"

                tempsql("select convert(varchar(10),min(collectedon),101) from payments where  enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "xc")
                If dsMaster2.Tables(0).Rows.Count > 0 Then

                    If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(0)) Then
                        If mindate = dsMaster2.Tables(0).Rows(0).Item(0) Then
                            ' For the earliest receipt, the subreport keeps fee dues whose
                            ' category equals transbill exactly. Without changedby, it keeps only
                            ' those with duestatus 0.
                            If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "xc") = "" Then
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = '" & transbill & "' "

                            Else
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = '" & transbill & "' "

                            End If

                            report10.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") & "'"
                            report10.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%' and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                        Else
                            If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "xc") = "" Then
                                ' In the later-receipt case with changedby set, the subreport
                                ' filter uses the fixed category literal instead of transbill.
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = 'SOLRENOR Foundation' "

                            Else
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = '" & transbill & "' "

                            End If
                            ' ppay and cpay do not depend on each other, so the order of these two
                            ' assignments has no effect on the result.
                            report10.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%' and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"

                            report10.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%" & transbill & "%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") & "'"
                        End If

                    Else

                    End If
                Else

                End If
                ' The main report requires payments.accountcat to equal transbill exactly and the
                ' receipt number to match the text as typed.
                report10.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "' and  {payments.accountcat}='" & transbill & "' and {payments.receiptno}='" & accountcat.Text & "' "
                CrystalReportViewer1.ReportSource = report10
                CrystalReportViewer1.Refresh()
                CrystalReportViewer1.Show()
            Else
                ' Every other pre-cutoff receipt is treated as a course-fee receipt. Its queries
                ' and filters are limited to 'Course Fee'.
                If InStr(accountcat.Text, "/T") > 0 Then
                    report10.DataDefinition.FormulaFields.Item("Transferbill").Text = True
                End If

                report10.Refresh()

                report10.DataSourceConnections.Item(0).SetConnection(m1.Ip, m1.Db, m1.Usr, m1.Pas)
                Dim mindate As Object
                ' mindate is the earliest collection date among this enrollment's Course Fee
                ' payments.
                mindate = AssignTableServer("Select  convert(varchar(10),min(collectedon),101) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%Course Fee%'", "XXyy")
                report10.DataDefinition.FormulaFields.Item("mindate").Text = "'" & mindate & "'"

                ' The trailing space inside the query string does not change the result.
                tempsql("select convert(varchar(10),min(collectedon),101) from payments where  enrollmentno='" & enrollment.ENO & "'  and accountcat like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "' ", "xc")
                If dsMaster2.Tables(0).Rows.Count > 0 Then

                    If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(0)) Then
                        ' The two outcomes differ only in whether this receipt holds the earliest
                        ' course-fee date. The subreport filter follows changedby in the same way
                        ' in both.
                        If mindate = dsMaster2.Tables(0).Rows(0).Item(0) Then
                            If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") = "" Then
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = 'Course Fee' "

                            Else
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = 'Course Fee' "

                            End If

                            report10.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") & "'"
                            ' ppay sums course-fee payments collected before this receipt's date,
                            ' excluding receipt numbers with "/R" or "/A".
                            report10.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%Course Fee%' and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                        Else
                            If Not AssignTableServer("Select distinct changedby from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") = "" Then
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = 'Course Fee' "

                            Else
                                report10.Subreports.Item(0).RecordSelectionFormula = "{feedues.duestatus}=0 and {feedues.eno}= '" & enrollment.ENO & "' and {feedues.feecategory} = 'Course Fee' "

                            End If

                            report10.DataDefinition.FormulaFields.Item("cpay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%Course Fee%' and receiptno='" & accountcat.Text.Replace("'", "''") & "'", "XXyy") & "'"
                            report10.DataDefinition.FormulaFields.Item("ppay").Text = "'" & AssignTableServer("Select ISNULL(sum(insamount), 0) from payments where enrollmentno='" & enrollment.ENO & "'  and accountcat like '%Course Fee%' and collectedon < '" & Date.ParseExact(dsMaster2.Tables(0).Rows(0).Item(0), "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "' and receiptno not like '%/R%' and receiptno not like '%/A%'", "XXyy") & "'"
                        End If

                    Else

                    End If
                    ' These selection and display steps sit inside the row-count check. When the
                    ' receipt lookup returns no rows, the viewer is not given report10 and keeps
                    ' its previous source.
                    report10.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & enrollment.ENO & "' and  {payments.accountcat}='Course Fee'   and {payments.receiptno}='" & accountcat.Text & "'"
                    CrystalReportViewer1.ReportSource = report10
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.Show()
                End If
            End If
        End If
    End Sub
End Class
