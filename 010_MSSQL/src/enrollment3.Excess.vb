' Records an excess payment against one fee instrument of the enrollment in eno, then shows that
' student's outstanding dues in the dgdetails grid. dgdetailsref fills the grid from feeduesM and
' leaves column 0 editable so a row can be ticked. Button8_Click needs exactly one ticked row: it
' passes that row's index to excess2admin, then refills the grid from feeduesN. excess2admin sends
' the ticked row's cells and a typed amount to the insertduesm stored procedure. Both grid loaders
' share sum1, eno, dsMaster2 and tempsql.
Imports System.Data.SqlClient
Imports MSSQL.m1
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' modified is set and Button7 hidden before any check, so both change even when the selection
    ''' is rejected.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        modified = 1
        Button7.Visible = False
        Dim i, j As Object
        j = 0
        ' Counts ticked rows in checkbox column 0. Any count other than one, including none, stops
        ' with a message.
        For i = 0 To dgdetails.Rows.Count - 1
            If dgdetails.Item(0, i).Value = True Then
                j = j + 1
            End If
        Next
        If j <> 1 Then
            MsgBox("Please select only one instrument in which amount is more.")
        Else
            For i = 0 To dgdetails.Rows.Count - 1
                If dgdetails.Item(0, i).Value = True Then
                    ' The return value is not checked, so the grid below is reloaded even if the
                    ' amount prompt was cancelled or the procedure call failed.
                    excess2admin(i)
                    Dim k As Object
                    Dim sql9 As Object
                    sum1 = 0
                    ' Groups the dues per instrument and keeps only rows with rstatus 1 and a
                    ' positive total. Apostrophes in eno are doubled so they cannot end the SQL
                    ' string literal. The column order here fixes the Item(n) indexes read below.
                    sql9 = "select  feecategory,favour ,duedate,mode,sum(amt) as Fee,st,refundable,clubid,splitid,rstatus from feeduesN where eno='" & Replace(eno, "'", "''") & "' and rstatus=1 group by duedate,eno,feecategory,favour,mode,st,refundable,clubid,splitid,rstatus having sum(amt)>0"
                    tempsql(sql9, "tt")
                    ' With no rows returned, the old grid rows stay, but the labels below are
                    ' still rewritten, with sum1 at 0.
                    If dsMaster2.Tables(0).Rows.Count > 0 Then
                        dgdetails.RowCount = dsMaster2.Tables(0).Rows.Count
                        For k = 0 To dsMaster2.Tables(0).Rows.Count - 1
                            dgdetails.Item(1, k).Value = dsMaster2.Tables(0).Rows(k).Item(0).ToString
                            dgdetails.Item(2, k).Value = dsMaster2.Tables(0).Rows(k).Item(1).ToString
                            ' A due date that does not parse, such as the On Admission text that
                            ' excess2admin can store, is shown as today's date in yyyy-MM-dd form.
                            If IsDate(dsMaster2.Tables(0).Rows(k).Item(2).ToString) = False Then
                                dgdetails.Item(3, k).Value = Convert.ToDateTime(Today).ToString("yyyy-MM-dd")
                            Else
                                dgdetails.Item(3, k).Value = dsMaster2.Tables(0).Rows(k).Item(2).ToString
                            End If
                            dgdetails.Item(4, k).Value = dsMaster2.Tables(0).Rows(k).Item(3).ToString
                            dgdetails.Item(5, k).Value = dsMaster2.Tables(0).Rows(k).Item(4).ToString
                            dgdetails.Item(6, k).Value = dsMaster2.Tables(0).Rows(k).Item(5).ToString
                            dgdetails.Item(7, k).Value = dsMaster2.Tables(0).Rows(k).Item(6).ToString
                            ' Adds the fee plus tax at the st rate, rounding the running total to
                            ' whole units at each step. A fee of 1000 with st 18 adds 1000 + 180 =
                            ' 1180.
                            sum1 = Math.Round(sum1 + Val(dsMaster2.Tables(0).Rows(k).Item(4).ToString) + Val(dsMaster2.Tables(0).Rows(k).Item(4).ToString * (dsMaster2.Tables(0).Rows(k).Item(5).ToString / 100)), 0)
                            dgdetails.Item(8, k).Value = dsMaster2.Tables(0).Rows(k).Item(7).ToString
                            dgdetails.Item(9, k).Value = dsMaster2.Tables(0).Rows(k).Item(8).ToString
                            dgdetails.Item(10, k).Value = dsMaster2.Tables(0).Rows(k).Item(9).ToString
                            ' Column 11 holds the same per-row amount including tax, rounded on
                            ' its own.
                            dgdetails.Item(11, k).Value = (System.Math.Round(Val(dsMaster2.Tables(0).Rows(k).Item(4).ToString) + Val(dsMaster2.Tables(0).Rows(k).Item(4) * (dsMaster2.Tables(0).Rows(k).Item(5) / 100)), 0))

                        Next
                    End If
                    dgdetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                    lm1.Text = "Total Amount (Incl. Tax) " & sum1.ToString
                    Label2.Text = "Total Instruments " & dgdetails.RowCount.ToString
                    ' Only the first ticked row is handled; the count check above allows just one.
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills the grid from feeduesM with the same columns and totals as Button8_Click. Column 0
    ''' stays editable for ticking a row, every other column is read-only, and the user cannot add
    ''' rows.
    ''' </summary>
    Private Sub dgdetailsref()
        dgdetails.Rows.Clear()
        Dim i As Object
        For i = 1 To dgdetails.Columns.Count - 1
            dgdetails.Columns.Item(i).Readonly = True
        Next
        '*********amt dd received
        dgdetails.AllowUserToAddRows = False
        Dim sql9 As Object
        sum1 = 0
        sql9 = "select  feecategory,favour ,duedate,mode,sum(amt) as Fee,st,refundable,clubid,splitid,rstatus from feeduesM where eno='" & Replace(eno, "'", "''") & "' and rstatus=1 group by duedate,eno,feecategory,favour,mode,st,refundable,clubid,splitid,rstatus having sum(amt)>0"
        tempsql(sql9, "tt")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            dgdetails.RowCount = dsMaster2.Tables(0).Rows.Count
            For i = 0 To dsMaster2.Tables(0).Rows.Count - 1
                dgdetails.Item(1, i).Value = dsMaster2.Tables(0).Rows(i).Item(0).ToString
                dgdetails.Item(2, i).Value = dsMaster2.Tables(0).Rows(i).Item(1).ToString
                If IsDate(dsMaster2.Tables(0).Rows(i).Item(2).ToString) = False Then
                    dgdetails.Item(3, i).Value = Convert.ToDateTime(Today).ToString("yyyy-MM-dd")
                Else
                    dgdetails.Item(3, i).Value = dsMaster2.Tables(0).Rows(i).Item(2).ToString
                End If
                dgdetails.Item(4, i).Value = dsMaster2.Tables(0).Rows(i).Item(3).ToString
                dgdetails.Item(5, i).Value = dsMaster2.Tables(0).Rows(i).Item(4).ToString
                dgdetails.Item(6, i).Value = dsMaster2.Tables(0).Rows(i).Item(5).ToString
                dgdetails.Item(7, i).Value = dsMaster2.Tables(0).Rows(i).Item(6).ToString
                ' Math.Round rounds halves to the even number, so a running total of 25.5 becomes
                ' 26 and 26.5 also becomes 26.
                sum1 = Math.Round(sum1 + Val(dsMaster2.Tables(0).Rows(i).Item(4).ToString) + Val(dsMaster2.Tables(0).Rows(i).Item(4).ToString * (dsMaster2.Tables(0).Rows(i).Item(5).ToString / 100)), 0)
                dgdetails.Item(8, i).Value = dsMaster2.Tables(0).Rows(i).Item(7).ToString
                dgdetails.Item(9, i).Value = dsMaster2.Tables(0).Rows(i).Item(8).ToString
                dgdetails.Item(10, i).Value = dsMaster2.Tables(0).Rows(i).Item(9).ToString
                dgdetails.Item(11, i).Value = (System.Math.Round(Val(dsMaster2.Tables(0).Rows(i).Item(4).ToString) + Val(dsMaster2.Tables(0).Rows(i).Item(4).ToString * (dsMaster2.Tables(0).Rows(i).Item(5).ToString / 100)), 0))

            Next
        End If
        dgdetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        lm1.Text = "Total Amount (Incl. Tax) " & sum1.ToString
        Label2.Text = "Total Instruments " & dgdetails.RowCount.ToString
    End Sub
    ''' <summary>
    ''' Inserts one excess-payment dues row for grid row i through insertduesm. It returns the
    ''' procedure's scalar result read with Val. It returns 0 when the connection test fails, when
    ''' the amount prompt is cancelled, or when the procedure call throws.
    ''' </summary>
    Private Function excess2admin(ByVal i As Object) As Integer
        Dim qnty As Object

        qnty = 0
        ' An open and close here checks that the server is reachable before the user is asked for
        ' an amount. A failure ends the function with a message.
        Dim conn1 As New SqlClient.SqlConnection(CN3)
        Try : conn1.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please try again.") : Exit Function
        End Try
        conn1.Close()
        Dim conn As New SqlClient.SqlConnection(CN3)
        Dim cmd As New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()
        cmd.CommandText = "insertduesm"
        'PRIMARY KEY
        Dim p3 As Object
        p3 = New SqlParameter("@eno ", SqlDbType.VarChar)
        cmd.Parameters.Add(p3)
        p3.Value = eno

        'NULLABLE
        p3 = New SqlParameter("@scholtype ", SqlDbType.VarChar)
        cmd.Parameters.Add(p3)
        p3.Value = "Excess Payment"

        'NULLABLE
        p3 = New SqlParameter("@feehead", SqlDbType.VarChar)
        cmd.Parameters.Add(p3)
        ' The fee head comes from the favour text in column 2: a value containing Book gives BS,
        ' and any other value gives TF.
        If InStr(dgdetails.Item(2, i).Value, "Book") > 0 Then
            p3.Value = "BS"
        Else
            p3.Value = "TF"
        End If

        'PRIMARY KEY
        p3 = New SqlParameter("@amt", SqlDbType.Int)
        cmd.Parameters.Add(p3)
        ' A cancelled or empty entry records nothing. Val turns a non-numeric entry into 0, and
        ' "12abc" into 12. That value is sent as the amount.
        Dim amtText As String = InputBox("Enter the Amount.", "Please enter the Amount", 0)
        If amtText = "" Then Exit Function
        p3.Value = Val(amtText)

        'NULLABLE
        p3 = New SqlParameter("@st ", SqlDbType.Decimal)
        cmd.Parameters.Add(p3)
        p3.Value = dgdetails.Item(6, i).Value


        'PRIMARY KEY
        p3 = New SqlParameter("@duedate", SqlDbType.VarChar)
        cmd.Parameters.Add(p3)
        ' Instruments with mode DD are recorded against the due date text On Admission instead of
        ' the grid's date.
        If dgdetails.Item(4, i).Value = "DD" Then
            p3.Value = "On Admission"
        Else
            p3.Value = dgdetails.Item(3, i).Value
        End If

        'NULLABLE
        p3 = New SqlParameter("@mode", SqlDbType.VarChar)
        cmd.Parameters.Add(p3)
        p3.Value = dgdetails.Item(4, i).Value

        'NULLABLE
        p3 = New SqlParameter("@feecategory ", SqlDbType.VarChar)
        cmd.Parameters.Add(p3)
        p3.Value = dgdetails.Item(1, i).Value

        'NULLABLE
        p3 = New SqlParameter("@favour ", SqlDbType.VarChar)
        cmd.Parameters.Add(p3)
        p3.Value = dgdetails.Item(2, i).Value
        'NULLABLE
        p3 = New SqlParameter("@refundable ", SqlDbType.VarChar)
        cmd.Parameters.Add(p3)
        ' A blank refundable cell is sent as database NULL rather than as an empty string.
        If Trim(dgdetails.Item(7, i).Value.ToString) = "" Then
            p3.Value = System.DBNull.Value
        Else
            p3.Value = dgdetails.Item(7, i).Value
        End If
        Dim str As String
        Try
            cmd.Connection = conn
            conn.Open()
            ' Whatever the Select Case below matches, Val(str) is added to qnty, so a scalar
            ' result of 1 makes the function return 1.
            str = cmd.ExecuteScalar

            Select Case str
                Case 0
                    Exit Select
                Case 1
                    Exit Select
                Case Else
            End Select
            qnty = qnty + Val(str)
            conn.Close()

        Catch ex As Exception
            qnty = qnty + 31  'if another user is already commiting similar bill transactions
            If conn.State = ConnectionState.Open Then conn.Close()
            ' The jump to err skips the assignment to excess2admin, so this path returns 0, not
            ' 31.
            GoTo err

        End Try
        excess2admin = qnty
err:
    End Function
End Class
