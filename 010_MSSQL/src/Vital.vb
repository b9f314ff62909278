' Validates the registration inputs and then prints the hall ticket. It first checks the study
' centre, the school details, the test-centre code and the test date. It then applies the
' restriction flags on the schedule for the chosen program, test centre and date. For restricted
' schedules it requires an enrollment number that exists, and for EXM schedules a fee balance of
' no more than 200. When regno is blank, club and check run first with the controls disabled, and
' ecode = True acts as a stop signal. In both paths the saved registration row is read back,
' assignsid is called when its sid column is null or blank, and the Halltcket report is printed
' only when characters five and six of the stored regno are "04".
Imports MySql.Data.MySqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Vital
    Inherits System.Windows.Forms.Form

    Friend WithEvents peno As System.Windows.Forms.TextBox
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents s2 As System.Windows.Forms.TextBox
    Friend WithEvents s1 As System.Windows.Forms.TextBox
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents m2 As System.Windows.Forms.TextBox
    Friend WithEvents m1 As System.Windows.Forms.TextBox
    Friend WithEvents d2 As System.Windows.Forms.TextBox
    Friend WithEvents d1 As System.Windows.Forms.TextBox
    Friend WithEvents y4 As System.Windows.Forms.TextBox
    Friend WithEvents y2 As System.Windows.Forms.TextBox
    Friend WithEvents y3 As System.Windows.Forms.TextBox
    Friend WithEvents y1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A single report instance is kept for the form's life and reused on every print, so its
    ''' connection, selection formula and webcode formula are set again before each print.
    ''' </summary>
    Dim report1 As New Halltcket
    ''' <summary>
    ''' Filled only by TryParseExact in Button1_Click. A failed parse exits before tdate reaches the
    ''' schedule query.
    ''' </summary>
    Public tdate As Date
    ''' <summary>
    ''' Joined from t1, t2 and t3, then trimmed and matched against testcentrecode in the schedule
    ''' query.
    ''' </summary>
    Public tc As String
    ''' <summary>
    ''' Not assigned in this handler. It is trimmed and quote-escaped into the programcode filter of
    ''' the schedule query.
    ''' </summary>
    Public pc As String
    ''' <summary>
    ''' A blank value sends Button1_Click through club and check before printing. Any other value
    ''' skips them and reloads that registration directly.
    ''' </summary>
    Public regno As String
    Public amount As Integer
    ''' <summary>
    ''' Reset to False before club and read after both club and check. A True value aborts the click
    ''' and is set back to False, so the next click starts clean.
    ''' </summary>
    Public ecode
    Dim sid
    ''' <summary>
    ''' Set to 1 on every click that passes the input and amount checks, before either registration
    ''' branch runs.
    ''' </summary>
    Public button

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dummy
        ' Or evaluates both sides, so the click stops if either study-centre box is empty.
        If (s1.Text = "" Or s2.Text = "") Then
            MsgBox("Please input Studycentre")
            Exit Sub
        End If

        If (szonename.Text = "") Then
            MsgBox("Oops! you forget to fill the school details properly. Can not proceed.")
            Exit Sub
        End If

        ' No length check is made here. For example, "1", "2", "" gives "12", which simply matches
        ' no schedule row and so skips the restriction checks.
        tc = t1.Text & t2.Text & t3.Text
        Dim temp = d1.Text & d2.Text & m1.Text & m2.Text & y1.Text & y2.Text & y3.Text & y4.Text
        ' All eight date boxes must together form exactly "ddMMyyyy". For example, 0,5,0,3,2,0,2,4
        ' gives "05032024", which is 5 March 2024.
        If Not Date.TryParseExact(temp, "ddMMyyyy", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, tdate) Then
            MsgBox("Please input a valid Test Date")
            Exit Sub
        End If

        'here comes the Fraud check
        Try
            ' The date is written as yyyy-MM-dd, and quotes in pc and tc are doubled, so O'N
            ' becomes O''N. The result is read back from dsMaster2's table named "ENM".
            MSSQL.m1.tempsql("Select restrict1 from schedules  where testdate='" & tdate.ToString("yyyy-MM-dd") & "' and programcode='" & Replace(Trim(pc), "'", "''") & "' and testcentrecode='" & Replace(Trim(tc), "'", "''") & "'", "ENM")
            ' If there is no matching schedule row or restrict1 is null, every enrollment check is
            ' skipped and the click goes on to the amount check.
            If dsMaster2.Tables("ENM").Rows.Count > 0 Then
                If Not IsDBNull(dsMaster2.Tables("ENM").Rows(0).Item(0)) Then
                    ' The flags are matched as substrings. The combined test must come first,
                    ' because a value holding both ENM and EXM would otherwise be caught by the
                    ' ENM-only branch and skip the fee check.
                    If InStr(dsMaster2.Tables("ENM").Rows(0).Item(0).ToString(), "ENM") > 0 And InStr(dsMaster2.Tables("ENM").Rows(0).Item(0).ToString(), "EXM") > 0 Then
                        ' The box is rejected when it still holds the placeholder "Enrollment #",
                        ' is blank, or is not exactly 13 characters long.
                        If Trim(peno.Text) = "Enrollment #" Or Trim(peno.Text) = "" Or Trim(peno.TextLength) <> 13 Then
                            MsgBox("This Program is exclussive for EX-SOLRENOR students, Please enter the Enrollment Number", , Nothing)
                            peno.Focus()
                            Exit Sub
                        Else
                            ' The returned value is treated as a scalar. A null or empty result
                            ' means no enrollment row matched the typed number.
                            dummy = AssignTableServer("select enrollmentno from enrollments where  enrollmentno='" & Replace(peno.Text, "'", "''") & "' ", "gg1")
                            If IsDBNull(dummy) Or dummy = "" Then
                                MsgBox("There is no such Enrollment in Sovereign. Can not Register under this category. Either Register the student as a fresh Student with full fee or ask the enrolment Centre to Enter the Enrolment Data in sovereign")
                                Exit Sub
                            End If

                            ' The balance is dues plus the st percentage on each amount, minus
                            ' payments not marked replaced. For example, amt 1000 with st 18 gives
                            ' 1180, and payments of 1000 leave 180.
                            dummy = AssignTableServer("select convert(int,sum(A)) from (select sum(amt)+sum(amt*st/100) 'A' from feedues where eno='" & Replace(peno.Text, "'", "''") & "'  union select -1*sum(insamount)  from payments where enrollmentno='" & Replace(peno.Text, "'", "''") & "'  and replaced is null )C", "gg")
                            ' A balance above 200 blocks the registration. The example balance of
                            ' 180 passes.
                            If dummy > 200 Then
                                MsgBox("There is a Feedue of Rs." & dummy & ". It looks like student has exercised the exit option. Ask the student to pay the balance fee or register as a fresh student with Full Fee. Can not Register under this category.")
                                Exit Sub
                            End If

                        End If


                    ElseIf InStr(dsMaster2.Tables("ENM").Rows(0).Item(0).ToString(), "ENM") > 0 Then
                        ' An ENM-only restriction checks that the enrollment exists but does not
                        ' check its fee balance.
                        If Trim(peno.Text) = "Enrollment #" Or Trim(peno.Text) = "" Or Trim(peno.TextLength) <> 13 Then
                            MsgBox("This Program is exclussive for EX-SOLRENOR students, Please enter the Enrollment Number", , Nothing)
                            peno.Focus()
                            Exit Sub
                        Else
                            dummy = AssignTableServer("select enrollmentno from enrollments where  enrollmentno='" & Replace(peno.Text, "'", "''") & "' ", "gg1")
                            If IsDBNull(dummy) Or dummy = "" Then
                                MsgBox("There is no such Enrollment in Sovereign. Can not Register under this category. Either Register the student as a fresh Student with full fee or ask the enrolment Centre to Enter the Enrolment Data in sovereign")
                                Exit Sub
                            End If
                        End If
                    ElseIf InStr(dsMaster2.Tables("ENM").Rows(0).Item(0).ToString(), "EXM") > 0 Then
                        ' An EXM-only restriction runs the same existence and fee checks as the
                        ' combined case.
                        If Trim(peno.Text) = "Enrollment #" Or Trim(peno.Text) = "" Or Trim(peno.TextLength) <> 13 Then
                            MsgBox("This Program is exclussive for EX-SOLRENOR students, Please enter the Enrollment Number", , Nothing)
                            peno.Focus()
                            Exit Sub
                        Else
                            dummy = AssignTableServer("select enrollmentno from enrollments where  enrollmentno='" & Replace(peno.Text, "'", "''") & "' ", "gg1")
                            If IsDBNull(dummy) Or dummy = "" Then
                                MsgBox("There is no such Enrollment in Sovereign. Can not Register under this category. Either Register the student as a fresh Student with full fee or ask the enrolment Centre to Enter the Enrolment Data in sovereign")
                                Exit Sub
                            End If

                            ' Same balance formula as the combined branch, with the same limit of
                            ' 200.
                            dummy = AssignTableServer("select convert(int,sum(A)) from (select sum(amt)+sum(amt*st/100) 'A' from feedues where eno='" & Replace(peno.Text, "'", "''") & "'  union select -1*sum(insamount)  from payments where enrollmentno='" & Replace(peno.Text, "'", "''") & "'  and replaced is null )C", "gg")
                            If dummy > 200 Then
                                MsgBox("There is a Feedue of Rs." & dummy & ". It looks like student has exercised the exit option. Ask the student to pay the balance fee or register as a fresh student with Full Fee. Can not Register under this category.")
                                Exit Sub
                            End If
                        End If


                    End If
                End If
            End If

        Catch ex As Exception
            ' Any exception from the schedule query or the enrollment lookups ends the click
            ' before the amount check.
            MsgBox("Error in executing ENM check. Please check the Input.")
            Exit Sub

        End Try

        ' Only emptiness is checked here. The amount is not parsed or compared in this handler.
        If famount.Text = "" Then
            MsgBox("Please fill in the amount collected.")
            Exit Sub
        End If

        button = 1
        If Trim(regno) = "" Then
            ' The controls stay disabled while club and check run. Each early exit re-enables them
            ' before leaving.
            disable()
            ecode = False
            club()
            If ecode = True Then
                ecode = False
                enable()
                Exit Sub
            End If
            check()
            If ecode = True Then
                ecode = False
                enable()
                Exit Sub
            End If
            ' The controls are disabled again before the saved row is read back and printed.
            disable()


            ' The column order matters below: item 18 is regno and item 19 is sid.
            MSSQL.m1.tempsql("Select testcentre, studycentre, testdate, candidatename, candidatemobile, candidatemailid, mailingaddress1, mailingaddress2, mailingcity, mailingstate, mailingpin, preference1, dateregd, timeregd, regcentre, testfee, cautiondeposit, amount, regno, sid, strate, regby, field5," & _
                       " case mode when 'CASH' then 'CASH' else mode+'/'+instrumentnumber end Paymentmode, dateofbirth, applicationno from registration where regno='" & Replace(regno, "'", "''") & "'", "Check")

            ' If the row cannot be found after registering, the form is closed rather than
            ' printing an empty ticket.
            If dsMaster2.Tables(0).Rows.Count = 0 Then
                MsgBox("Registration details not saved. Please Retry the registration.")
                Me.Close()
                Exit Sub
            End If

            ' A null sid and a blank sid both trigger assignsid. A failure exits before printing,
            ' so the user can click again to retry.
            If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(19))) Then
                If Trim(dsMaster2.Tables(0).Rows(0).Item(19)).ToString() = "" Then
                    Try
                        Form1.assignsid(regno)
                    Catch ex As Exception
                        MsgBox("SID Problem. Please try to Print again.")
                        Exit Sub
                    End Try
                End If
            Else
                Try
                    Form1.assignsid(regno)
                Catch ex As Exception
                    MsgBox("SID Problem. Please try to Print again.")
                    Exit Sub
                End Try
            End If

            ' Substring(4, 2) takes the fifth and sixth characters, so "AB1204X" gives "04". This
            ' needs a stored regno of at least six characters. Any other value skips printing
            ' silently.
            If dsMaster2.Tables(0).Rows(0).Item(18).ToString().Substring(4, 2) = "04" Then
                report1.Refresh()
                report1.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
                ' The selection formula limits the report to the offlinehallview rows whose regno
                ' equals the trimmed regno.
                report1.RecordSelectionFormula = "{offlinehallview.regno}= '" & Trim(regno) & "' "
                ' The webcode result is wrapped in double quotes so the formula field holds a
                ' string literal.
                report1.DataDefinition.FormulaFields("webcode").Text = """" & webcode(Trim(regno)).ToString() & """"
                reprintbill.CrystalReportViewer1.ReportSource = report1
                reprintbill.CrystalReportViewer1.Refresh()
                ' The margins are set to 100 top and bottom and 350 left and right, then applied
                ' through ApplyPageMargins before printing.
                Dim schemaObject = report1.PrintOptions.PageMargins
                schemaObject.bottomMargin = 100
                schemaObject.leftMargin = 350
                schemaObject.rightMargin = 350
                schemaObject.topMargin = 100
                report1.PrintOptions.ApplyPageMargins(schemaObject)
                reprintbill.CrystalReportViewer1.PrintReport()

            End If

        Else
            ' An existing regno skips club and check and never disables the controls. It goes
            ' straight to the same read-back, sid and print steps.
            MSSQL.m1.tempsql("Select testcentre, studycentre, testdate, candidatename, candidatemobile, candidatemailid, mailingaddress1, mailingaddress2, mailingcity, mailingstate, mailingpin, preference1, dateregd, timeregd, regcentre, testfee, cautiondeposit, amount, regno, sid, strate, regby, field5," & _
                       " case mode when 'CASH' then 'CASH' else mode+'/'+instrumentnumber end Paymentmode, dateofbirth, applicationno from registration where regno='" & Replace(regno, "'", "''") & "'", "Check")

            If dsMaster2.Tables(0).Rows.Count = 0 Then
                MsgBox("Registration details not saved. Please retry the Registration.")
                Me.Close()
                Exit Sub
            End If

            ' Same sid rule as the new-registration path: a null or blank sid calls assignsid, and
            ' a failure aborts the print.
            If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(19))) Then
                If Trim(dsMaster2.Tables(0).Rows(0).Item(19)).ToString() = "" Then
                    Try
                        Form1.assignsid(regno)
                    Catch ex As Exception
                        MsgBox("SID Problem. Please try to Print again.")
                        Exit Sub
                    End Try
                End If
            Else
                Try
                    Form1.assignsid(regno)
                Catch ex As Exception
                    MsgBox("SID Problem. Please try to Print again.")
                    Exit Sub
                End Try
            End If
            ' Same "04" test and print settings as the new-registration path.
            If dsMaster2.Tables(0).Rows(0).Item(18).ToString().Substring(4, 2) = "04" Then
                report1.Refresh()
                report1.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
                report1.RecordSelectionFormula = "{offlinehallview.regno}= '" & Trim(regno) & "' "
                report1.DataDefinition.FormulaFields("webcode").Text = """" & webcode(Trim(regno)).ToString() & """"
                reprintbill.CrystalReportViewer1.ReportSource = report1
                reprintbill.CrystalReportViewer1.Refresh()
                Dim schemaObject = report1.PrintOptions.PageMargins
                schemaObject.bottomMargin = 100
                schemaObject.leftMargin = 350
                schemaObject.rightMargin = 350
                schemaObject.topMargin = 100
                report1.PrintOptions.ApplyPageMargins(schemaObject)
                reprintbill.CrystalReportViewer1.PrintReport()

            End If
        End If

    End Sub

End Class
