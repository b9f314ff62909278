' Loads an enrollment's fee dues into the dgdetails grid, totals them with tax, and writes the
' grid back to the database. Button2_Click reruns a default-club stored procedure, reads the
' active grouped rows from feeduesM into the grid and sets modified to 1. Button5_Click then
' replaces the stored rows for eno with one saveduesM call per grid row and resets the flag.
' refreshdg drops rows whose status column compares equal to False and recomputes the row count,
' the total and the largest group id. These methods share the form fields modified, mergegpid and
' sum1, and use eno as the current key.
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Button7.Visible = False

        ' Saving happens only after a reload has set modified to 1; any value other than 1 or 0
        ' falls through with no save and no message.
        If modified = 1 Then
            dgdetails1.Columns.Clear()
            dgdetails1.Rows.Clear()

            ' All stored dues for this eno are deleted first, so the rows inserted below become
            ' the full set; quotes in eno are doubled to keep the SQL literal intact.
            tempsql("delete from feeduesM where eno='" & Replace(eno, "'", "''") & "'", "rst")

            Dim y
            ' Each grid row gets its own connection and command. Column 8 feeds @clubid, and
            ' columns 1 to 7 feed category, favour, due date, mode, amount, tax percent and
            ' refundable, all sent as VarChar.
            For y = 0 To dgdetails.RowCount - 1


                Dim eno1, clubid, feecat, favour, dd, mode, amt, st, refund, splitid As Object
                Dim cn1 As New SqlClient.SqlConnection(CN3)
                Dim cmd1 As New SqlClient.SqlCommand
                cmd1.CommandType = CommandType.StoredProcedure
                cmd1.CommandText = "saveduesM"
                cmd1.Connection = cn1

                eno1 = New SqlClient.SqlParameter("@eno", SqlDbType.VarChar)
                cmd1.Parameters.Clear()
                cmd1.Parameters.Add(eno1)
                eno1.Value = eno

                clubid = New SqlClient.SqlParameter("@clubid", SqlDbType.VarChar)
                cmd1.Parameters.Add(clubid)
                clubid.Value = dgdetails.Item(8, y).Value


                feecat = New SqlClient.SqlParameter("@feecategory", SqlDbType.VarChar)
                cmd1.Parameters.Add(feecat)
                feecat.Value = dgdetails.Item(1, y).Value

                favour = New SqlClient.SqlParameter("@favour", SqlDbType.VarChar)
                cmd1.Parameters.Add(favour)
                favour.Value = dgdetails.Item(2, y).Value

                dd = New SqlClient.SqlParameter("@duedate", SqlDbType.VarChar)
                cmd1.Parameters.Add(dd)
                dd.Value = dgdetails.Item(3, y).Value

                mode = New SqlClient.SqlParameter("@mode", SqlDbType.VarChar)
                cmd1.Parameters.Add(mode)
                mode.Value = dgdetails.Item(4, y).Value

                amt = New SqlClient.SqlParameter("@amt", SqlDbType.VarChar)
                cmd1.Parameters.Add(amt)
                amt.Value = dgdetails.Item(5, y).Value

                st = New SqlClient.SqlParameter("@st", SqlDbType.VarChar)
                cmd1.Parameters.Add(st)
                st.Value = dgdetails.Item(6, y).Value

                refund = New SqlClient.SqlParameter("@refundable", SqlDbType.VarChar)

                cmd1.Parameters.Add(refund)
                refund.Value = dgdetails.Item(7, y).Value

                splitid = New SqlClient.SqlParameter("@splitid", SqlDbType.VarChar)
                cmd1.Parameters.Add(splitid)

                ' A split id that is Nothing, DBNull or an empty string is stored as a database
                ' null, not as an empty string.
                If dgdetails.Item(9, y).Value IsNot Nothing AndAlso IsDBNull(dgdetails.Item(9, y).Value) = False Then
                    If dgdetails.Item(9, y).Value.ToString <> "" Then
                        splitid.value = dgdetails.Item(9, y).Value
                    Else
                        splitid.value = DBNull.Value
                    End If
                Else
                    splitid.value = DBNull.Value
                End If

                cn1.Open()
                Dim a
                ' The Finally closes the connection even if the procedure throws, but the
                ' exception still ends the loop and leaves modified at 1.
                Try
                    a = cmd1.ExecuteScalar
                Finally
                    cn1.Close()
                End Try

            Next
            ' Reset only after every row is saved, so the next click shows the no-change message.
            modified = 0
        Else
            If modified = 0 Then
                MsgBox("No change to save.")

            End If
        End If
    End Sub

    Sub refreshdg()
        Dim d, k As Object
        mergegpid = 0
        sum1 = 0

        k = 0
        d = 0
        ' A While loop is used because RemoveAt shifts the next row into index d. Stepping d back
        ' by one keeps that row from being skipped, and k counts the removed rows.
        While d < dgdetails.RowCount


            If dgdetails.Item(10, d).Value = False Then
                dgdetails.Rows.RemoveAt(d)

                k = k + 1
                d = d - 1

            End If
            d = d + 1
        End While

        ' mergegpid becomes the largest Val of columns 8 and 9, and sum1 adds each amount plus its
        ' tax percent. For example, amount 1000 with tax 18 gives 1000 + 1000 × 18 / 100 = 1180. A
        ' null tax column adds the bare amount.
        For d = 0 To dgdetails.RowCount - 1
            If IsDBNull(dgdetails.Item(8, d).Value) = False Then
                If mergegpid < Val(dgdetails.Item(8, d).Value) Then mergegpid = Val(dgdetails.Item(8, d).Value)
            End If
            If IsDBNull(dgdetails.Item(9, d).Value) = False Then
                If mergegpid < Val(dgdetails.Item(9, d).Value) Then mergegpid = Val(dgdetails.Item(9, d).Value)
            End If

            If IsDBNull(dgdetails.Item(5, d).Value) = False Then
                If IsDBNull(dgdetails.Item(6, d).Value) = False Then
                    sum1 = sum1 + Val(dgdetails.Item(5, d).Value) + Val(dgdetails.Item(5, d).Value) * (Val(dgdetails.Item(6, d).Value) / 100)
                Else
                    sum1 = sum1 + Val(dgdetails.Item(5, d).Value)
                End If
            End If


        Next
        Label2.Text = "Total Instruments " & dgdetails.RowCount.ToString
        ' The total is rounded to whole units only for display; sum1 keeps its fractions.
        lm1.Text = "Total Amount (Incl. Tax) " & Math.Round(sum1, 0).ToString


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button7.Visible = False

        modified = 1
        mergegpid = 0
        splitgpid = 0

        dgdetails.Rows.Clear()
        Dim term, cn, val1 As Object
        Dim cn1 As New SqlClient.SqlConnection(CN3)
        Dim cmd1 As New SqlClient.SqlCommand
        cmd1.CommandType = CommandType.StoredProcedure

        ' Both branches that test cdues pick defaultclub1, so the procedure chosen depends only on
        ' whether cdues is 1.
        If cdues = 1 And xit = 3 Then
            cmd1.CommandText = "defaultclub1"
        Else
            If cdues = 1 Then
                cmd1.CommandText = "defaultclub1"
            Else
                cmd1.CommandText = "defaultclub"
            End If
        End If

        cmd1.Connection = cn1


        cn = New SqlClient.SqlParameter("@eno", SqlDbType.VarChar)
        cmd1.Parameters.Clear()
        cmd1.Parameters.Add(cn)
        cn.Value = eno
        cn1.Open()
        val1 = cmd1.ExecuteScalar
        cn1.Close()

        sum1 = 0


        ' Only rows with rstatus 1 are read. Rows that match on every grouped column are merged by
        ' summing amt, and groups whose sum is zero or negative are dropped. The result is then
        ' read from dsMaster2.
        term = "select  feecategory,favour ,duedate,mode,sum(amt) as Fee,st,refundable,clubid,splitid,rstatus from feeduesM where eno='" & Replace(eno, "'", "''") & "' and rstatus=1 group by duedate,eno,feecategory,favour,mode,st,refundable,clubid,splitid,rstatus having sum(amt)>0"
        tempsql(term, "tt")
        Dim y As Object
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            ' Grid columns are 1 category, 2 favour, 3 due date, 4 mode, 5 amount, 6 tax percent,
            ' 7 refundable, 8 clubid, 9 splitid, 10 rstatus and 11 the rounded amount with tax.
            ' Column 0 is not filled.
            dgdetails.RowCount = dsMaster2.Tables(0).Rows.Count
        For y = 0 To dsMaster2.Tables(0).Rows.Count - 1
            dgdetails.Item(1, y).Value = dsMaster2.Tables(0).Rows(y).Item(0).ToString
            dgdetails.Item(2, y).Value = dsMaster2.Tables(0).Rows(y).Item(1).ToString
            ' A due date that IsDate rejects is replaced with today's date in yyyy-MM-dd form.
            If IsDate(dsMaster2.Tables(0).Rows(y).Item(2).ToString) = False Then
                dgdetails.Item(3, y).Value = Convert.ToDateTime(Today).ToString("yyyy-MM-dd")
            Else

                dgdetails.Item(3, y).Value = dsMaster2.Tables(0).Rows(y).Item(2).ToString

            End If
            dgdetails.Item(4, y).Value = dsMaster2.Tables(0).Rows(y).Item(3).ToString
            dgdetails.Item(5, y).Value = dsMaster2.Tables(0).Rows(y).Item(4).ToString
            dgdetails.Item(6, y).Value = dsMaster2.Tables(0).Rows(y).Item(5).ToString
            dgdetails.Item(7, y).Value = dsMaster2.Tables(0).Rows(y).Item(6).ToString

            ' The running total is rounded after every row. Two rows of 100.4 therefore give 100
            ' and then 200, where the unrounded 200.8 would round to 201.
            sum1 = Math.Round(sum1 + Val(dsMaster2.Tables(0).Rows(y).Item(4).ToString) + Val(dsMaster2.Tables(0).Rows(y).Item(4).ToString * (Val(dsMaster2.Tables(0).Rows(y).Item(5).ToString) / 100)), 0)

            dgdetails.Item(8, y).Value = dsMaster2.Tables(0).Rows(y).Item(7).ToString
            dgdetails.Item(9, y).Value = dsMaster2.Tables(0).Rows(y).Item(8).ToString
            dgdetails.Item(10, y).Value = dsMaster2.Tables(0).Rows(y).Item(9).ToString
            dgdetails.Item(11, y).Value = Math.Round(Val(dsMaster2.Tables(0).Rows(y).Item(4).ToString) + Val(dsMaster2.Tables(0).Rows(y).Item(4) * (Val(dsMaster2.Tables(0).Rows(y).Item(5).ToString) / 100)), 0)
        Next
        End If
        dgdetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        lm1.Text = "Total Amount (Incl. Tax)  " & sum1.ToString
        Label2.Text = "Total Instruments " & dgdetails.RowCount.ToString
        ' clubid is converted to int with nulls taken as 0, and mergegpid is set from the largest
        ' value stored for this eno.
        tempsql("select max(convert(int,isnull(clubid,'0'))) from feeduesM where eno='" & Replace(eno, "'", "''") & "'", "xy")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            mergegpid = dsMaster2.Tables(0).Rows(0).Item(0)
        Else
            ' When the max query returns no row, the grid's row count is used instead.
            mergegpid = dgdetails.RowCount


        End If
        MsgBox("Reloaded.")


    End Sub

End Class
