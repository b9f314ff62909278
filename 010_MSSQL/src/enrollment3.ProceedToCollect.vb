' Saves the dues in dgdetails to the database, then builds the dgdetails1 grid where the
' instruments for those dues are entered. Button6_Click drives the flow: it checks an optional fee
' plan, may call updatepaymentid, calls save, then recreates all thirteen dgdetails1 columns and
' fills one row per due, or one per ticked due on an optional plan. save writes only when the
' shared modified flag is 1 and then sets it to 0. Button6_Click fills the grid only when modified
' is 0 afterwards, so the grid is never built from unsaved edits. Both methods read dgdetails by
' fixed column positions 0 to 9.
Imports System.Data.SqlClient
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    Dim walletamount As Object
    Dim walletcode As Object
    ''' <summary>
    ''' Kept at class level and inserted again as the bank column on each Button6_Click after the
    ''' columns are cleared. Its items come from LoadTableServer over the banks table.
    ''' </summary>
    Dim c10 As New DataGridViewComboBoxColumn
    ''' <summary>
    ''' In this file ecount is only reset to -9, and exitsum totals the rounded fee plus tax of rows
    ''' whose refundable cell is non-empty.
    ''' </summary>
    Dim ecount As Object
    Dim exitsum As Object

    Private Sub save()
        ' Button6_Click shows Button7 again once save returns.
        Button7.Visible = False
        If modified = 1 Then

            dgdetails1.Columns.Clear()
            dgdetails1.Rows.Clear()
            ' Every feeduesM row for this eno is deleted first, so the loop rewrites the whole set
            ' from dgdetails rather than updating rows. Quotes in eno are doubled for the SQL
            ' literal.
            m1.tempsql("delete from feeduesM where eno='" & Replace(eno, "'", "''") & "'", "rst")

            ' Each row opens its own connection. If one row throws, the earlier rows stay written,
            ' the old set is already gone, and modified stays 1 because the reset below is
            ' skipped.
            For i = 0 To dgdetails.RowCount - 1
                Dim con As New SqlConnection(m1.CN3)
                Dim com As New SqlCommand
                com.CommandType = CommandType.StoredProcedure
                com.CommandText = "saveduesM"
                com.Connection = con
                ' Parameters map dgdetails columns by position: 8 club id, 1 fee category, 2
                ' favour, 3 due date, 4 mode, 5 amount, 6 st, 7 refundable, 9 split id. All are
                ' sent as VarChar.
                Dim p1 As New SqlClient.SqlParameter("@eno", SqlDbType.VarChar)
                com.Parameters.Clear()
                com.Parameters.Add(p1)
                p1.Value = eno
                Dim p10 As New SqlClient.SqlParameter("@clubid", SqlDbType.VarChar)
                com.Parameters.Add(p10)
                p10.Value = dgdetails.Item(8, i).Value
                Dim p2 As New SqlClient.SqlParameter("@feecategory", SqlDbType.VarChar)
                com.Parameters.Add(p2)
                p2.Value = dgdetails.Item(1, i).Value
                Dim p3 As New SqlClient.SqlParameter("@favour", SqlDbType.VarChar)
                com.Parameters.Add(p3)
                p3.Value = dgdetails.Item(2, i).Value
                Dim p4 As New SqlClient.SqlParameter("@duedate", SqlDbType.VarChar)
                com.Parameters.Add(p4)
                p4.Value = dgdetails.Item(3, i).Value
                Dim p5 As New SqlClient.SqlParameter("@mode", SqlDbType.VarChar)
                com.Parameters.Add(p5)
                p5.Value = dgdetails.Item(4, i).Value
                Dim p6 As New SqlClient.SqlParameter("@amt", SqlDbType.VarChar)
                com.Parameters.Add(p6)
                p6.Value = dgdetails.Item(5, i).Value
                Dim p7 As New SqlClient.SqlParameter("@st", SqlDbType.VarChar)
                com.Parameters.Add(p7)
                p7.Value = dgdetails.Item(6, i).Value
                Dim p8 As New SqlClient.SqlParameter("@refundable", SqlDbType.VarChar)
                com.Parameters.Add(p8)
                p8.Value = dgdetails.Item(7, i).Value
                Dim p9 As New SqlClient.SqlParameter("@splitid", SqlDbType.VarChar)
                com.Parameters.Add(p9)
                ' The split id goes as DBNull when the cell is Nothing, DBNull or an empty string,
                ' so a blank cell becomes SQL NULL rather than ''.
                If dgdetails.Item(9, i).Value IsNot Nothing AndAlso Not IsDBNull(dgdetails.Item(9, i).Value) Then


                    If dgdetails.Item(9, i).Value.ToString <> "" Then
                        p9.Value = dgdetails.Item(9, i).Value
                    Else
                        p9.Value = DBNull.Value
                    End If
                Else
                    p9.Value = DBNull.Value
                End If


                

                con.Open()
                ' Finally closes the connection even when saveduesM throws.
                Try
                    Dim exit1 As Object = com.ExecuteScalar
                Finally
                    con.Close()
                End Try


               
            Next
            ' Resetting the flag lets Button6_Click go on to fill dgdetails1.
            modified = 0
        ElseIf modified = 0 Then
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
       
        walletamount = 0
        walletcode = ""
        splitm.Optionalfeeplan = 0
        ' The next lines read the result of this query from modGlob.dsMaster2 table 0.
        m1.tempsql("select distinct tobecollected from feedetails where feeplancode='" & Replace(Label7.Text, "'", "''") & "'", "xx")
        If modGlob.dsMaster2.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(modGlob.dsMaster2.Tables(0).Rows(0).Item(0)) Then
                ' The comparison ignores case, and only the first returned row decides whether the
                ' plan is optional.
                If UCase(modGlob.dsMaster2.Tables(0).Rows(0).Item(0).ToString) = UCase("Optional") Then
                    splitm.Optionalfeeplan = 1

                    ' On an optional plan, each row with an empty refundable cell (column 7) must
                    ' be ticked in column 0. The first unticked one stops the click before
                    ' anything is saved.
                    For k = 0 To dgdetails.RowCount - 1
                        If dgdetails.Item(7, k).Value = "" Then
                            If dgdetails.Item(0, k).Value = True Then
                            Else
                                MsgBox("All non refundable instruments should be collected.")
                                Exit Sub
                            End If
                        End If
                    Next
                End If
            End If
        End If


        ' A value of -999 marks updatepaymentid as pending. Setting xit9 to 0 makes it run once
        ' per pending mark, and Button9 is shown.
        If xit9 = -999 Then
            updatepaymentid()
            xit9 = 0
            Button9.Visible = True
        End If
        ' save must run first: it clears dgdetails1 and sets modified to 0, which the fill below
        ' requires.
        save()
        Button7.Visible = True
        dgdetails1.Columns.Clear()
        dgdetails1.Rows.Clear()
        ecount = -9
        exitsum = 0
        ' The columns are created again on each click in a fixed order, because the fill below
        ' addresses cells by column index.
        Dim c1 As New DataGridViewTextBoxColumn
        c1.Name = "c1"
        c1.HeaderText = "S.No"
        dgdetails1.Columns.Insert(0, c1)
        ' The hidden first column receives dgdetails column 8, the value save sends as @clubid.
        dgdetails1.Columns(0).Visible = False
        Dim c2 As New DataGridViewTextBoxColumn
        c2.Name = "c2"
        c2.HeaderText = "Fee + Tax"
        dgdetails1.Columns.Insert(1, c2)
        dgdetails1.Columns(1).Width = 65
        dgdetails1.Columns(1).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        dgdetails1.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dim c3 As New DataGridViewTextBoxColumn
        c3.Name = "c3"
        c3.HeaderText = "Mode"
        dgdetails1.Columns.Insert(2, c3)
        dgdetails1.Columns(2).Width = 45
        dgdetails1.Columns(2).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        dgdetails1.Columns(2).DefaultCellStyle.ForeColor = Color.Red
        Dim c4 As New DataGridViewTextBoxColumn
        c4.Name = "c4"
        c4.HeaderText = "Due Date"
        dgdetails1.Columns.Insert(3, c4)
        dgdetails1.Columns(3).Width = 65
        dgdetails1.Columns(3).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        dgdetails1.Columns(3).DefaultCellStyle.ForeColor = Color.Red
        Dim c5 As New DataGridViewTextBoxColumn
        c5.Name = "c5"
        c5.HeaderText = "Favour"
        dgdetails1.Columns.Insert(4, c5)
        dgdetails1.Columns(4).Width = 65
        dgdetails1.Columns(4).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        dgdetails1.Columns(4).DefaultCellStyle.ForeColor = Color.Red
        Dim c6 As New DataGridViewTextBoxColumn
        c6.Name = "c6"
        c6.HeaderText = "Amt. on Ins."
        dgdetails1.Columns.Insert(5, c6)
        dgdetails1.Columns(5).Width = 75
        dgdetails1.Columns(5).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' The mode combo offers five choices, and each new row's cell gets the trimmed mode from
        ' column 2.
        Dim c7 As New DataGridViewComboBoxColumn
        c7.Name = "c7"
        c7.HeaderText = "Mode"
        dgdetails1.Columns.Insert(6, c7)
        c7.Items.Add("CDC")
        c7.Items.Add("DD")
        c7.Items.Add("NEFT")
        c7.Items.Add("PDC")
        c7.Items.Add("Wallet")
        dgdetails1.Columns(6).Width = 65
        dgdetails1.Columns(6).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' The header asks for ddMMyyyy, but nothing here fills or checks the value.
        Dim c8 As New DataGridViewTextBoxColumn
        c8.Name = "c8"
        c8.HeaderText = "Dated(ddMMyyyy)"

        dgdetails1.Columns.Insert(7, c8)
        dgdetails1.Columns(7).Width = 90
        dgdetails1.Columns(7).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim c9 As New DataGridViewTextBoxColumn
        c9.Name = "c9"
        c9.HeaderText = "Ins. No."

        dgdetails1.Columns.Insert(8, c9)
        dgdetails1.Columns(8).Width = 75
        dgdetails1.Columns(8).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        c10.Name = "c10"
        c10.HeaderText = "Drawn from"
        LoadTableServer("select bankname from banks", "ss", c10)
        dgdetails1.Columns.Insert(9, c10)
        dgdetails1.Columns(9).Width = 410
        dgdetails1.Columns(9).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        Dim c11 As New DataGridViewComboBoxColumn
        c11.Name = "c11"
        c11.HeaderText = "Clearing Type"
        dgdetails1.Columns.Insert(10, c11)
        c11.Items.Add("Local")
        c11.Items.Add("Outstation")
        dgdetails1.Columns(10).Width = 80
        dgdetails1.Columns(10).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        Dim c12 As New DataGridViewTextBoxColumn
        c12.Name = "c12"
        c12.HeaderText = "Instrument ID"
        dgdetails1.Columns.Insert(11, c12)
        ' The instrument id column is hidden and read-only, and this method leaves it empty.
        dgdetails1.Columns(11).ReadOnly = True
        dgdetails1.Columns(11).Width = 205
        dgdetails1.Columns(11).DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        dgdetails1.Columns(11).Visible = False

        Dim c13 As New DataGridViewTextBoxColumn
        c13.Name = "c13"
        c13.HeaderText = "Tax %"
        dgdetails1.Columns.Insert(12, c13)
        ' This hidden column keeps the row's tax percent from dgdetails column 6.
        dgdetails1.Columns(12).Visible = False


        ' When save did not reset modified, the grid stays empty and the user is told to save.
        If modified = 0 Then
            If splitm.Optionalfeeplan = 0 Then
                For i = 0 To dgdetails.RowCount - 1

                    ' Rows are added one at a time, so target row i matches source row i.
                    dgdetails1.RowCount = dgdetails1.RowCount + 1
                    dgdetails1.Item(0, i).Value = dgdetails.Item(8, i).Value
                    ' Fee plus tax is amt + amt * st / 100, rounded to whole units. For example,
                    ' 1000 at 18 gives 1180, and 250 at 5 gives 262.5, which Math.Round's default
                    ' to-even rounding makes 262. Val turns blank or non-numeric text into 0.
                    dgdetails1.Item(1, i).Value = Math.Round(Val(dgdetails.Item(5, i).Value) + Val(dgdetails.Item(5, i).Value) * Val(dgdetails.Item(6, i).Value) / 100, 0)
                    dgdetails1.Item(2, i).Value = dgdetails.Item(4, i).Value
                    ' A due date that is not a valid date is replaced by today's date as
                    ' yyyy-MM-dd.
                    If IsDate(dgdetails.Item(3, i).Value) <> True Then
                        dgdetails1.Item(3, i).Value = Convert.ToDateTime(Today()).ToString("yyyy-MM-dd")
                    Else
                        dgdetails1.Item(3, i).Value = dgdetails.Item(3, i).Value
                    End If
                    dgdetails1.Item(4, i).Value = dgdetails.Item(2, i).Value
                    ' Only rows with a non-empty refundable cell add to exitsum, using the same
                    ' rounded fee plus tax.
                    If dgdetails.Item(7, i).Value.ToString <> "" Then
                        exitsum = exitsum + Math.Round(Val(dgdetails.Item(5, i).Value) + Val(dgdetails.Item(5, i).Value) * Val(dgdetails.Item(6, i).Value) / 100, 0)
                    End If
                    ' Trimming lets the mode text match a combo item exactly.
                    dgdetails1.Item(6, i).Value = Microsoft.VisualBasic.Trim(dgdetails1.Item(2, i).Value)
                    dgdetails1.Item(10, i).Value = "Local"
                    dgdetails1.Item(12, i).Value = dgdetails.Item(6, i).Value
                Next
            Else
                ' h2 is a separate target index because unticked rows are skipped. For example,
                ' ticked source rows 0 and 2 land in rows 0 and 1.
                Dim h2 = 0
                For i = 0 To dgdetails.RowCount - 1
                    If dgdetails.Item(0, i).Value = True Then
                        dgdetails1.RowCount = dgdetails1.RowCount + 1

                        dgdetails1.Item(0, h2).Value = dgdetails.Item(8, i).Value

                        dgdetails1.Item(1, h2).Value = Math.Round(Val(dgdetails.Item(5, i).Value) + Val(dgdetails.Item(5, i).Value) * Val(dgdetails.Item(6, i).Value) / 100, 0)

                        dgdetails1.Item(2, h2).Value = dgdetails.Item(4, i).Value

                        If IsDate(dgdetails.Item(3, i).Value) <> True Then
                            dgdetails1.Item(3, h2).Value = Convert.ToDateTime(Today()).ToString("yyyy-MM-dd")
                        Else
                            dgdetails1.Item(3, h2).Value = dgdetails.Item(3, i).Value
                        End If

                        dgdetails1.Item(4, h2).Value = dgdetails.Item(2, i).Value

                        If dgdetails.Item(7, i).Value.ToString <> "" Then
                            exitsum = exitsum + Math.Round(Val(dgdetails.Item(5, i).Value) + Val(dgdetails.Item(5, i).Value) * Val(dgdetails.Item(6, i).Value) / 100, 0)
                        End If

                        dgdetails1.Item(6, h2).Value = Microsoft.VisualBasic.Trim(dgdetails1.Item(2, h2).Value)
                        dgdetails1.Item(10, h2).Value = "Local"

                        dgdetails1.Item(12, h2).Value = dgdetails.Item(6, i).Value

                        h2 = h2 + 1

                    End If


                Next
            End If
            ' Users can't add rows, and columns 0 to 4 are locked as copies of the dues, which
            ' leaves only the instrument columns editable.
            dgdetails1.AllowUserToAddRows = False

            dgdetails1.Columns(0).ReadOnly = True
            dgdetails1.Columns(1).ReadOnly = True
            dgdetails1.Columns(2).ReadOnly = True
            dgdetails1.Columns(3).ReadOnly = True
            dgdetails1.Columns(4).ReadOnly = True

        Else
            ' Button7 is hidden again, since no instrument rows were built.
            Button7.Visible = False
            MsgBox("Please save changes and try this option.")
        End If

    End Sub


End Class
