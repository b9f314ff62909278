' Rebuilds an enrollment's working fee-due rows in feeduesN from feedues, then lists the grouped
' rows of feeduesM in a grid with a total including tax. The load handler reads the enrollment
' number from Label6 and branches on the shared flags xit, cdues and clearhold to choose which
' rows are copied and which stored procedure runs. When receipted payments already exist, it shows
' those payments and the grouped dues in disabled grids and returns before any rebuild. The merge
' button calls mergeins, clears every ticked row and then calls refreshdg.
Imports System.data
Imports System.data.sqlclient
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The main grid. Load inserts twelve columns at fixed positions, and the handlers below
    ''' address cells by those indexes: 0 is the Select tick box and 10 is the hidden rstatus.
    ''' </summary>
    Friend WithEvents dgdetails As System.Windows.Forms.DataGridView
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lm1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Filled only in the receipted-payments case, with those payment rows.
    ''' </summary>
    Friend WithEvents dgdetails1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents feeheadsdg As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Receives DEFAULTRCCODE at load, or "99" when that value is empty.
    ''' </summary>
    Friend WithEvents cc As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button

    ''' <summary>
    ''' sum1 is the running total shown in lm1, and mergegpid is the highest clubid found for the
    ''' enrollment. xit9 becomes -999 only when load took the xit = -999 path.
    ''' </summary>
    Dim xit9, sum1, splitgpid, mergegpid As Object
    Dim eno As String
    
    ''' <summary>
    ''' Set to 1 by the merge button. Both flags are reset to 0 on each load.
    ''' </summary>
    Dim modified As Integer
    Dim saved As Integer

    Private Sub enrollment3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Button7.Visible = False
        xit9 = 0
        modified = 0
        saved = 0
        eno = Trim(Label6.Text)
        ' Single quotes are doubled because the number is concatenated into SQL string literals.
        ' The unescaped eno is still used for the stored-procedure parameter.
        Dim enoSql As String = Replace(eno, "'", "''")

        ' Takes precedence over every other branch. It replaces all of feeduesN from feedues and
        ' resets xit to 0, so a later load follows the normal path.
        If xit = -999 Then
            tempsql("Delete from feeduesn where eno='" + enoSql + "'", "xy")
            tempsql("insert into feeduesN(eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus) select eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus from feedues where eno='" & enoSql & "'", "xy")
            Button7.Visible = False
            xit = 0
            xit9 = -999
            ' back and l1 mark the same spot, so this jumps straight to the stored-procedure call.
            GoTo back
        End If

        ' At least one payment with a non-empty receiptno switches the form into a view-only mode.
        If cdues = 0 And clearhold = 0 Then
            enrollment.ENO = eno
            tempsql("Select count(*) from payments where enrollmentno='" + enoSql + "' and isnull(receiptno,'')<>''", "wej")
            If Val(dsMaster2.Tables(0).Rows(0)(0).ToString) > 0 Then
                Button7.Visible = False
                dgdetails.Enabled = False
                Panel7.Enabled = False
                Button9.Visible = True
                viewTableMaster("select * from payments where enrollmentno='" & enoSql & "' and isnull(receiptno,'')<>''", "sa", dgdetails1)
                viewTableMaster("select * from feeduesm where eno='" & enoSql & "'", "sa", dgdetails)
                ' Returning here skips building the columns, the procedure call and the total
                ' labels.
                Return

            End If
        End If

        ' cdues = 1 wins over xit = 3. Existing rows are kept but marked rstatus = 0, and only
        ' rows with a non-empty refundable are appended.
        If cdues = 1 And xit = 3 Then
            tempsql("Update feeduesn set rstatus=0 where eno='" + enoSql + "'", "xy")
            tempsql("Update feeduesm set rstatus=0 where eno='" + enoSql + "'", "xy")
            tempsql("insert into feeduesN(eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus) select eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus from feedues where eno='" & enoSql & "' and isnull(refundable,'')<>''", "xy")
            GoTo l1
        End If


        ' Reached only when cdues is not 1. Replaces feeduesN with the rows whose refundable is
        ' empty or null.
        If xit = 3 Then
            tempsql("Delete from feeduesn where eno='" + enoSql + "'", "xy")
            tempsql("insert into feeduesN(eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus) select eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus from feedues where eno='" & enoSql & "' and isnull(refundable,'')=''", "xy")
            GoTo l1
        End If

        
        ' Same effect as the cdues = 1 and xit = 3 case, for any other xit.
        If cdues = 1 Then
            tempsql("Update feeduesn set rstatus=0 where eno='" + enoSql + "'", "xy")
            tempsql("Update feeduesm set rstatus=0 where eno='" + enoSql + "'", "xy")
            tempsql("insert into feeduesN(eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus) select eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus from feedues where eno='" & enoSql & "' and isnull(refundable,'')<>''", "xy")
            GoTo l1
        End If

        ' Default path when no flag matched: feeduesN becomes a full copy of the enrollment's
        ' feedues rows.
        tempsql("Delete from feeduesn where eno='" + enoSql + "'", "xy")
        tempsql("insert into feeduesN(eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus) select eno,scholtype,feehead,amt,st,duedate,mode,feecategory,scholper,favour,refundable,duestatus from feedues where eno='" & enoSql & "'", "xy")
back:
l1:

        Dim oCMD As SqlClient.SqlCommand
        Dim param1 As Object
        Dim oCon As New SqlClient.SqlConnection(CN3)

        oCMD = New SqlClient.SqlCommand
        With oCMD
            .CommandType = CommandType.StoredProcedure
            ' defaultclub1 serves the cdues and xit = 3 paths, and defaultclub serves the
            ' full-copy paths. This includes xit = -999 unless cdues is 1.
            If cdues = 1 Or xit = 3 Then
                .CommandText = "defaultclub1"
            Else
                .CommandText = "defaultclub"
            End If
            .Connection = oCon
        End With

        param1 = New SqlClient.SqlParameter("@eno", SqlDbType.VarChar)
        oCMD.Parameters.Clear()
        oCMD.Parameters.Add(param1)
        param1.Value = eno


        Dim rccode As Object
        oCon.Open()
        Try
            ' The Finally closes the connection even if the procedure fails. The exception then
            ' leaves the load handler, so no columns are built.
            rccode = oCMD.ExecuteScalar
        Finally
            oCon.Close()
            oCMD.Dispose()
        End Try
        If DEFAULTRCCODE = "" Then
            cc.Text = "99"
        Else
            cc.Text = DEFAULTRCCODE
        End If

        Me.splitgpid = 0
        Me.mergegpid = 0
        Dim c1 As New DataGridViewCheckBoxColumn
        c1.Name = "c1"
        c1.HeaderText = "Select"
        ' Each column is inserted at an explicit index so that the numeric cell indexes used later
        ' match these headers.
        Me.dgdetails.Columns.Insert(0, c1)

        Dim c2 As New DataGridViewTextBoxColumn
        c2.Name = "c2"
        c2.HeaderText = "Fee Category"
        Me.dgdetails.Columns.Insert(1, c2)

        Dim c3 As New DataGridViewTextBoxColumn
        c3.Name = "c3"
        c3.HeaderText = "Favour of"
        Me.dgdetails.Columns.Insert(2, c3)

        Dim c4 As New DataGridViewTextBoxColumn
        c4.Name = "c4"
        c4.HeaderText = "Due Date"
        Me.dgdetails.Columns.Insert(3, c4)

        Dim c5 As New DataGridViewTextBoxColumn
        c5.Name = "c5"
        c5.HeaderText = "Mode"
        Me.dgdetails.Columns.Insert(4, c5)

        Dim c6 As New DataGridViewTextBoxColumn
        c6.Name = "c6"
        c6.HeaderText = "Fee"
        Me.dgdetails.Columns.Insert(5, c6)

        Dim c7 As New DataGridViewTextBoxColumn
        c7.Name = "c7"
        c7.HeaderText = "Tax %"
        Me.dgdetails.Columns.Insert(6, c7)

        Dim c8 As New DataGridViewTextBoxColumn
        c8.Name = "c8"
        c8.HeaderText = "Refundable"
        Me.dgdetails.Columns.Insert(7, c8)

        Dim cnv1 As New DataGridViewTextBoxColumn
        cnv1.Name = "cnv1"
        cnv1.HeaderText = "Clubid"
        Me.dgdetails.Columns.Insert(8, cnv1)

        Dim cnv2 As New DataGridViewTextBoxColumn
        cnv2.Name = "cnv2"
        cnv2.HeaderText = "splitid"
        Me.dgdetails.Columns.Insert(9, cnv2)

        Dim cnv3 As New DataGridViewCheckBoxColumn
        cnv3.Name = "cnv3"
        cnv3.HeaderText = "rstatus"
        Me.dgdetails.Columns.Insert(10, cnv3)
        ' rstatus stays in the grid for cancelselected, but the user never sees it.
        Me.dgdetails.Columns(10).Visible = False


        Dim cnv4 As New DataGridViewTextBoxColumn
        cnv4.Name = "cnv4"
        cnv4.HeaderText = "Fee + Tax"
        Me.dgdetails.Columns.Insert(11, cnv4)

        ' Every column except the Select tick box is read-only, so the only edit a user can make
        ' is ticking rows.
        For i1 As Object = 1 To Me.dgdetails.Columns.Count - 1
            Me.dgdetails.Columns.Item(i1).Readonly = True

        Next i1
        Me.dgdetails.AllowUserToAddRows = False
        sum1 = 0

        Dim qu As Object
        ' Only rows with rstatus = 1 are listed. Rows that share due date, category, favour, mode,
        ' tax, refundable, clubid and splitid collapse into one line with summed amt. Groups whose
        ' sum is zero or less are dropped.
        qu = "select  feecategory,favour ,duedate,mode,sum(amt) as Fee,st,refundable,clubid,splitid,rstatus from feeduesM where eno='" & enoSql & "' and rstatus=1 group by duedate,eno,feecategory,favour,mode,st,refundable,clubid,splitid,rstatus having sum(amt)>0"
        tempsql(qu, "tt")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            Me.dgdetails.RowCount = dsMaster2.Tables(0).Rows.Count

            For i1 As Object = 0 To dsMaster2.Tables(0).Rows.Count() - 1
            Me.dgdetails.Item(1, i1).Value = dsMaster2.Tables(0).Rows(i1)(0).ToString

                Me.dgdetails.Item(2, i1).Value = dsMaster2.Tables(0).Rows(i1)(1).ToString
                ' A missing or unparseable due date is shown as the value of today, formatted
                ' yyyy-MM-dd.
                If Not IsDate(dsMaster2.Tables(0).Rows(i1)(2).ToString) Then
                Me.dgdetails.Item(3, i1).Value = Convert.ToDateTime(today).ToString("yyyy-MM-dd")
                Else
                    Me.dgdetails.Item(3, i1).Value = dsMaster2.Tables(0).Rows(i1)(2).ToString
                End If
                Me.dgdetails.Item(4, i1).Value = dsMaster2.Tables(0).Rows(i1)(3).ToString
                Me.dgdetails.Item(5, i1).Value = dsMaster2.Tables(0).Rows(i1)(4).ToString
                Me.dgdetails.Item(6, i1).Value = dsMaster2.Tables(0).Rows(i1)(5).ToString
                Me.dgdetails.Item(7, i1).Value = dsMaster2.Tables(0).Rows(i1)(6).ToString
                ' Rounding is applied to the running total after each row. For example, fee 1000
                ' at tax 18 adds 1180; a second row with fee 250.5 at tax 0 gives 1430.5, which
                ' Math.Round (round-half-to-even) makes 1430.
                sum1 = Math.Round(sum1 + Val(dsMaster2.Tables(0).Rows(i1)(4).ToString) + Val(dsMaster2.Tables(0).Rows(i1)(4).ToString * (dsMaster2.Tables(0).Rows(i1)(5).ToString / 100)), 0)
                Me.dgdetails.Item(8, i1).Value = dsMaster2.Tables(0).Rows(i1)(7).ToString
                Me.dgdetails.Item(9, i1).Value = dsMaster2.Tables(0).Rows(i1)(8).ToString
                Me.dgdetails.Item(10, i1).Value = dsMaster2.Tables(0).Rows(i1)(9).ToString
                ' Each row's Fee + Tax is rounded on its own, so this column is independent of
                ' sum1's running rounding.
                Me.dgdetails.Item(11, i1).Value = Math.Round(Val(dsMaster2.Tables(0).Rows(i1)(4).ToString) + Val(dsMaster2.Tables(0).Rows(i1)(4) * (dsMaster2.Tables(0).Rows(i1)(5) / 100)), 0)

            Next i1
        End If

        Me.dgdetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        Me.lm1.Text = "Total Amount (Incl. Tax) " + sum1.ToString
        ' Counts grid rows, meaning grouped lines, not underlying feeduesM records.
        Me.Label2.Text = "Total Instruments " + Me.dgdetails.RowCount.ToString


        ' Looks across all of the enrollment's feeduesM rows regardless of rstatus. A null clubid
        ' counts as 0.
        tempsql("select max(convert(int,isnull(clubid,'0'))) from feeduesM where eno='" & enoSql & "'", "xy")
        If dsMaster2.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(0)) Then
            mergegpid = dsMaster2.Tables(0).Rows(0).Item(0)
        Else
            ' The max is null only when the enrollment has no feeduesM rows. In that case the row
            ' count, which is then 0, is used.
            mergegpid = Me.dgdetails.RowCount
        End If

    End Sub

    ''' <summary>
    ''' Closes the form without writing anything further.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()

    End Sub

    ''' <summary>
    ''' Marks the form as modified and hides Button7 before attempting the merge.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        modified = 1
        Button7.Visible = False

        Dim i1 As Object
        Try
            mergeins()
        Catch ex As Exception
            MsgBox("Error in merge.")

            ' On any merge failure the user sees a message, and the ticks and the grid stay as
            ' they were.
            Exit Sub
        End Try
        For i1 = 0 To Me.dgdetails.RowCount - 1
            ' A Select cell that was never ticked holds Nothing, which compares as not True, so
            ' such rows are skipped.
            If Me.dgdetails.Item(0, i1).Value = True Then
                Me.dgdetails.Item(0, i1).Value = False


            End If
        Next i1
        ' Ticks are cleared before refreshdg runs.
        refreshdg()

    End Sub

    ''' <summary>
    ''' Unticks each selected row and sets its hidden rstatus cell (column 10) to True.
    ''' </summary>
    Private Sub cancelselected()
        Dim i1 As Object

        For i1 = 0 To Me.dgdetails.Rows.Count - 1
            If Me.dgdetails.Item(0, i1).Value = True Then
                Me.dgdetails.Item(0, i1).Value = False
                Me.dgdetails.Item(10, i1).Value = True
            End If
        Next i1

    End Sub

End Class
