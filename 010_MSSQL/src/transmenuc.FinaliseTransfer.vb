Partial Public Class transmenuc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies a pending transfer for the enrolment number in teno to the student's records. It
    ''' compares the old and new values in the first row of dsMaster1, sets four flags, and then
    ''' runs exactly one branch, chosen in this order: plan change, programme change, centre change,
    ''' admission batch change. The order matters. For example, a row that changes both centre and
    ''' programme but keeps the plan takes the programme branch, which writes no new centre.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Only rows with finalised=0 are selected, so a transfer that is already finalised is not
        ' picked up again. Every comparison below reads Rows(0) of dsMaster1, and that call throws
        ' if the table is empty.
        m1.tempsql50("Select * from ptransfers  where enrollmentno='" & SqlLiteral(Trim(teno.Text)) & "' and finalised=0", "tcheck")

        Dim comma As String
        Dim tsql1, tsql2, tsql3, tsql4, tsql5, tsql6 As Object
        Dim istransfer, ispromotion, ispromotionwithoutenrollment, isadmissionbatch As Object
        istransfer = False
        ispromotion = False
        ispromotionwithoutenrollment = False
        isadmissionbatch = False
        ' Column 2 is compared with column 3 as the old and new centre; column 3 is later written
        ' as cstudycentre.
        If dsMaster1.Tables(0).Rows(0).Item(2) <> dsMaster1.Tables(0).Rows(0).Item(3) Then
            istransfer = True
        End If
        ' Column 4 is compared with column 5 as the old and new programme; column 5 is later
        ' written as cprogram.
        If dsMaster1.Tables(0).Rows(0).Item(4) <> dsMaster1.Tables(0).Rows(0).Item(5) Then
            ispromotion = True
        End If

        ' ToString turns DBNull into an empty string, so a null old plan and an empty new plan
        ' count as equal. For example, DBNull versus "" gives "" = "", and the flag stays False.
        If (dsMaster1.Tables(0).Rows(0).Item(6).ToString <> dsMaster1.Tables(0).Rows(0).Item(7).ToString) Then
            ' AndAlso stops at the DBNull test, so the <> "" comparison never sees DBNull. A new
            ' plan that is blank never sets the flag, even when the old plan had a value.
            If Not IsDBNull(dsMaster1.Tables(0).Rows(0).Item(7)) AndAlso dsMaster1.Tables(0).Rows(0).Item(7) <> "" Then
                ispromotionwithoutenrollment = True
            End If
        End If

        ' Columns 8 and 9 work the same way for the admission batch; column 9 is the new batch
        ' name that the adminbatches lookups use.
        If (dsMaster1.Tables(0).Rows(0).Item(8).ToString <> dsMaster1.Tables(0).Rows(0).Item(9).ToString) Then
            If Not IsDBNull(dsMaster1.Tables(0).Rows(0).Item(9)) AndAlso dsMaster1.Tables(0).Rows(0).Item(9) <> "" Then
                isadmissionbatch = True
            End If
        End If

        If ispromotionwithoutenrollment = True Then
            ' Looks up the new batch under the new centre and programme. If a row is found, its
            ' schedule fields are copied into the enrolment; if none is found, only the core
            ' fields change.
            m1.tempsql("select * from adminbatches where  batchname = '" & dsMaster1.Tables(0).Rows(0).Item(9) & "' and centrecode = '" & dsMaster1.Tables(0).Rows(0).Item(3) & "' and programcode = '" & dsMaster1.Tables(0).Rows(0).Item(5) & "'", "sq")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                tsql1 = ""

                ' Each SET fragment ends in ", ". A null source column leaves its fragment out, so
                ' that enrolment column keeps its old value.
                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(3))) Then
                    tsql1 = tsql1 & "[cstudycentre] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(3)) & "', "
                End If

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(5))) Then
                    tsql1 = tsql1 & "[cprogram] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(5)) & "', "
                End If

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(7))) Then
                    tsql1 = tsql1 & "[feeplancode] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(7)) & "', "
                End If

                ' The timestamp is always appended, so the SET clause never ends up empty. For
                ' example, a time of 2:05 pm is written as "... 14:05".
                tsql1 = tsql1 & "[transdate] = '" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "', "

                ' Batch columns are mapped by position: 4 is commencedate, 10 is reporttime, 5 is
                ' reportvenue, 6 is inductiondate, 9 is inductiontime and 7 is inductionvenue.
                ' Unlike the fields above, a null batch value writes SQL null, so the old schedule
                ' is cleared rather than kept.
                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(4))) Then
                    tsql1 = tsql1 & "[commencedate] = '" & Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(4)).ToString("yyyy-MM-dd") & "', "
                Else
                    tsql1 = tsql1 & "[commencedate] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(10))) Then
                    tsql1 = tsql1 & "[reporttime] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(10)) & "', "
                Else
                    tsql1 = tsql1 & "[reporttime] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(5))) Then
                    tsql1 = tsql1 & "[reportvenue] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(5)) & "', "
                Else
                    tsql1 = tsql1 & "[reportvenue] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(6))) Then
                    tsql1 = tsql1 & "[inductiondate] = '" & Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(6)).ToString("yyyy-MM-dd") & "', "
                Else
                    tsql1 = tsql1 & "[inductiondate] = null, "
                End If


                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(9))) Then
                    tsql1 = tsql1 & "[inductiontime] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(9)) & "', "
                Else
                    tsql1 = tsql1 & "[inductiontime] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(7))) Then
                    tsql1 = tsql1 & "[inductionvenue] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(7)) & "', "
                Else
                    tsql1 = tsql1 & "[inductionvenue] = null, "
                End If

                ' Trim removes the trailing space and TrimEnd removes the last comma. For example,
                ' "[cprogram] = 'X', [transdate] = 'T', " becomes "[cprogram] = 'X', [transdate] =
                ' 'T'", which is a valid SET list.
                If Not (Trim(tsql1) = "") Then
                    comma = Trim(tsql1).ToString
                    tsql1 = comma.TrimEnd(",")

                    tsql2 = "Update enrollments set " & tsql1 & " where enrollmentno='" & "" & SqlLiteral(teno.Text) & "" & "'"
                    m1.tempsql50(tsql2, "enoupdt")

                End If


            Else
                ' No batch matched, so only centre, programme, plan and timestamp are written, and
                ' the enrolment's schedule columns stay as they were.
                tsql1 = ""

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(3))) Then
                    tsql1 = tsql1 & "[cstudycentre] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(3)) & "', "
                End If

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(5))) Then
                    tsql1 = tsql1 & "[cprogram] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(5)) & "', "
                End If

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(7))) Then
                    tsql1 = tsql1 & "[feeplancode] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(7)) & "', "
                End If

                tsql1 = tsql1 & "[transdate] = '" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "', "

                If Not (Trim(tsql1) = "") Then
                    comma = Trim(tsql1).ToString
                    tsql1 = comma.TrimEnd(",")

                    tsql2 = "Update enrollments set " & tsql1 & " where enrollmentno='" & "" & SqlLiteral(teno.Text) & "" & "'"
                    m1.tempsql50(tsql2, "enoupdt")

                End If

            End If
            ' studentdata gets the new centre and programme whether or not a batch matched.
            m1.tempsql50("Update studentdata set cstudycentre = '" & dsMaster1.Tables(0).Rows(0).Item(3) & "', cprogram='" & dsMaster1.Tables(0).Rows(0).Item(5) & "' where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")
            ' The old dues are deleted before the two inserts rebuild them from pfeedues1. Without
            ' the delete, the student would carry both the old and the new fee rows.
            m1.tempsql50("Delete from feedues where eno='" & SqlLiteral(Trim(teno.Text)) & "'", "xy")
            ' Rows with no trem are copied as they are. The next statement copies rows that have a
            ' trem and adds duestatus 1. Together the two statements cover every pfeedues1 row for
            ' the student exactly once.
            m1.tempsql50("Insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, scholper, favour, refundable) Select eno, scholtype, feehead, amt, st, duedate, mode, feecategory, scholper, favour, refundable from pfeedues1 where eno='" & SqlLiteral(Trim(teno.Text)) & "' and trem is null", "nupgd")

            m1.tempsql50("Insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, scholper, favour, refundable, duestatus) Select eno, scholtype, feehead, amt, st, duedate, mode, feecategory, scholper, favour, refundable, 1 from pfeedues1 where eno='" & SqlLiteral(Trim(teno.Text)) & "' and trem is not null", "upgd")


            ' The same studentdata update is also sent through temppub, so both targets show the
            ' new centre and programme.
            m1.temppub("Update studentdata set cstudycentre = '" & dsMaster1.Tables(0).Rows(0).Item(3) & "', cprogram='" & dsMaster1.Tables(0).Rows(0).Item(5) & "' where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")

        ElseIf ispromotion = True Then
            ' This branch runs for a programme change with no new plan. It uses the same batch
            ' lookup, but its SET clauses leave cstudycentre out.
            m1.tempsql("select * from adminbatches where  batchname = '" & dsMaster1.Tables(0).Rows(0).Item(9) & "' and centrecode = '" & dsMaster1.Tables(0).Rows(0).Item(3) & "' and programcode = '" & dsMaster1.Tables(0).Rows(0).Item(5) & "'", "sq")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                tsql3 = ""

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(5))) Then
                    tsql3 = tsql3 & "[cprogram] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(5)) & "', "
                End If

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(7))) Then
                    tsql3 = tsql3 & "[feeplancode] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(7)) & "', "
                End If

                tsql3 = tsql3 & "[transdate] = '" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "', "

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(4))) Then
                    tsql3 = tsql3 & "[commencedate] = '" & Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(4)).ToString("yyyy-MM-dd") & "', "
                Else
                    tsql3 = tsql3 & "[commencedate] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(10))) Then
                    tsql3 = tsql3 & "[reporttime] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(10)) & "', "
                Else
                    tsql3 = tsql3 & "[reporttime] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(5))) Then
                    tsql3 = tsql3 & "[reportvenue] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(5)) & "', "
                Else
                    tsql3 = tsql3 & "[reportvenue] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(6))) Then
                    tsql3 = tsql3 & "[inductiondate] = '" & Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(6)).ToString("yyyy-MM-dd") & "', "
                Else
                    tsql3 = tsql3 & "[inductiondate] = null, "
                End If


                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(9))) Then
                    tsql3 = tsql3 & "[inductiontime] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(9)) & "', "
                Else
                    tsql3 = tsql3 & "[inductiontime] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(7))) Then
                    tsql3 = tsql3 & "[inductionvenue] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(7)) & "', "
                Else
                    tsql3 = tsql3 & "[inductionvenue] = null, "
                End If

                If Not (Trim(tsql3) = "") Then
                    comma = Trim(tsql3).ToString
                    tsql3 = comma.TrimEnd(",")

                    tsql4 = "Update enrollments set " & tsql3 & " where enrollmentno='" & "" & SqlLiteral(teno.Text) & "" & "'"
                    m1.tempsql50(tsql4, "enoupdt")

                End If

            Else
                tsql3 = ""

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(5))) Then
                    tsql3 = tsql3 & "[cprogram] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(5)) & "', "
                End If

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(7))) Then
                    tsql3 = tsql3 & "[feeplancode] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(7)) & "', "
                End If

                tsql3 = tsql3 & "[transdate] = '" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "', "

                If Not (Trim(tsql3) = "") Then
                    comma = Trim(tsql3).ToString
                    tsql3 = comma.TrimEnd(",")

                    tsql4 = "Update enrollments set " & tsql3 & " where enrollmentno='" & "" & SqlLiteral(teno.Text) & "" & "'"
                    m1.tempsql50(tsql4, "enoupdt")
                End If

            End If
            ' These statements run after either sub-branch. The enrollments update repeats
            ' cprogram and transdate, so the programme is written even when column 5 was null
            ' above.
            m1.tempsql50("Update studentdata set cprogram='" & dsMaster1.Tables(0).Rows(0).Item(5) & "' where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")
            m1.tempsql50("Update enrollments set cprogram='" & dsMaster1.Tables(0).Rows(0).Item(5) & "', transdate='" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "' where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")
            m1.temppub("Update studentdata set cprogram='" & dsMaster1.Tables(0).Rows(0).Item(5) & "' where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")

        ElseIf istransfer = True Then
            ' A centre-only move does not touch fee dues or batch schedule columns; it rewrites
            ' the centre in enrollments and studentdata.
            m1.tempsql50("Update enrollments set cstudycentre='" & dsMaster1.Tables(0).Rows(0).Item(3) & "',transdate='" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "'  where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")
            ' Only open associations, those with enddate null, are closed. This stamp uses a
            ' 12-hour day-month-name format with AM/PM, unlike the yyyy-MM-dd HH:mm used
            ' elsewhere.
            m1.tempsql50("Update batchassociation set enddate='" & Now.ToString("dd-MMM-yyyy hh:mm:ss tt") & "' where eno='" & SqlLiteral(teno.Text) & "' and enddate is null", "xy")
            m1.tempsql50("Update studentdata set cstudycentre='" & dsMaster1.Tables(0).Rows(0).Item(3) & "' where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")
            m1.temppub("Update studentdata set cstudycentre='" & dsMaster1.Tables(0).Rows(0).Item(3) & "' where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")
            ' Through temppub every batchassociation row for the student is deleted, including the
            ' rows just closed above.
            m1.temppub("Delete from batchassociation where eno='" & SqlLiteral(teno.Text) & "'", "xy")
            ' Only ACCOUNTED payments move to the new centre. Their status becomes TRANSFERRED, so
            ' running this again does not match them a second time.
            m1.tempsql50("Update payments set currentcode='" & dsMaster1.Tables(0).Rows(0).Item(3) & "', status='TRANSFERRED' where status='ACCOUNTED' and  enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")
        ElseIf isadmissionbatch = True Then
            ' The batch name is written first, before any lookup, so it changes even if neither
            ' lookup finds a batch.
            m1.tempsql50("Update enrollments set admissionbatch='" & dsMaster1.Tables(0).Rows(0).Item(9) & "',transdate='" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "' where enrollmentno='" & SqlLiteral(teno.Text) & "'", "xy")
            ' Characters 7 to 9 of the enrolment number narrow the batch by years; for example,
            ' "ABCDEF123XYZ" gives "123". Substring throws if the number has fewer than nine
            ' characters.
            m1.tempsql("select * from adminbatches where  batchname='" & dsMaster1.Tables(0).Rows(0).Item(9) & "' and centrecode='" & dsMaster1.Tables(0).Rows(0).Item(3) & "' and programcode='" & dsMaster1.Tables(0).Rows(0).Item(5) & "' and years='" & SqlLiteral(teno.Text.ToString.Substring(6, 3)) & "'", "sq")
            ' If no batch matches for those years, the lookup is repeated without the years
            ' filter.
            If dsMaster2.Tables(0).Rows.Count = 0 Then
                m1.tempsql("select * from adminbatches where  batchname = '" & dsMaster1.Tables(0).Rows(0).Item(9) & "' and centrecode = '" & dsMaster1.Tables(0).Rows(0).Item(3) & "' and programcode = '" & dsMaster1.Tables(0).Rows(0).Item(5) & "'", "sq")
            End If
            ' As in the programme branch, this writes the plan and the batch schedule but no
            ' centre, and it leaves the fee dues unchanged.
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                tsql5 = ""

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(5))) Then
                    tsql5 = tsql5 & "[cprogram] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(5)) & "', "
                End If

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(7))) Then
                    tsql5 = tsql5 & "[feeplancode] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(7)) & "', "
                End If

                tsql5 = tsql5 & "[transdate] = '" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "', "

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(4))) Then
                    tsql5 = tsql5 & "[commencedate] = '" & Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(4)).ToString("yyyy-MM-dd") & "', "
                Else
                    tsql5 = tsql5 & "[commencedate] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(10))) Then
                    tsql5 = tsql5 & "[reporttime] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(10)) & "', "
                Else
                    tsql5 = tsql5 & "[reporttime] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(5))) Then
                    tsql5 = tsql5 & "[reportvenue] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(5)) & "', "
                Else
                    tsql5 = tsql5 & "[reportvenue] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(6))) Then
                    tsql5 = tsql5 & "[inductiondate] = '" & Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(6)).ToString("yyyy-MM-dd") & "', "
                Else
                    tsql5 = tsql5 & "[inductiondate] = null, "
                End If


                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(9))) Then
                    tsql5 = tsql5 & "[inductiontime] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(9)) & "', "
                Else
                    tsql5 = tsql5 & "[inductiontime] = null, "
                End If

                If Not (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(7))) Then
                    tsql5 = tsql5 & "[inductionvenue] = '" & Trim(dsMaster2.Tables(0).Rows(0).Item(7)) & "', "
                Else
                    tsql5 = tsql5 & "[inductionvenue] = null, "
                End If

                If Not (Trim(tsql5) = "") Then
                    comma = Trim(tsql5).ToString
                    tsql5 = comma.TrimEnd(",")

                    tsql6 = "Update enrollments set " & tsql5 & " where enrollmentno='" & "" & SqlLiteral(teno.Text) & "" & "'"
                    m1.tempsql50(tsql6, "enoupdt")

                End If

            Else
                tsql5 = ""

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(5))) Then
                    tsql5 = tsql5 & "[cprogram] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(5)) & "', "
                End If

                If Not (IsDBNull(dsMaster1.Tables(0).Rows(0).Item(7))) Then
                    tsql5 = tsql5 & "[feeplancode] = '" & Trim(dsMaster1.Tables(0).Rows(0).Item(7)) & "', "
                End If

                tsql5 = tsql5 & "[transdate] = '" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "', "

                If Not (Trim(tsql5) = "") Then
                    comma = Trim(tsql5).ToString
                    tsql5 = comma.TrimEnd(",")

                    tsql6 = "Update enrollments set " & tsql5 & " where enrollmentno='" & "" & SqlLiteral(teno.Text) & "" & "'"
                    m1.tempsql50(tsql6, "enoupdt")
                End If

            End If

        End If

        ' The message shows after whichever branch ran, including when no flag was set and nothing
        ' was written. Nothing in this method marks the ptransfers row as finalised.
        MsgBox("Transfer before bill is finalised. Now goto Enrollments menu and Redo this enrollment.")
    End Sub

    ''' <summary>
    ''' Doubles every single quote so that a value can sit inside a quoted SQL literal. For example,
    ''' a'b becomes a''b, and Nothing becomes an empty string, so the concatenations never get a
    ''' null.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function
End Class
