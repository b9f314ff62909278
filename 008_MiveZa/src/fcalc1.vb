' Builds and saves a fee-calculation sheet for the current registration, shown inside a panel of
' Eform1. On load the grid gets eleven fixed columns and is filled from one of four stored
' procedures, chosen by current_screen and TAB_option, and findtotal keeps the row-count and
' amount labels current. Button6 adds negative scholarship rows against matching fee heads.
' Button5 hands the grid and labels to a feecalc2 screen through dg, ls1 and ls2. Button4 checks
' TAB status, may save a header row, clears earlier dues with clearprevious, then writes each grid
' row and switches to feecalc3. Every method reads the grid by column position, so all of them
' depend on the column order set in loaddgschol.
Imports System.Data.SqlClient
Public Class fcalc1
    ''' <summary>
    ''' Starts True and is reset to True on each clearprevious call; only an error result from
    ''' sp_collection2 sets it False.
    ''' </summary>
    Private clearok As Boolean = True

    ''' <summary>
    ''' Recomputes both labels from scratch by adding column 5 (Fee) of every row, so negative
    ''' scholarship rows lower the total: fee rows of 10000 and 5000 plus a scholarship row of -2500
    ''' show "Total amount (WO tax) 12500".
    ''' </summary>
    Private Sub findtotal()
        Dim i As Integer = 0
        Dim totamt As Integer = 0
        For i = 0 To dgschol.Rows.Count - 1
            totamt = totamt + dgschol.Item(5, i).Value
        Next
        lstat1.Text = "Total rows " & dgschol.Rows.Count
        lstat2.Text = "Total amount (WO tax) " & totamt
    End Sub
    ''' <summary>
    ''' Clears rows, columns and any binding before recreating the columns, so calling it again
    ''' never stacks duplicate columns.
    ''' </summary>
    Private Sub loaddgschol()
        dgschol.Rows.Clear()
        dgschol.Columns.Clear()
        dgschol.DataSource = Nothing
        dgschol.Refresh()

        ' The indexes passed to Insert below are the positions every other method uses, e.g. 4
        ' Feehead, 5 Fee, 7 Refundable, 9 scholtype, 10 scholper.
        Dim dt As New DataTable
        Dim Favour As New DataGridViewTextBoxColumn
        Dim Category As New DataGridViewTextBoxColumn
        Dim Insdate As New DataGridViewTextBoxColumn
        Dim Mode As New DataGridViewTextBoxColumn
        Dim Feehead As New DataGridViewTextBoxColumn
        Dim Fee As New DataGridViewTextBoxColumn
        Dim Stax As New DataGridViewTextBoxColumn
        Dim Refundable As New DataGridViewTextBoxColumn
        Dim tobe As New DataGridViewTextBoxColumn
        Dim scholtype As New DataGridViewTextBoxColumn
        Dim scholper As New DataGridViewTextBoxColumn
        Favour.Name = "Favour"
        Favour.HeaderText = "Favour"
        dgschol.Columns.Insert(0, Favour)
        Category.Name = "Category"
        Category.HeaderText = "Category"
        dgschol.Columns.Insert(1, Category)
        Insdate.Name = "Insdate"
        Insdate.HeaderText = "Insdate"
        dgschol.Columns.Insert(2, Insdate)
        Mode.Name = "Mode"
        Mode.HeaderText = "Mode"
        dgschol.Columns.Insert(3, Mode)
        Feehead.Name = "Feehead"
        Feehead.HeaderText = "Feehead"
        dgschol.Columns.Insert(4, Feehead)
        Fee.Name = "Fee"
        Fee.HeaderText = "Fee"
        dgschol.Columns.Insert(5, Fee)
        Stax.Name = "stax"
        Stax.HeaderText = "stax"
        dgschol.Columns.Insert(6, Stax)
        Refundable.Name = "Refundable"
        Refundable.HeaderText = "Refundable"
        dgschol.Columns.Insert(7, Refundable)
        tobe.Name = "tobe"
        tobe.HeaderText = "tobe"
        dgschol.Columns.Insert(8, tobe)
        scholtype.Name = "scholtype"
        scholtype.HeaderText = "scholtype"
        dgschol.Columns.Insert(9, scholtype)
        scholper.Name = "scholper"
        scholper.HeaderText = "scholper"
        dgschol.Columns.Insert(10, scholper)
        ' In the EditPay screen the rows come from defaultclub2, keyed only by the registration
        ' number; TAB state and fee plan are not consulted.
        If current_screen = "EditPay" Then
            Dim params4(0) As SqlParameter
            params4(0) = New SqlParameter("@eno", SqlDbType.NVarChar, 50)
            params4(0).Direction = ParameterDirection.Input
            params4(0).Value = current_regno
            dt = enrcheck("defaultclub2", params4)
        Else
            ' This is only a warning: when the exception text names a TAB case but no usable TAB
            ' option is set, the message is shown and loading continues below.
            If InStr(e_exception, "TAB-C") > 0 Or InStr(e_exception, "TAB-OPR") > 0 Then
                If TAB_option = "" Or UCase(TAB_option) = "NO" Then
                    MsgBox("TAB Payment not found.")
                End If
            End If
            If Not TAB_option = "" Then 'TAB  validation fine 
                Dim params(1) As SqlParameter
                params(0) = New SqlParameter("@fpcode", SqlDbType.NVarChar, 1000)
                params(0).Direction = ParameterDirection.Input
                params(0).Value = current_feeplan
                params(1) = New SqlParameter("@tabcode", SqlDbType.NVarChar, 100)
                params(1).Direction = ParameterDirection.Input
                ' An "@" in TAB_option selects sp_feecalctab1 and is stripped before sending, so
                ' "@X" is sent as "X"; without it the option goes unchanged to sp_feecalctab.
                If InStr(TAB_option, "@") > 0 Then
                    params(1).Value = Replace(TAB_option, "@", "")
                    dt = enrcheck("sp_feecalctab1", params)

                Else
                    params(1).Value = TAB_option
                    dt = enrcheck("sp_feecalctab", params)
                End If
            Else
                ' With no TAB option the rows depend only on the fee plan, through sp_feecalc1.
                Dim params(0) As SqlParameter
                params(0) = New SqlParameter("@fpcode", SqlDbType.NVarChar, 1000)
                params(0).Direction = ParameterDirection.Input
                params(0).Value = current_feeplan
                dt = enrcheck("sp_feecalc1", params)
            End If
        End If
        ' A procedure reports failure as a first cell containing "Error"; that text is shown and
        ' the grid keeps only its empty columns.
        If dt.Rows.Count > 0 Then
            If InStr(dt.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt.Rows(0).Item(0).ToString)
                Exit Sub
            End If
            Dim outpararrayindex As Integer = 0
            Dim outcol As Integer = 0
            Dim rowIndex As Integer = -1
            ' Result columns are copied by position into grid columns of the same index, so the
            ' procedure's column order must match the order built above, with at most eleven
            ' columns.
            For outpararrayindex = 0 To dt.Rows.Count - 1
                dgschol.Rows.Add(1)
                rowIndex = rowIndex + 1
                For outcol = 0 To dt.Columns.Count - 1
                    dgschol.Item(outcol, rowIndex).Value = dt.Rows(outpararrayindex).Item(outcol).ToString
                    ' Runs once per copied cell; the labels end up showing the result of the last
                    ' call, made after the final cell is filled.
                    findtotal()
                Next
            Next
        End If
        ' Only the columns the result filled are locked, starting at 1; column 0 and any columns
        ' beyond dt.Columns.Count keep their default editable state.
        For i = 1 To dt.Columns.Count - 1
            dgschol.Columns(i).ReadOnly = True 'avoid modifications on the grid
        Next
        dgschol.Columns(0).ReadOnly = False 'edit fields for  balanceto be column
        ' Both buttons are enabled after any load that did not stop on an error, including one
        ' that returned no rows.
        Button4.Enabled = True
        Button5.Enabled = True
    End Sub

    ''' <summary>
    ''' Sizes four 5-pixel strips to the height and width of Eform1's SplitContainer1.Panel2: Panel1
    ''' and Panel3 as vertical edges, Panel2 and Panel4 as horizontal ones. Then it loads the grid.
    ''' </summary>
    Private Sub fcalc1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim x As Integer = Eform1.SplitContainer1.Panel2.Height
        Dim y As Integer = Eform1.SplitContainer1.Panel2.Width
        Dim pale As Color = Color.Gainsboro
        Dim topc = Color.FromArgb(206, 0, 0)
        Panel1.Size = New Size(5, x)
        Panel1.BackColor = pale
        Panel2.Size = New Size(y, 5)
        Panel2.BackColor = pale
        Panel3.Size = New Size(5, x)
        Panel3.BackColor = pale
        Panel4.Size = New Size(y, 5)
        Panel4.BackColor = pale


        Panel5.BackColor = Color.FromArgb(255, 255, 255)
        Panel5.ForeColor = Color.FromArgb(0, 0, 0)

        loaddgschol()
    End Sub

    ''' <summary>
    ''' Adds one scholarship row per matching fee row, using sp_getschols3 keyed by registration,
    ''' centre, program and the form date as yyyy-MM-dd.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click 'apply TAB
        Dim dtab As New DataTable
        Dim params(3) As SqlParameter
        params(0) = New SqlParameter("@regno", SqlDbType.VarChar, 25)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = current_regno
        params(1) = New SqlParameter("@dcentre", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = current_centre
        params(2) = New SqlParameter("@program", SqlDbType.VarChar, 25)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = current_program
        params(3) = New SqlParameter("@validtill", SqlDbType.VarChar, 10)
        params(3).Direction = ParameterDirection.Input
        params(3).Value = Convert.ToDateTime(current_formdate).ToString("yyyy-MM-dd")
        dtab = enrcheck("sp_getschols3", params)
        If dtab.Rows.Count > 0 Then
            If InStr(dtab.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dtab.Rows(0).Item(0).ToString)
                Exit Sub
            End If
            Dim sc As Integer = 0
            Dim outpararrayindex As Integer = 0
            Dim rowIndex As Integer = 0
            Dim feerow As Integer = 0
            ' New rows are appended starting at the current row count, so the fee rows keep their
            ' indexes while they are scanned; the inner For bound is fixed when each pass starts.
            rowIndex = dgschol.RowCount
            For outpararrayindex = 0 To dtab.Rows.Count - 1 'Test schol/favour
                For feerow = 0 To dgschol.RowCount - 1 'fee rows
                    ' A fee row matches when its Feehead equals column 3 of the scholarship row
                    ' and its Fee is non-zero; Val turns empty or non-numeric text into 0, so such
                    ' rows are skipped.
                    If dgschol.Item(4, feerow).Value.ToString = dtab.Rows(outpararrayindex).Item(3).ToString And Val(dgschol.Item(5, feerow).Value) <> 0 Then
                        dgschol.Rows.Insert(rowIndex, 1)
                        ' Copies columns 0 to ColumnCount-3, which is 0 to 8 with eleven columns;
                        ' columns 9 and 10 are written only inside the c = 5 branch.
                        For c As Integer = 0 To dgschol.ColumnCount - 3
                            If c = 5 Then
                                ' The amount is the negative percentage of the fee: a fee of 10000
                                ' with a percentage of 25 in column 4 gives -1 * (10000 * 0.25) =
                                ' -2500.
                                dgschol.Item(c, rowIndex).Value = -1 * (dgschol.Item(c, feerow).Value * (dtab.Rows(outpararrayindex).Item(4) / 100))
                                dgschol.Item(9, rowIndex).Value = " - Test schol"
                                dgschol.Item(10, rowIndex).Value = dtab.Rows(outpararrayindex).Item(4)
                                ' sc counts inserted rows, not scholarship records, so one
                                ' scholarship that matches two fee rows adds 2.
                                sc = sc + 1
                            Else
                                dgschol.Item(c, rowIndex).Value = dgschol.Item(c, feerow).Value
                            End If
                        Next
                        rowIndex = rowIndex + 1
                    End If
                Next
            Next
            ' Once at least one row is added, "TSA" is appended to enr_STATUS and the button is
            ' disabled, so the scholarship can't be applied twice from this screen.
            If sc > 0 Then
                enr_STATUS = enr_STATUS & "TSA"
                Button6.Enabled = False
            End If
            MsgBox("Schol applied for " & sc & " records.")
            findtotal()
        Else
            ' An empty result from sp_getschols3 leaves the grid unchanged.
            MsgBox("Test schol NA/expired.")

        End If
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Walks the host panel backwards so that removing a control does not shift the indexes
        ' still to be visited.
        For i As Integer = Eform1.SplitContainer2.Panel2.Controls.Count - 1 To 0 Step -1
            Dim c As Control = Eform1.SplitContainer2.Panel2.Controls(i)
            Eform1.SplitContainer2.Panel2.Controls.Remove(c)
            ' This form is detached but not disposed, because its grid and labels are handed on
            ' just below.
            If c IsNot Me Then c.Dispose()
        Next
        ' Points the shared dg, ls1 and ls2 at this form's grid and labels before feecalc2 is
        ' created and shown.
        dg = dgschol
        ls1 = lstat1
        ls2 = lstat2
        Dim FeeC2 As New feecalc2
        ' A Form can be added to a control collection only when TopLevel is False; it is then
        ' shown borderless, filling the panel.
        FeeC2.TopLevel = False
        Eform1.SplitContainer2.Panel2.Controls.Add(FeeC2)
        FeeC2.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        FeeC2.Dock = DockStyle.Fill
        FeeC2.Show()

    End Sub

    ''' <summary>
    ''' Saves in a fixed order: TAB check, a header save when way is "Fee", clearing of earlier
    ''' dues, one insert per grid row, and finally feecalc3 replaces this screen.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim dtex As New DataTable
        Dim res As String = ""
        Dim params4(2) As SqlParameter
        params4(0) = New SqlParameter("@centre", SqlDbType.VarChar, 10)
        params4(0).Direction = ParameterDirection.Input
        params4(0).Value = current_centre
        params4(1) = New SqlParameter("@say", SqlDbType.VarChar, 10)
        params4(1).Direction = ParameterDirection.Input
        params4(1).Value = current_say
        params4(2) = New SqlParameter("@program", SqlDbType.VarChar, 10)
        params4(2).Direction = ParameterDirection.Input
        params4(2).Value = current_program

        dtex = enrcheck2("sp_tabexception", params4)
        ' A "Yes" from sp_tabexception skips the whole TAB payment check below.
        If dtex.Rows(0).Item(0).ToString = "Yes" Then
            res = "Yes"
        End If
        If Not res = "Yes" Then
            'getting tab payment
            Dim prms(2) As SqlParameter
            prms(0) = New SqlParameter("@regno", SqlDbType.NVarChar, 25)
            prms(0).Direction = ParameterDirection.Input
            prms(0).Value = current_regno
            prms(1) = New SqlParameter("@centre", SqlDbType.NVarChar, 20)
            prms(1).Direction = ParameterDirection.Input
            prms(1).Value = current_centre
            prms(2) = New SqlParameter("@say", SqlDbType.Int)
            prms(2).Direction = ParameterDirection.Input
            prms(2).Value = current_say
            Dim dtcheck1 As New DataTable
            dtcheck1 = enrcheck2("sp_checktabN2", prms)
            If dtcheck1.Rows.Count > 0 Then
                ' "TAB Payment not found" stops the save, "No TAB" continues silently, and any
                ' other text is shown before the save continues.
                Select Case dtcheck1.Rows(0).Item(0).ToString
                    Case "TAB Payment not found"
                        MsgBox("TAB payment not received, Can't prepare Feecalc sheet")
                        Exit Sub
                    Case "No TAB"

                    Case Else
                        If InStr(dtcheck1.Rows(0).Item(0).ToString, "@") > 0 Then
                            ' InStr is 1-based and Substring 0-based, so the "- 1" keeps the "@":
                            ' for "Paid@X" InStr gives 5 and Substring(4) returns "@X". The grid
                            ' is not reloaded, so the new value reaches only sp_insertfeecalctt.
                            TAB_option = dtcheck1.Rows(0).Item(0).ToString.Substring(InStr(dtcheck1.Rows(0).Item(0).ToString, "@") - 1)
                        End If
                        MsgBox(dtcheck1.Rows(0).Item(0).ToString)
                End Select
            Else
                ' With no result the TAB status is unknown, so the save stops here.
                MsgBox("Unable to decide TAB Status")
                Exit Sub
            End If
        End If
        ' Only the "Fee" way saves the header through sp_insertfeecalctt; other ways go straight
        ' to clearing and the row inserts.
        If way = "Fee" Then
            Dim params(9) As SqlParameter
            params(0) = New SqlParameter("@regno", SqlDbType.NVarChar, 25)
            params(0).Direction = ParameterDirection.Input
            params(0).Value = current_regno
            params(1) = New SqlParameter("@sc", SqlDbType.NVarChar, 10)
            params(1).Direction = ParameterDirection.Input
            params(1).Value = current_centre
            params(2) = New SqlParameter("@prog", SqlDbType.VarChar, 10)
            params(2).Direction = ParameterDirection.Input
            params(2).Value = current_program
            params(3) = New SqlParameter("@fpcode", SqlDbType.VarChar, 500)
            params(3).Direction = ParameterDirection.Input
            params(3).Value = current_feeplan
            params(4) = New SqlParameter("@uname", SqlDbType.VarChar, 10)
            params(4).Direction = ParameterDirection.Input
            params(4).Value = DEFAULTUSER
            params(5) = New SqlParameter("@batch", SqlDbType.VarChar, 500)
            params(5).Direction = ParameterDirection.Input
            params(5).Value = current_batch
            params(6) = New SqlParameter("@frmdate", SqlDbType.VarChar, 10)
            params(6).Direction = ParameterDirection.Input
            params(6).Value = Convert.ToDateTime(current_formdate).ToString("yyyy-MM-dd")
            params(7) = New SqlParameter("@reason", SqlDbType.VarChar, 500)
            params(7).Direction = ParameterDirection.Input
            params(7).Value = e_exception
            params(8) = New SqlParameter("@say", SqlDbType.VarChar, 10)
            params(8).Direction = ParameterDirection.Input
            params(8).Value = current_say
            params(9) = New SqlParameter("@taboption", SqlDbType.VarChar, 50)
            params(9).Direction = ParameterDirection.Input
            params(9).Value = TAB_option

            Dim dtins As New DataTable
            dtins = enrcheck("sp_insertfeecalctt", params)
            If dtins.Rows.Count > 0 Then
                If InStr(dtins.Rows(0).Item(0).ToString, "Error") > 0 Then
                    MsgBox("Error in saving feecalculation table data.")
                    Exit Sub
                End If
            End If
        End If
        ' sp_collection2 must run before the per-row inserts below. An error inside clearprevious
        ' is shown and stops the save.
        clearprevious()
        If Not clearok Then Exit Sub
        ' This blocks edits and repeat clicks while rows are saved. It is enabled again only when
        ' a row fails to save.
        Me.Enabled = False
        Dim outpararrayindex As Integer = 0
        Dim saverecs As Integer = 0
        ' Each grid row, including scholarship rows added by Button6, goes separately to
        ' sp_insertduesR in grid order.
        For outpararrayindex = 0 To dgschol.Rows.Count - 1
            Dim params28(10) As SqlParameter
            params28(0) = New SqlParameter("@regno", SqlDbType.VarChar, 25)
            params28(0).Direction = ParameterDirection.Input
            params28(0).Value = current_regno
            params28(1) = New SqlParameter("@scholtype", SqlDbType.VarChar, 500)
            params28(1).Direction = ParameterDirection.Input
            ' Columns 9, 10 and 7 are optional: an empty cell is sent as DBNull rather than as
            ' text.
            If dgschol.Item(9, outpararrayindex).Value = Nothing Then
                params28(1).Value = DBNull.Value
            Else
                params28(1).Value = dgschol.Item(9, outpararrayindex).Value
            End If
            params28(2) = New SqlParameter("@feehead", SqlDbType.VarChar, 15)
            params28(2).Direction = ParameterDirection.Input
            params28(2).Value = dgschol.Item(4, outpararrayindex).Value.ToString
            params28(3) = New SqlParameter("@amount", SqlDbType.BigInt)
            params28(3).Direction = ParameterDirection.Input
            ' Val reads the leading number of the text, so "-2500" becomes -2500 and an empty cell
            ' becomes 0, before the Int64 conversion for the BigInt parameter.
            params28(3).Value = Convert.ToInt64(Val(dgschol.Item(5, outpararrayindex).Value))
            params28(4) = New SqlParameter("@strate", SqlDbType.Decimal, 15, 2)
            params28(4).Direction = ParameterDirection.Input
            params28(4).Value = Convert.ToDecimal(Val(dgschol.Item(6, outpararrayindex).Value))
            params28(5) = New SqlParameter("@insdate", SqlDbType.VarChar, 50)
            params28(5).Direction = ParameterDirection.Input
            params28(5).Value = dgschol.Item(2, outpararrayindex).Value.ToString
            params28(6) = New SqlParameter("@mode", SqlDbType.VarChar, 15)
            params28(6).Direction = ParameterDirection.Input
            params28(6).Value = dgschol.Item(3, outpararrayindex).Value.ToString
            params28(7) = New SqlParameter("@feecategory", SqlDbType.VarChar, 500)
            params28(7).Direction = ParameterDirection.Input
            params28(7).Value = dgschol.Item(1, outpararrayindex).Value.ToString
            params28(8) = New SqlParameter("@scholper", SqlDbType.Decimal)
            params28(8).Direction = ParameterDirection.Input
            If dgschol.Item(10, outpararrayindex).Value = Nothing Then
                params28(8).Value = DBNull.Value
            Else
                params28(8).Value = dgschol.Item(10, outpararrayindex).Value
            End If
            params28(9) = New SqlParameter("@favour", SqlDbType.VarChar, 1000)
            params28(9).Direction = ParameterDirection.Input
            params28(9).Value = dgschol.Item(0, outpararrayindex).Value.ToString
            params28(10) = New SqlParameter("@refundable", SqlDbType.VarChar, 15)
            params28(10).Direction = ParameterDirection.Input
            If dgschol.Item(7, outpararrayindex).Value = Nothing Then
                params28(10).Value = DBNull.Value
            Else
                ' A refundable value must parse as a date; it is sent again as yyyy-MM-dd text.
                params28(10).Value = Convert.ToDateTime(dgschol.Item(7, outpararrayindex).Value.ToString).ToString("yyyy-MM-dd")
            End If
            Dim dtins As New DataTable
            dtins = enrcheck("sp_insertduesR", params28)
            ' saverecs counts only rows whose call returned a result without "Error"; a call
            ' returning no rows is not counted and does not stop the loop, and rows sent before a
            ' failing one are not undone here.
            If dtins.Rows.Count > 0 Then
                If InStr(dtins.Rows(0).Item(0).ToString, "Error") > 0 Then
                    MsgBox(dtins.Rows(0).Item(0).ToString)
                    Me.Enabled = True
                    Exit Sub
                End If
                saverecs = saverecs + 1
            End If
        Next
        ' After a full save the form stays disabled; feecalc3 is hosted in the same panel and dg1
        ' is pointed at its grid.
        MsgBox("Saved " & saverecs & " records")
        clearpanel22()
        Dim FeeC3 As New feecalc3
        FeeC3.TopLevel = False
        Eform1.SplitContainer2.Panel2.Controls.Add(FeeC3)
        FeeC3.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        FeeC3.Dock = DockStyle.Fill
        FeeC3.Show()
        dg1 = FeeC3.dgschol

    End Sub
    ''' <summary>
    ''' Runs sp_collection2 for the current registration number and reports the outcome only through
    ''' clearok, which Button4_Click checks right after.
    ''' </summary>
    Private Sub clearprevious()
        Dim dtins As New DataTable
        clearok = True
        Dim params(0) As SqlParameter
        params(0) = New SqlParameter("@eno", SqlDbType.VarChar, 25)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = current_regno
        dtins = enrcheck("sp_collection2", params)
        If dtins.Rows.Count > 0 Then
            If InStr(dtins.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dtins.Rows(0).Item(0).ToString)
                clearok = False
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

End Class
