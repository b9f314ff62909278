' Saves each row of the dgdetails1 grid as a payment record by calling the insertpay stored
' procedure once per row, and returns a summed status code where 0 means every row went through.
' Before the loop it checks that the database is reachable. When cdues is 1 and xit is 3, it
' continues the payment id numbering from the highest id already stored for the enrollment instead
' of starting from the row index. For each row it derives the mode, tax split, account category,
' account nickname and reconciliation status, and for NEFT rows it also updates the NEFT records
' through NEFT_findregno and NEFT_Update. The SQL helper tempsql is read back through dsMaster2,
' so each lookup must be read before the next tempsql call replaces it.
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns 31 for a connection or execution failure and adds 4 when no account is found, both
    ''' stopping at once; otherwise it returns the sum of the procedure results, and rows already
    ''' inserted stay saved.
    ''' </summary>
    Private Function savehpay() As Integer
        Dim retpayid As String
        Dim i As Object
        Dim j As Object
        Dim cn1 As SqlClient.SqlConnection
        Dim g As Object = 0
        If cdues = 1 And xit = 3 Then
            ' Ids have the form enrollment:number, so sorting by length first makes "E:10" rank
            ' above "E:9"; '0' comes back when no id exists.
            tempsql("select isnull((select top 1 paymentsid from payments where enrollmentno='" & Replace(eno, "'", "''") & "' and isnull(paymentsid,'')<>'' order by len(paymentsid) desc, paymentsid desc),'0')", "xy")
            If dsMaster2.Tables(0).Rows(0).Item(0).ToString <> "0" Then
                Dim d As String = dsMaster2.Tables(0).Rows(0).Item(0).ToString
                j = d.Split(":")
                ' Takes the number after the colon and adds one, so a latest id of "E5:7" makes
                ' the new rows E5:8, E5:9 and so on.
                g = Val(j(1)) + 1
            Else
                g = 0

            End If
        End If
        Dim k As Object = 0
        cn1 = New SqlClient.SqlConnection(m1.CN3)
        ' Opens and closes a throwaway connection only to test reachability, so an unreachable
        ' server fails before any row is written.
        Try
            cn1.Open()
            cn1.Close()
        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            savehpay = 31
            Exit Function
        End Try
        Dim cn2 As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand

        cn2 = New SqlClient.SqlConnection(m1.CN3)
        cmd = New SqlClient.SqlCommand
        Dim pn, ln As Object
        Dim dtg As DataTable
        Dim accname, bankname As Object
        cmd.CommandType = CommandType.StoredProcedure
        For i = 0 To dgdetails1.RowCount - 1
            cmd.Parameters.Clear()
            cmd.CommandText = "insertpay"

            pn = New SqlClient.SqlParameter("@paymentsid ", SqlDbType.VarChar)
            cmd.Parameters.Add(pn)
            ' In continuing-dues mode the counter g advances per row; otherwise the grid row index
            ' is the suffix, giving E5:0, E5:1 and so on.
            If cdues = 1 And xit = 3 Then
                pn.Value = eno & ":" & g.ToString
                g = g + 1
            Else
                pn.Value = eno & ":" & i.ToString
            End If




            ln = New SqlClient.SqlParameter("@instrumentid ", SqlDbType.VarChar)
            cmd.Parameters.Add(ln)
            ln.Value = dgdetails1.Item(11, i).Value.ToString


            Dim nm = New SqlClient.SqlParameter("@enrollmentno", SqlDbType.VarChar)
            cmd.Parameters.Add(nm)
            nm.Value = eno


            Dim rno = New SqlClient.SqlParameter("@receiptno", SqlDbType.VarChar)
            cmd.Parameters.Add(rno)
            rno.Value = DBNull.Value

            Dim pmode = New SqlClient.SqlParameter("@mode ", SqlDbType.VarChar)
            cmd.Parameters.Add(pmode)
            ' Column 6 overrides the column 2 mode only for the NEFT and Wallet values, which also
            ' drive the status further down.
            If dgdetails1.Item(6, i).Value.ToString = "NEFT" Or dgdetails1.Item(6, i).Value.ToString = "Wallet" Then
                pmode.Value = dgdetails1.Item(6, i).Value.ToString
            Else
                pmode.Value = dgdetails1.Item(2, i).Value.ToString
            End If

            Dim instrumentno = New SqlClient.SqlParameter("@instrumentno", SqlDbType.VarChar)
            cmd.Parameters.Add(instrumentno)
            instrumentno.Value = dgdetails1.Item(8, i).Value.ToString

            Dim insdated = New SqlClient.SqlParameter("@insdated", SqlDbType.VarChar)
            cmd.Parameters.Add(insdated)
            insdated.Value = dgdetails1.Item(7, i).Value.ToString

            Dim drawnfrom = New SqlClient.SqlParameter("@drawnfrom ", SqlDbType.VarChar)
            cmd.Parameters.Add(drawnfrom)
            drawnfrom.Value = dgdetails1.Item(9, i).Value.ToString

            Dim insamount = New SqlClient.SqlParameter("@insamount ", SqlDbType.VarChar)
            cmd.Parameters.Add(insamount)
            insamount.Value = Val(dgdetails1.Item(5, i).Value.ToString)

            Dim insdue = New SqlClient.SqlParameter("@insdue", SqlDbType.VarChar)
            cmd.Parameters.Add(insdue)


            Dim tax = New SqlClient.SqlParameter("@instax", SqlDbType.VarChar)
            cmd.Parameters.Add(tax)
            ' Instruments whose id contains "BS" take the tax straight from column 12 and leave
            ' the full amount as due.
            If InStr(dgdetails1.Item(11, i).Value.ToString, "BS") > 0 Then
                tax.Value = Val(dgdetails1.Item(12, i).Value.ToString)
                insdue.Value = Val(dgdetails1.Item(5, i).Value.ToString)
            Else
                ' Otherwise column 12 is a percentage already included in the amount: for 1180 at
                ' 18, the base rounds to 1000 and the tax is 1180 - 1000 = 180.
                tax.Value = Math.Round(dgdetails1.Item(5, i).Value - Math.Round((dgdetails1.Item(5, i).Value / (1 + (dgdetails1.Item(12, i).Value / 100))), 0), 0)
                ' The due amount is that same rounded base, so the due amount and tax always add
                ' back to the amount entered, here 1000 + 180 = 1180.
                insdue.Value = Math.Round(Val(Math.Round((dgdetails1.Item(5, i).Value / (1 + (dgdetails1.Item(12, i).Value / 100))), 0).ToString), 0)
            End If


            Dim clearingtype = New SqlClient.SqlParameter("@clearingtype", SqlDbType.VarChar)
            cmd.Parameters.Add(clearingtype)
            clearingtype.Value = StrConv(dgdetails1.Item(10, i).Value.ToString, VbStrConv.ProperCase)

            Dim cat = New SqlClient.SqlParameter("@accountcat ", SqlDbType.VarChar)
            cmd.Parameters.Add(cat)
            ' Matching is case-insensitive and checked in this order, so a name containing both
            ' "Foundation" and "Book" is categorised by the first match.
            If InStr(UCase(dgdetails1.Item(4, i).Value.ToString), UCase("Foundation")) > 0 Then
                cat.Value = "SOLRENOR Foundation"
            ElseIf InStr(UCase(dgdetails1.Item(4, i).Value.ToString), UCase("Book")) > 0 Then
                cat.Value = "Books and Study Materials"
            ElseIf InStr(UCase(dgdetails1.Item(4, i).Value.ToString), UCase("Consultancy")) > 0 Then
                cat.Value = "Consultancy"
            Else
                cat.Value = "Course"
            End If


            Dim chk = New SqlClient.SqlParameter("@accountname", SqlDbType.VarChar)
            cmd.Parameters.Add(chk)
            ' First looks for an account whose centres list contains the current centre code; the
            ' result is read from dsMaster2 right away.
            tempsql("select accnicname from accounts where accname='" & Replace(dgdetails1.Item(4, i).Value.ToString, "'", "''") & "' and centres like '%'+'" & Replace(cc.Text, "'", "''") & "'+'%'", "fg")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                chk.Value = dsMaster2.Tables(0).Rows(0).Item(0).ToString
            Else
                ' Falls back to an account defined for all centres, marked by '*'.
                tempsql("select accnicname from accounts where accname='" & Replace(dgdetails1.Item(4, i).Value.ToString, "'", "''") & "' and centres = '*'", "fg")
                If dsMaster2.Tables(0).Rows.Count > 0 Then
                    chk.Value = dsMaster2.Tables(0).Rows(0).Item(0).ToString
                Else
                    MsgBox("Error in finding Accounts Detail.")
                    ' Stops at this row, so earlier rows already inserted in this loop are not
                    ' undone.
                    k = k + 4
                    savehpay = k
                    Exit Function
                End If
            End If

            Dim status = New SqlClient.SqlParameter("@status", SqlDbType.VarChar)
            cmd.Parameters.Add(status)
            If dgdetails1.Item(6, i).Value.ToString = "Wallet" Then
                status.Value = "RECONCILED"
            ElseIf dgdetails1.Item(6, i).Value.ToString = "NEFT" Then
                status.Value = "RECONCILED"
                ' NEFT rows are reconciled at once, and the matching NEFT entry is updated with
                ' this row's amount and instrument id.
                Dim regno = NEFT_findregno(eno)
                Dim entry_for = ""
                If InStr(UCase(dgdetails1.Item(4, i).Value.ToString), UCase("Foundation")) > 0 Then
                    entry_for = "Foundation"
                ElseIf InStr(UCase(dgdetails1.Item(4, i).Value.ToString), UCase("Book")) > 0 Then
                    entry_for = "Books"
                ElseIf InStr(UCase(dgdetails1.Item(4, i).Value.ToString), UCase("Consultancy")) > 0 Then
                    entry_for = "Consultancy"
                Else
                    entry_for = "Course"
                End If

                dtg = NEFT_Update(regno, entry_for, Val(dgdetails1.Item(5, i).Value.ToString), dgdetails1.Item(11, i).Value.ToString)
                ' A reply containing ERROR only shows a message; the status stays RECONCILED and k
                ' is unchanged, so the save still counts as successful.
                If dtg.Rows.Count > 0 Then
                    If InStr(UCase(dtg.Rows(0).Item(0).ToString), "SUCCESS") > 0 Then
                    ElseIf InStr(UCase(dtg.Rows(0).Item(0).ToString), "ERROR") > 0 Then
                        MsgBox("Error in updating NEFT table, Ask Ixretor team to verify.")

                    End If
                End If
            Else
                status.Value = "ACCOUNTED"
            End If

            Dim remark = New SqlClient.SqlParameter("@gremark", SqlDbType.VarChar)
            cmd.Parameters.Add(remark)
            remark.Value = DBNull.Value


            Dim regby = New SqlClient.SqlParameter("@enteredby ", SqlDbType.VarChar)
            cmd.Parameters.Add(regby)
            regby.Value = Form1.regby.Text


            Dim pcode = New SqlClient.SqlParameter("@parentcode ", SqlDbType.VarChar)
            cmd.Parameters.Add(pcode)
            pcode.Value = cc.Text

            Dim ccode = New SqlClient.SqlParameter("@currentcode ", SqlDbType.VarChar)
            cmd.Parameters.Add(ccode)
            ccode.Value = cc.Text

            Dim enteredon = New SqlClient.SqlParameter("@enteredon", SqlDbType.VarChar)
            cmd.Parameters.Add(enteredon)
            ' When eback is set, the stored entry time is taken from backD instead of the current
            ' time, in both cases formatted as yyyy-MM-dd HH:mm.
            If eback = True Then
                enteredon.Value = Convert.ToDateTime(backD).ToString("yyyy-MM-dd HH:mm")
            Else
                enteredon.Value = Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm")
            End If


            ' New payments start unapproved (0), flagged for insert (1) and not for update (0),
            ' with split id 0.
            Dim approvedc = New SqlClient.SqlParameter("@adminc", SqlDbType.VarChar)
            cmd.Parameters.Add(approvedc)
            approvedc.Value = 0
            Dim approvedst = New SqlClient.SqlParameter("@adminst ", SqlDbType.VarChar)
            cmd.Parameters.Add(approvedst)
            approvedst.Value = 0

            Dim collecteon = New SqlClient.SqlParameter("@collectedon ", SqlDbType.VarChar)
            cmd.Parameters.Add(collecteon)
            collecteon.Value = DBNull.Value

            Dim uploadnow = New SqlClient.SqlParameter("@insertnow ", SqlDbType.VarChar)
            cmd.Parameters.Add(uploadnow)
            uploadnow.Value = 1

            Dim updatenow = New SqlClient.SqlParameter("@updatenow", SqlDbType.VarChar)
            cmd.Parameters.Add(updatenow)
            updatenow.Value = 0

            Dim splitid = New SqlClient.SqlParameter("@splitid ", SqlDbType.VarChar)
            cmd.Parameters.Add(splitid)
            splitid.Value = 0


            Try
                cmd.Connection = cn2

                cn2.Open()

                ' The procedure's scalar result is its status code: 0 is success, and 1 shows a
                ' save error message.
                retpayid = cmd.ExecuteScalar

                Select Case retpayid
                    Case 0
                    Case 1
                        MsgBox("Error in saving Data.")
                    Case Else
                        Exit Select
                End Select
                ' Every returned value is added into k, so any nonzero result still shows in the
                ' final return value.
                k = k + Val(retpayid)
                cn2.Close()
            Catch ex As Exception

                ' Any exception during execution adds 31 and returns at once, after making sure
                ' the connection is closed.
                k = k + 31
                If cn2.State = ConnectionState.Open Then
                    cn2.Close()
                End If
                savehpay = k
                Exit Function
            End Try

        Next
        ' Reaching here means every row was attempted, and k holds the summed procedure results.
        savehpay = k
    End Function


End Class
