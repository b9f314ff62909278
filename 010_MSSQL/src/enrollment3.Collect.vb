' Collects fees for one enrollment: it checks the payment grid, gives each instrument a sequential
' ID, saves the payments, makes the bill and then updates enrollment, NEFT, wallet, back-date and
' exit records. The handler shares state with the rest of the class: eno, eback, backD, exitsum,
' walletcode, walletamount, cdues, xit, and the dsMaster2 dataset whose first table holds the
' latest tempsql result. The order matters. Every check and the amount match must pass before any
' insidschedule sequence is used. savehpay must succeed before checkvalidity4 and findcollected
' are compared and generatebill runs.
Imports System.Data.OleDb
Imports System.Web
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    Dim cfy As Object

    ''' <summary>
    ''' Payment reference for the NEFT update; after generatebill, a non-blank value is passed with
    ''' Label6.Text to the NEFT routine and then cleared, even if that routine throws.
    ''' </summary>
    Dim nb As String
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim i, j, l, k2, l2, l3, f3, f4 As Object
        Dim fyy, fyy1, fyy3 As Object
        Dim insertDirectory, status As Object
        Dim fyy2 As Object = ""
        Dim ins, ins1 As Object
        fyy = 0
        fyy1 = 0
        fyy3 = 0

        ' The fiscal year runs April to March, and Str puts a leading space before the year, so
        ' Mid(...,4) keeps its last two digits; e.g. in February 2025 this gives "24"&"25" = 2425,
        ' and in June 2025 it gives 2526.
        If Month(Today) <= 3 Then
            fyy = Val(Mid(Str(Year(Now) - 1), 4) & Mid(Str(Year(Now)), 4))
        Else
            fyy = Val(Mid(Str(Year(Now)), 4) & Mid(Str(Year(Now) + 1), 4))
        End If

        cfy = ""

        ' eback is reset here and set again only when an unfinalised backdates row exists for eno;
        ' its enrollmentdate becomes backD, which later decides the bill date.
        eback = False
        tempsql("select enrollmentno,enrollmentdate,remark from backdates where isnull(finalised,'')='' and enrollmentno='" & Replace(eno, "'", "''") & "'", "nb")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            backD = dsMaster2.Tables(0).Rows(0).Item(1)
            eback = True
            ' Back-dated enrollments skip the instrument date checks and only need every
            ' instrument to have a receipt number (status 0).
            status = checkvalidity3()
            Select Case status
                Case 0

                Case 1
                    MsgBox("Instruments existing without receipt number.")

                    Exit Sub
                Case Else
                    MsgBox("Unable to find the status of payment records.")

                    Exit Sub
            End Select
            l3 = CInt(0)
            fyy2 = ""
        Else
            If eback = True Then

                status = checkvalidity3()
                Select Case status
                    Case 0

                    Case 1
                        MsgBox("Instruments existing without receipt number.")

                        Exit Sub
                    Case Else
                        MsgBox("Unable to find the status of payment records.")

                        Exit Sub
                End Select
                l3 = CInt(0)
                fyy2 = ""
            Else
                ' checkvalidity returns the text "0" when valid, otherwise the message to show;
                ' checkvalidity2 returns a numeric code for date and mode rules, and any code not
                ' listed falls through as valid.
                status = checkvalidity()
                If status <> "0" Then
                    MsgBox(status)
                    Exit Sub
                End If

                status = checkvalidity2()
                Select Case status
                    Case 0

                    Case 1
                        MsgBox("DD/CDC can't be for future date.")
                        Exit Sub
                    Case 2
                        MsgBox("DD/CDC can't be older than 60 days.")
                        Exit Sub
                    Case 3
                        MsgBox("PDC can't be for older date.")
                        Exit Sub
                    Case 4
                        MsgBox("PDC can't be prior than 4 years.")
                        Exit Sub
                    Case 5
                        MsgBox("Mode is not recognisable.")
                        Exit Sub
                End Select
                status = checkvalidity3()
                Select Case status
                    Case 0

                    Case 1
                        MsgBox("Instruments existing without receipt number.")

                        Exit Sub
                    Case Else
                        MsgBox("Unable to find the status of payment records.")

                        Exit Sub
                End Select
            End If
        End If

        ' Compares column 8 (instrument number) of every pair of rows; each matching pair asks
        ' again, and anything other than a trimmed, case-insensitive "YES" cancels the whole
        ' collection.
        For i = 0 To dgdetails1.Rows.Count - 2
            For j = i + 1 To dgdetails1.Rows.Count - 1
                If dgdetails1(8, i).Value = dgdetails1(8, j).Value Then
                    ins = InputBox("The Instrument Number is already found. Do you want to Continue", "Suspected Duplicate")
                    If UCase(Trim(ins)) = "YES" Then

                    Else
                        Exit Sub
                    End If
                End If
            Next j
        Next i


        Dim ts1 As Object = 0

        ' When an exit amount is pending, check_tobecollected picks the mode: -999 and 6 stop
        ' here, 7, 8 and 9 go on to the amount match, and any other value ends at "No action"
        ' below.
        If exitsum > 0 Then
            ts1 = check_tobecollected(Label7.Text)
            If ts1 = -999 Then
                MsgBox("Error in checking. Can't Proceed. Try again.")
                Exit Sub
            ElseIf ts1 = 6 Then
                MsgBox("Seems to be partial fee collection request  Pending. Can not proceed.")
                Exit Sub
            ElseIf ts1 = 7 Or ts1 = 8 Or ts1 = 9 Then
            End If

        Else

            ' With no exit amount, 10 selects the strict match that ignores exitsum.
            ts1 = 10
        End If

        If ts1 = 8 Or ts1 = 10 Then
            Dim sum1, sum2 As Object
            sum1 = findsum(dgdetails1, 1)
            sum2 = findsum(dgdetails1, 5)
            ' Column 1 and column 5 totals may differ by at most 50 either way; e.g. 10000 against
            ' 9960 passes, but 10000 against 9940 fails.
            If sum1 = sum2 Then
            ElseIf (sum2 < sum1 And sum2 + 50 >= sum1) Then
            ElseIf (sum1 < sum2 And sum2 - 50 <= sum1) Then
            Else
                MsgBox("Amount collected is more/less than permitted.")
                Exit Sub
            End If
        ElseIf ts1 = 7 Or ts1 = 9 Then
            Dim sum1, sum2 As Object
            sum1 = findsum(dgdetails1, 1)
            sum2 = findsum(dgdetails1, 5)
            ' Modes 7 and 9 also accept a match against the total less exitsum; e.g. sum1 10000,
            ' exitsum 2000 and sum2 8030 passes on the last tolerance test.
            If sum1 = sum2 Then
            ElseIf (sum2 < sum1 And sum2 + 50 >= sum1) Then
            ElseIf (sum1 < sum2 And sum2 - 50 <= sum1) Then
            ElseIf (sum1 - exitsum = sum2) Then
            ElseIf (sum2 < sum1 - exitsum And sum2 + 50 >= sum1 - exitsum) Then
            ElseIf (sum1 - exitsum < sum2 And sum2 - 50 <= sum1 - exitsum) Then
            Else
                MsgBox("Amount collected is more/less than permitted.")
                Exit Sub
            End If
        Else
            MsgBox("No action")
            Exit Sub
        End If

        If eback = True Then
            fyy1 = fyy3.ToString()
        Else
            fyy1 = fyy.ToString()
        End If
        ' Each row gets a category from column 4 and an ID of centre/category/yyyyMMdd/ NNNN in
        ' column 11, numbered per centre, category and instrument date through insidschedule.
        For i = 0 To dgdetails1.Rows.Count - 1
            Dim instape, inststring As String
            instape = ""
            inststring = ""
            ' InStr is case-sensitive here, and "Consultancy" is tested first, so a row naming
            ' both words becomes CO; any row without "Books" becomes CF.
            If InStr(dgdetails1(4, i).Value, "Consultancy") > 0 Then
                instape = "CO"
                inststring = "Consultancy Fee"
            ElseIf InStr(dgdetails1(4, i).Value, "Books") = 0 Then
                instape = "CF"
                inststring = "Course Fee"
            Else
                instape = "BS"
                inststring = "Books and Study Materials"
            End If
            tempsql("Select * from insidschedule where centrecode='" & Replace(cc.Text, "'", "''") & "' and accategory='" _
                    & inststring & "' and insdate='" & Replace(dgdetails1(7, i).Value, "'", "''") & "'", "insid")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                ' The next number is left-padded to four digits by keeping the last four
                ' characters; e.g. a stored sequence 41 becomes 42, "000042", and then "0042". The
                ' same next value is then written back.
                dgdetails1(11, i).Value = cc.Text & "/" & instape & "/" _
                & Convert.ToDateTime(dgdetails1(7, i).Value).ToString("yyyyMMdd") & "/ " & Mid("0000" & Trim(Str(Val(dsMaster2.Tables(0).Rows(0).Item(3)) + 1)),
                                           Len("0000" & Trim(Str(Val(dsMaster2.Tables(0).Rows(0).Item(3)) + 1))) - 3)
                tempsql("update insidschedule set insidseq=" & Val(dsMaster2.Tables(0).Rows(0).Item(3)) + 1 & " where centrecode='" & Replace(cc.Text, "'", "''") & "' and accategory='" _
                    & inststring & "' and insdate='" & Replace(dgdetails1(7, i).Value, "'", "''") & "'", "insid")

            Else
                ' The first instrument for this centre, category and date starts the sequence at
                ' 1, so its ID ends in "/ 0001".
                tempsql("insert into insidschedule values('" & Replace(cc.Text, "'", "''") & "','" _
                    & inststring & "','" & Convert.ToDateTime(dgdetails1(7, i).Value).ToString("yyyyMMdd") & "',1)", "insid")
                dgdetails1(11, i).Value = cc.Text & "/" & instape & "/" _
                & Convert.ToDateTime(dgdetails1(7, i).Value).ToString("yyyyMMdd") & "/ 0001"
            End If
        Next


        Dim num As Object
        ' savehpay returns 0 on success; any other value stops the collection before any totals
        ' are checked or a bill is made.
        num = savehpay()
        If num <> 0 Then
            MsgBox("Error in Saving Data. Can't proceed. Please try again.")
            Exit Sub
        End If
        ' A negative checkvalidity4 result means the match failed; otherwise it must equal
        ' findcollected numerically, or billing is skipped.
        status = checkvalidity4()
        If status >= 0 Then
            If Val(status) = Val(findcollected()) Then 'ok
            Else
                MsgBox("Error in collection Amount.")
                Exit Sub
            End If
        Else
            MsgBox("Error in matching the collection.")
            Exit Sub
        End If
        generatebill()
        If Trim(nb) <> "" Then
            Try
                NEFT_updatefindmahindra(Trim(nb), Label6.Text)
                nb = ""
            Catch ex As Exception
                MsgBox("Error in updating NEFT table.")
                nb = ""
                Exit Sub
            End Try

        End If
        ' A first cell of "Error" in the wallet update result stops the collection; on success or
        ' on an exception, the wallet code and amount are cleared.
        If Trim(walletcode) <> "" Then
            Dim dt3 As DataTable
            Try
                dt3 = updatewallet(walletcode, walletamount.ToString)
                If dt3.Rows.Count > 0 Then
                    If dt3.Rows(0).Item(0).ToString <> "Error" Then
                    Else
                        MsgBox("Error in updating wallet details.")
                        Exit Sub
                    End If
                End If
                walletamount = 0
                walletcode = ""
            Catch ex2 As Exception
                MsgBox("Error in updating Wallet table.")
                walletamount = 0
                walletcode = ""
                Exit Sub
            End Try
        End If
        ' A zero total in column 5 of dgdetails marks the enrollment with the fixed bill date
        ' 1980-01-01 and does no back-date or pending-enrollment work.
        If findsum(dgdetails, 5) = 0 Then
            tempsql("update enrollments set billdate='1980-01-01' where enrollmentno='" & Replace(eno, "'", "''") & "'", "ens")
        Else
            If eback = True Then
                ' yr3 is the start year of the current fiscal year, so df1 is the April 1 that
                ' begins it.
                Dim yr3 As Integer = If(Month(Today) <= 3, Year(Today) - 1, Year(Today))
                Dim df1, df2 As Object
                df1 = yr3.ToString
                df1 = df1 & "-04-01"
                ' df2 is the March 31 that ends backD's fiscal year; e.g. backD 2024-02-10 gives
                ' fyy3 2324, the digits "24", and 2024-03-31.
                If Month(backD) <= 3 Then
                    fyy3 = Val(Mid(Str(Year(backD) - 1), 4) & Mid(Str(Year(backD)), 4))
                Else
                    fyy3 = Val(Mid(Str(Year(backD)), 4) & Mid(Str(Year(backD) + 1), 4))
                End If
                df2 = "20" + fyy3.ToString.Substring(2, 2)
                df2 = df2 & "-03-31"
                ' A back date before the current fiscal year is billed on the last day of its own
                ' fiscal year; otherwise the current timestamp is used. The bill date is only set
                ' if it is empty, and the backdates row is then marked finalised.
                If backD < Convert.ToDateTime(df1) Then
                    tempsql("update enrollments set billdate='" & df2 & "' where enrollmentno='" & Replace(eno, "'", "''") & "' and isnull(billdate,'')=''", "ens")
                Else
                    tempsql("update enrollments set billdate=convert(varchar(16),getdate(),120) where enrollmentno='" & Replace(eno, "'", "''") & "' and isnull(billdate,'')=''", "ens")
                End If
                tempsql("update backdates  set finalised=getdate() where enrollmentno='" & Replace(eno, "'", "''") & "'", "exv")

            Else

                tempsql("update enrollments set billdate=convert(varchar(16),getdate(),120) where enrollmentno='" & Replace(eno, "'", "''") & "' and isnull(billdate,'')=''", "ens")
                ' Links any open pending_enrs row for the same registration to this enrollment and
                ' resolves it; any error here is ignored, so billing stays done.
                Try

                    tempsql("update pending_enrs set enrolmentno='" & Replace(eno, "'", "''") & "',status1=1,resolvedon='" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "' where regno=(select regno from enrollments where enrollmentno='" & Replace(eno, "'", "''") & "')  and isnull(enrolmentno,'')=''", "exv")
                    tempsql("update pending_enrs  set enrolmentno='" & Replace(eno, "'", "''") & "' where regno=(select regno from enrollments where enrollmentno='" & Replace(eno, "'", "''") & "')  and isnull(enrolmentno,'')=''", "exv")
                Catch ex As Exception

                End Try
            End If
        End If
        ' cdues 1 with xit 3 stores exit code 31; any other non-zero xit is stored as it is. Both
        ' flags are reset so the next collection starts clear.
        If cdues = 1 And xit = 3 Then
            tempsql("update enrollments set exit1=31 where enrollmentno='" & Replace(eno, "'", "''") & "'", "ens")
            cdues = 0
            xit = 0
        ElseIf xit <> 0 Then
            tempsql("update enrollments set exit1=" & xit & " where enrollmentno='" & Replace(eno, "'", "''") & "'", "ens")
            xit = 0
        End If
        ' Locks the grids and collect button so the saved collection can't be changed or sent
        ' twice, shows Button9, and runs updatepaymentid last.
        eback = False
        dgdetails.Enabled = False
        Panel7.Enabled = False
        dgdetails1.ReadOnly = True
        Button7.Enabled = False
        Button9.Visible = True
        updatepaymentid()
    End Sub

End Class
