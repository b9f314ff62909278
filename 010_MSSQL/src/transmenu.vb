' Finalises one pending transfer for the enrollment number typed in teno and then shows the
' follow-up buttons. The click handler loads the unfinalised ptransfers row and compares its old
' and new pairs of centre, program, fee plan and batch. It then takes exactly one branch, checked
' in priority order, that rewrites enrollments, studentdata, feedues, batchassociation or payments
' to match. Each branch reads dsMaster1 as the transfer row and dsMaster2 as the matching
' adminbatches row, so each read must come after the query that fills it. Finally the transfer row
' is marked finalised, and SqlText doubles the quotes in every value built into the SQL.
Imports MSSQL.m1
Imports MSSQL.modGlob
Imports System.Drawing.Text
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class transmenu
    Inherits System.Windows.Forms.Form

    Private Sub Button5_Click_1(sender As System.Object, e As System.EventArgs)
        ' The rest of the handler takes the pending transfer from dsMaster1.Tables(0).Rows(0).
        ' Columns 2/3, 4/5, 6/7 and 8/9 act as old/new pairs, and the odd-indexed value is the one
        ' written back as centre, program, fee plan and batch.
        tempsql50("Select * from ptransfers  where enrollmentno='" + Replace(Trim(teno.Text), "'", "''") + "' and finalised=0", "tcheck")

        ' processtransfer and programtransfer are inferred as Boolean, while cbfeeplan and
        ' cbadmission have no type and hold Object values that are only ever set to True or False.
        Dim processtransfer = False, programtransfer = False, cbfeeplan, cbadmission
        cbfeeplan = False
        cbadmission = False

        If dsMaster1.Tables(0).Rows(0)(2) <> dsMaster1.Tables(0).Rows(0)(3) Then
            processtransfer = True
        End If

        If dsMaster1.Tables(0).Rows(0)(4) <> dsMaster1.Tables(0).Rows(0)(5) Then
            programtransfer = True
        End If

        ' Both sides go through ToString so that DBNull compares as an empty string. The inner
        ' check then ignores a change to an empty or null new fee plan; for example, old "FP1" and
        ' new DBNull differ here but leave cbfeeplan False.
        If dsMaster1.Tables(0).Rows(0)(6).ToString <> dsMaster1.Tables(0).Rows(0)(7).ToString Then
            If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(7)) AndAlso dsMaster1.Tables(0).Rows(0)(7) <> "" Then
                cbfeeplan = True
            End If

        End If

        ' Same rule for the batch pair: a batch change counts only when the new batch (column 9)
        ' is non-null and non-empty.
        If dsMaster1.Tables(0).Rows(0)(8).ToString <> dsMaster1.Tables(0).Rows(0)(9).ToString Then
            If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(9)) AndAlso dsMaster1.Tables(0).Rows(0)(9) <> "" Then
                cbadmission = True
            End If

        End If


        ' Only one branch runs. A fee plan change wins over a program change, which wins over a
        ' centre change, which wins over a batch change. The fee plan branch also writes the new
        ' centre and program, so it covers those changes too.
        If cbfeeplan = True Then
            ' Finds the batch named by the new batch value at the new centre and program. Its
            ' schedule columns in dsMaster2 are used only when a row comes back.
            tempsql("select * from adminbatches where  batchname = '" & SqlText(dsMaster1.Tables(0).Rows(0)(9)) & "' and centrecode = '" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "' and programcode = '" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "'", "sq")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                Dim newfppterm = ""
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(3)) Then
                    newfppterm = newfppterm + "[cstudycentre] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(3))) + "', "
                End If
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(5)) Then
                    newfppterm = newfppterm + "[cprogram] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(5))) + "', "
                End If
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(7)) Then
                    newfppterm = newfppterm + "[feeplancode] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(7))) + "', "
                End If
                newfppterm = newfppterm + "[transdate] = '" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "', "

                ' adminbatches columns map as follows: 4 is commencedate, 10 reporttime, 5
                ' reportvenue, 6 inductiondate, 9 inductiontime and 7 inductionvenue. A null batch
                ' value writes SQL null so that no earlier schedule survives the transfer.
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(4)) Then
                    newfppterm = newfppterm + "[commencedate] = '" + Convert.ToDateTime(dsMaster2.Tables(0).Rows(0)(4)).ToString("yyyy-MM-dd") + "', "
                Else
                    newfppterm = newfppterm + "[commencedate] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(10)) Then
                    newfppterm = newfppterm + "[reporttime] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(10))) + "', "
                Else
                    newfppterm = newfppterm + "[reporttime] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(5)) Then
                    newfppterm = newfppterm + "[reportvenue] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(5))) + "', "
                Else
                    newfppterm = newfppterm + "[reportvenue] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(6)) Then
                    newfppterm = newfppterm + "[inductiondate] = '" + Convert.ToDateTime(dsMaster2.Tables(0).Rows(0)(6)).ToString("yyyy-MM-dd") + "', "
                Else
                    newfppterm = newfppterm + "[inductiondate] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(9)) Then
                    newfppterm = newfppterm + "[inductiontime] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(9))) + "', "
                Else
                    newfppterm = newfppterm + "[inductiontime] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(7)) Then
                    newfppterm = newfppterm + "[inductionvenue] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(7))) + "', "
                Else
                    newfppterm = newfppterm + "[inductionvenue] = null, "
                End If

                ' Every fragment ends in ", ". Trim drops the final space and TrimEnd drops the
                ' final comma. For example, "[cprogram] = 'P2', [transdate] = '2020-01-01 10:00',
                ' " becomes "[cprogram] = 'P2', [transdate] = '2020-01-01 10:00'".
                If Trim(newfppterm) <> "" Then
                    Dim tobesqlnewfpp As String = Trim(newfppterm).ToString
                    newfppterm = tobesqlnewfpp.TrimEnd(New Char() {","c})
                    Dim enosql1 = "Update enrollments set " + newfppterm + " where enrollmentno='" & Replace(teno.Text, "'", "''") & "'"
                    tempsql50(enosql1, "enoupdt")
                End If

            Else
                ' With no matching batch, only centre, program, fee plan and transdate are
                ' written, and the existing schedule columns in enrollments are left untouched.
                Dim newfppterm = ""
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(3)) Then
                    newfppterm = newfppterm + "[cstudycentre] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(3))) + "', "
                End If
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(5)) Then
                    newfppterm = newfppterm + "[cprogram] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(5))) + "', "
                End If
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(7)) Then
                    newfppterm = newfppterm + "[feeplancode] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(7))) + "', "
                End If
                newfppterm = newfppterm + "[transdate] = '" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "', "

                If Trim(newfppterm) <> "" Then
                    Dim tobesqlnewfpp As String = Trim(newfppterm).ToString
                    newfppterm = tobesqlnewfpp.TrimEnd(New Char() {","c})
                    Dim enosql1 = "Update enrollments set " + newfppterm + " where enrollmentno='" & Replace(teno.Text, "'", "''") & "'"
                    tempsql50(enosql1, "enoupdt")
                End If

            End If

            ' The studentdata row is kept in step with the centre and program just written to
            ' enrollments.
            tempsql50("Update studentdata set cstudycentre = '" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "', cprogram='" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "' where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")

            ' Dues are rebuilt from pfeedues1, so the delete must come first; otherwise the
            ' inserts would add rows on top of the old dues.
            tempsql50("Delete from feedues where eno='" & Replace(Trim(teno.Text), "'", "''") & "'", "xy")
            ' Rows with a null trem are copied without duestatus, so that column gets whatever the
            ' table supplies when it is omitted.
            tempsql50("Insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, scholper, favour, refundable) Select eno, scholtype, feehead, amt, st, duedate, mode, feecategory, scholper, favour, refundable from pfeedues1 where eno='" + Replace(Trim(teno.Text), "'", "''") + "' and trem is null", "nupgd")
            ' Rows with a non-null trem are copied with duestatus fixed at 1, and the two inserts
            ' together cover every pfeedues1 row for this eno.
            tempsql50("Insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, scholper, favour, refundable, duestatus) Select eno, scholtype, feehead, amt, st, duedate, mode, feecategory, scholper, favour, refundable, 1 from pfeedues1 where eno='" + Replace(Trim(teno.Text), "'", "''") + "' and trem is not null", "upgd")
            ' The same studentdata update is sent again through temppub, so both targets carry the
            ' new centre and program.
            temppub("Update studentdata set cstudycentre = '" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "', cprogram='" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "' where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")
        ElseIf programtransfer = True Then
            ' The program-only branch looks up the batch with the same three keys as the fee plan
            ' branch, but it never changes cstudycentre in enrollments.
            tempsql("select * from adminbatches where  batchname = '" & SqlText(dsMaster1.Tables(0).Rows(0)(9)) & "' and centrecode = '" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "' and programcode = '" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "'", "sq")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                Dim newtppterm = ""
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(5)) Then
                    newtppterm = newtppterm + "[cprogram] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(5))) + "', "
                End If
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(7)) Then
                    newtppterm = newtppterm + "[feeplancode] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(7))) + "', "
                End If
                newtppterm = newtppterm + "[transdate] = '" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "', "

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(4)) Then
                    newtppterm = newtppterm + "[commencedate] = '" + Convert.ToDateTime(dsMaster2.Tables(0).Rows(0)(4)).ToString("yyyy-MM-dd") + "', "
                Else
                    newtppterm = newtppterm + "[commencedate] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(10)) Then
                    newtppterm = newtppterm + "[reporttime] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(10))) + "', "
                Else
                    newtppterm = newtppterm + "[reporttime] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(5)) Then
                    newtppterm = newtppterm + "[reportvenue] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(5))) + "', "
                Else
                    newtppterm = newtppterm + "[reportvenue] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(6)) Then
                    newtppterm = newtppterm + "[inductiondate] = '" + Convert.ToDateTime(dsMaster2.Tables(0).Rows(0)(6)).ToString("yyyy-MM-dd") + "', "
                Else
                    newtppterm = newtppterm + "[inductiondate] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(9)) Then
                    newtppterm = newtppterm + "[inductiontime] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(9))) + "', "
                Else
                    newtppterm = newtppterm + "[inductiontime] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(7)) Then
                    newtppterm = newtppterm + "[inductionvenue] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(7))) + "', "
                Else
                    newtppterm = newtppterm + "[inductionvenue] = null, "
                End If

                If Trim(newtppterm) <> "" Then
                    Dim tobesqlnewtpp As String = Trim(newtppterm).ToString
                    newtppterm = tobesqlnewtpp.TrimEnd(New Char() {","c})
                    Dim enosql1 = "Update enrollments set " + newtppterm + " where enrollmentno='" & Replace(teno.Text, "'", "''") & "'"
                    tempsql50(enosql1, "enoupdt")
                End If

            Else
                Dim newtppterm = ""
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(5)) Then
                    newtppterm = newtppterm + "[cprogram] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(5))) + "', "
                End If
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(7)) Then
                    newtppterm = newtppterm + "[feeplancode] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(7))) + "', "
                End If
                newtppterm = newtppterm + "[transdate] = '" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "', "

                If Trim(newtppterm) <> "" Then
                    Dim tobesqlnewtpp As String = Trim(newtppterm).ToString
                    newtppterm = tobesqlnewtpp.TrimEnd(New Char() {","c})
                    Dim enosql1 = "Update enrollments set " + newtppterm + " where enrollmentno='" & Replace(teno.Text, "'", "''") & "'"
                    tempsql50(enosql1, "enoupdt")
                End If

            End If

            ' studentdata gets only the new program here, because the centre did not change in
            ' this branch.
            tempsql50("Update studentdata set cprogram='" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "' where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")
            ' This sets cprogram and transdate again after the SET list above and stamps transdate
            ' with the current minute.
            tempsql50("Update enrollments set cprogram='" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "', transdate='" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "' where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")
            temppub("Update studentdata set cprogram='" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "' where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")

        ElseIf processtransfer = True Then

            ' A centre-only transfer writes just cstudycentre and transdate, and it leaves
            ' program, fee plan and dues as they are.
            tempsql50("Update enrollments set cstudycentre='" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "',transdate='" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "'  where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")
            ' Only open batch memberships (enddate null) are closed. This timestamp uses the
            ' "dd-MMM-yyyy hh:mm:ss tt" format, unlike the "yyyy-MM-dd HH:mm" format used
            ' elsewhere.
            tempsql50("Update batchassociation set enddate='" + Now.ToString("dd-MMM-yyyy hh:mm:ss tt") + "' where eno='" & Replace(teno.Text, "'", "''") & "' and enddate is null", "xy")
            tempsql50("Update studentdata set cstudycentre='" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "' where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")
            temppub("Update studentdata set cstudycentre='" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "' where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")
            ' Through temppub, every batchassociation row for the eno is removed, not just the
            ' open ones.
            temppub("Delete from batchassociation where eno='" & Replace(teno.Text, "'", "''") & "'", "xy")
            ' Payments already marked ACCOUNTED are moved to the new centre code and flagged
            ' TRANSFERRED. Payments in any other status are left unchanged.
            tempsql50("Update payments set currentcode='" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "', status='TRANSFERRED' where status='ACCOUNTED' and  enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")

        ElseIf cbadmission = True Then
            ' The new batch is stored before the lookup, so admissionbatch changes even when no
            ' adminbatches row matches.
            tempsql50("Update enrollments set admissionbatch='" & SqlText(dsMaster1.Tables(0).Rows(0)(9)) & "',transdate='" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "' where enrollmentno='" & Replace(teno.Text, "'", "''") & "'", "xy")
            ' The first lookup adds a years filter taken from three characters starting at index 6
            ' of teno. An enrollment number shorter than nine characters makes Substring throw at
            ' this point.
            tempsql("select * from adminbatches where  batchname='" & SqlText(dsMaster1.Tables(0).Rows(0)(9)) & "' and centrecode='" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "' and programcode='" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "' and years='" & Replace(teno.Text.ToString.Substring(6, 3), "'", "''") & "'", "sq")

            ' If the years-filtered lookup finds nothing, it is repeated without the years filter.
            ' dsMaster2 then holds that broader result for the check below.
            If dsMaster2.Tables(0).Rows.Count = 0 Then
                tempsql("select * from adminbatches where  batchname = '" & SqlText(dsMaster1.Tables(0).Rows(0)(9)) & "' and centrecode = '" & SqlText(dsMaster1.Tables(0).Rows(0)(3)) & "' and programcode = '" & SqlText(dsMaster1.Tables(0).Rows(0)(5)) & "'", "sq")
            End If
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                ' The batch branch writes program and fee plan as well. They come from the
                ' transfer row's new values, so if those match the current values the write leaves
                ' them unchanged.
                Dim newtppterm = ""

                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(5)) Then
                    newtppterm = newtppterm + "[cprogram] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(5))) + "', "
                End If
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(7)) Then
                    newtppterm = newtppterm + "[feeplancode] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(7))) + "', "
                End If
                newtppterm = newtppterm + "[transdate] = '" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "', "

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(4)) Then
                    newtppterm = newtppterm + "[commencedate] = '" + Convert.ToDateTime(dsMaster2.Tables(0).Rows(0)(4)).ToString("yyyy-MM-dd") + "', "
                Else
                    newtppterm = newtppterm + "[commencedate] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(10)) Then
                    newtppterm = newtppterm + "[reporttime] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(10))) + "', "
                Else
                    newtppterm = newtppterm + "[reporttime] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(5)) Then
                    newtppterm = newtppterm + "[reportvenue] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(5))) + "', "
                Else
                    newtppterm = newtppterm + "[reportvenue] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(6)) Then
                    newtppterm = newtppterm + "[inductiondate] = '" + Convert.ToDateTime(dsMaster2.Tables(0).Rows(0)(6)).ToString("yyyy-MM-dd") + "', "
                Else
                    newtppterm = newtppterm + "[inductiondate] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(9)) Then
                    newtppterm = newtppterm + "[inductiontime] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(9))) + "', "
                Else
                    newtppterm = newtppterm + "[inductiontime] = null, "
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(7)) Then
                    newtppterm = newtppterm + "[inductionvenue] = '" + SqlText(Trim(dsMaster2.Tables(0).Rows(0)(7))) + "', "
                Else
                    newtppterm = newtppterm + "[inductionvenue] = null, "
                End If

                If Trim(newtppterm) <> "" Then
                    Dim tobesqlnewtpp As String = Trim(newtppterm).ToString
                    newtppterm = tobesqlnewtpp.TrimEnd(New Char() {","c})
                    Dim enosql1 = "Update enrollments set " + newtppterm + " where enrollmentno='" & Replace(teno.Text, "'", "''") & "'"
                    tempsql50(enosql1, "enoupdt")
                End If

            Else
                Dim newtppterm = ""
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(5)) Then
                    newtppterm = newtppterm + "[cprogram] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(5))) + "', "
                End If
                If Not IsDBNull(dsMaster1.Tables(0).Rows(0)(7)) Then
                    newtppterm = newtppterm + "[feeplancode] = '" + SqlText(Trim(dsMaster1.Tables(0).Rows(0)(7))) + "', "
                End If
                newtppterm = newtppterm + "[transdate] = '" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "', "

                If Trim(newtppterm) <> "" Then
                    Dim tobesqlnewtpp As String = Trim(newtppterm).ToString
                    newtppterm = tobesqlnewtpp.TrimEnd(New Char() {","c})
                    Dim enosql1 = "Update enrollments set " + newtppterm + " where enrollmentno='" & Replace(teno.Text, "'", "''") & "'"
                    tempsql50(enosql1, "enoupdt")
                End If

            End If

        End If
        ' The transfer is marked finalised with the operator taken from Form1.regby and the
        ' current time. This happens even when no branch above ran, and the finalised=0 filter
        ' matches the row loaded at the start.
        tempsql50("Update ptransfers set finalised = 1, fby = '" + SqlText(Form1.regby.Text) + "', fdate = '" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "' where enrollmentno='" + Replace(Trim(teno.Text), "'", "''") + "' and finalised=0", "tcheck")

        ' Button9 is shown after every finalisation, whatever branch ran.
        Button9.Visible = True
        Button9.Enabled = True

        ' Button10 stays available only after a fee plan change, or when no difference was found.
        ' Every other outcome hides it and shows Button13 instead.
        If cbfeeplan = True Then
            Button10.Visible = True
            Button10.Enabled = True
        ElseIf programtransfer = True And cbfeeplan = False Then
            Button10.Visible = False
            Button10.Enabled = False
            Button13.Visible = True
            Button13.Enabled = True
        ElseIf processtransfer = True Or cbadmission = True Then
            Button10.Visible = False
            Button10.Enabled = False
            Button13.Visible = True
            Button13.Enabled = True
        Else
            Button10.Visible = True
            Button10.Enabled = True
            Button13.Visible = True
            Button13.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Converts any value to text and doubles single quotes so it can sit inside a quoted SQL
    ''' literal; for example, O'Neil becomes O''Neil. DBNull and Nothing both come out as an empty
    ''' string, so null columns turn into '' rather than SQL null.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

End Class
