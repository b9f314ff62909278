' Links bank statement lines to payment instruments held in SQL Server, using two grids on this
' form. LinkLabel2 fills the statement grid with unmatched lines, in a fixed column order that the
' click handler reads by index. Clicking the first column of a payments row links that instrument
' to the statement row held in statementrow. After confirmation, the handler either links the
' instrument afresh, refuses, or moves an existing link, writing to both paymentsdummyv and
' dbsstatement. Each handler shows a translucent maximized form while it works and closes it on
' its normal exit paths.
Imports System.Data.SqlClient

Partial Public Class Insupdate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index of the last payments-grid row clicked for linking, set in the click handler and
    ''' used to colour that row once the link is written.
    ''' </summary>
    Dim paymentrow

    ''' <summary>
    ''' Reads the statement grid by fixed positions: column 0 is the instrument number shown in the
    ''' prompt, column 3 is the credit amount that picks the direction, and column 11 is the slno.
    ''' The payments grid's column 10 supplies the instrumentid.
    ''' </summary>
    Private Sub dgpayments_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgpayments.CellContentClick
        Dim adapter As New SqlDataAdapter
        Dim da As New DataSet
        Dim cmd3, cmd4, cmd5, cmd6, ans1, ans2, ans As Object
        Dim cb As New SqlCommandBuilder
        Dim con As New SqlConnection
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.ConnectionString = My.Settings.sovereignConnectionString
        con.Open()

        ' Only clicks in the first column of a real data row do anything; a header click has
        ' RowIndex -1 and is ignored apart from opening and closing the connection.
        If e.ColumnIndex = 0 And e.RowIndex >= 0 And e.RowIndex < Me.dgpayments.Rows.Count Then
            ' The translucent, maximized form without a control box stays up during the linking
            ' work and is closed on each exit below.
            Dim theDialog As Form = New Form
            With theDialog
                .Size = New Size(500, 500)
                .Location = New Point(600, 100)
                .Name = "Sample2"
                .Text = "........................... ......... Linking Invoice Number "
                .StartPosition = FormStartPosition.CenterScreen
                .WindowState = FormWindowState.Maximized
                .ControlBox = False
                .Opacity = 0.5
                .Show()
            End With
            paymentrow = e.RowIndex
            ans = ""
            ans = MsgBox("Are you sure to link this with " & Me.dgstatement(0, statementrow).Value, MsgBoxStyle.YesNo, "Please confirm!!!!")
            If ans = MsgBoxResult.Yes Then

                ' Apostrophes in the instrumentid are doubled before being placed inside the
                ' quoted literal. The checks that follow read dsMaster2's first table as the
                ' result of this lookup, limited to rows whose rplgroup is null.
                tempsql("select status,debitlink,creditlink,returnremark,invoicenumber from paymentsdummyv where instrumentid='" & Replace("" & dgpayments(10, e.RowIndex).Value, "'", "''") & "' and rplgroup is null", "xaa")
                ' Exactly one row must come back. Zero rows, or two or more, both take the
                ' "replaced" path and exit after closing the overlay and the connection.
                If dsMaster2.Tables(0).Rows.Count = 1 Then
                Else
                    MsgBox("The instrument is replaced.")
                    theDialog.Close()
                    con.Close()
                    Exit Sub
                End If

                ' A fresh link needs status ACCOUNTED or DEPOSITED, with debitlink, creditlink and
                ' returnremark all null. A row whose links are null but which fails the status or
                ' returnremark test matches no branch, so nothing is written.
                If (dsMaster2.Tables(0).Rows(0).Item(0) = "ACCOUNTED" Or dsMaster2.Tables(0).Rows(0).Item(0) = "DEPOSITED") And (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(1))) And (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(2))) And (IsDBNull(dsMaster2.Tables(0).Rows(0).Item(3))) Then
                    Me.dgstatement.Rows(statementrow).DefaultCellStyle.BackColor = Color.Aqua
                    Me.dgpayments.Rows(paymentrow).DefaultCellStyle.BackColor = Color.Aqua

                    ' The direction comes from the statement's credit amount. For example, a
                    ' credit of 500 stores the statement slno in creditlink, while a credit of 0
                    ' or a negative value stores it in debitlink.
                    If Me.dgstatement(3, statementrow).Value > 0 Then
                        cmd3 = New SqlCommand("update paymentsdummyv set updatenow=1,status='DEPOSITEDST',creditlink=@link where instrumentid=@instrumentid", con)
                    Else
                        cmd3 = New SqlCommand("update paymentsdummyv set updatenow=1,status='DEPOSITEDST',debitlink=@link where instrumentid=@instrumentid", con)
                    End If
                    cmd3.Parameters.AddWithValue("@link", Me.dgstatement(11, statementrow).Value)
                    cmd3.Parameters.AddWithValue("@instrumentid", dgpayments(10, e.RowIndex).Value)
                    ' The adapter only holds the command; ExecuteNonQuery runs the update directly
                    ' on the open connection.
                    adapter.Dispose()
                    adapter = New SqlDataAdapter
                    adapter.InsertCommand = cmd3
                    adapter.InsertCommand.ExecuteNonQuery()

                    ' Marking the statement line 'Done' with a paymentlink takes it out of the
                    ' LinkLabel2 list, which shows only lines whose sovereignupdate is null.
                    cmd4 = New SqlCommand("update dbsstatement set sovereignupdate='Done',remarks=null,paymentlink=@paymentlink where slno=@slno", con)
                    cmd4.Parameters.AddWithValue("@paymentlink", dgpayments(10, e.RowIndex).Value)
                    cmd4.Parameters.AddWithValue("@slno", dgstatement(11, statementrow).Value)
                    adapter.Dispose()
                    adapter = New SqlDataAdapter
                    adapter.InsertCommand = cmd4
                    adapter.InsertCommand.ExecuteNonQuery()
                ElseIf (Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(1))) And (Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(2))) Then
                    MsgBox("The instrument is already linked with some other instrument. can not change it.", MsgBoxStyle.Critical, "D-Link for both Flags!!!")
                    theDialog.Close()
                    con.Close()
                    Exit Sub
                ElseIf (Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(1))) Or (Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(2))) Then
                    ans = MsgBox("The instrument is already linked with some other instrument. Do you want to change it?", MsgBoxStyle.YesNo, "D-Link Confirmation!!!")

                    If ans = MsgBoxResult.Yes Then

                        'DLinking
                        Dim oldslno As Object = If(IsDBNull(dsMaster2.Tables(0).Rows(0).Item(1)), dsMaster2.Tables(0).Rows(0).Item(2), dsMaster2.Tables(0).Rows(0).Item(1))

                        Me.dgstatement.Rows(statementrow).DefaultCellStyle.BackColor = Color.Aqua
                        Me.dgpayments.Rows(paymentrow).DefaultCellStyle.BackColor = Color.Aqua

                        ' The direction is chosen from the new statement line's credit amount, not
                        ' from which link column the old link used.
                        If Me.dgstatement(3, statementrow).Value > 0 Then
                            ''Reverse of the credit
                            Dim cmdlink1 As New SqlCommand("Select paymentlink from dbsstatement where slno=@slno", con)
                            ' The earlier statement row is found by the slno in whichever link column
                            ' is set, and its paymentlink names the instrument to unlink.
                            cmdlink1.Parameters.AddWithValue("@slno", oldslno)
                            ' If no statement row has oldslno, ExecuteScalar returns Nothing, and
                            ' the If operator passes the empty-string fallback in its place.
                            ans1 = cmdlink1.ExecuteScalar()
                            ' The previously linked instrument becomes DLINKED with both links
                            ' cleared. Its old statement line gets remarks 'Count x' and loses its
                            ' paymentlink, so it does not reappear in the 'Count 0' list either.
                            cmd3 = New SqlCommand("update paymentsdummyv set updatenow=1, status='DLINKED',debitlink=null,creditlink=null where instrumentid=@instrumentid", con)
                            cmd3.Parameters.AddWithValue("@instrumentid", If(ans1, ""))
                            cmd4 = New SqlCommand("update dbsstatement set remarks='Count x',sovereignupdate=null,paymentlink=null where slno=@slno", con)
                            cmd4.Parameters.AddWithValue("@slno", oldslno)

                            cmd5 = New SqlCommand("update paymentsdummyv set updatenow=1, status='DEPOSITEDST',creditlink=@link where instrumentid=@instrumentid", con)
                            cmd5.Parameters.AddWithValue("@link", Me.dgstatement(11, statementrow).Value)
                            cmd5.Parameters.AddWithValue("@instrumentid", dgpayments(10, e.RowIndex).Value)
                            cmd6 = New SqlCommand("update dbsstatement set remarks=null,sovereignupdate='Done',paymentlink=@paymentlink where slno=@slno", con)
                            cmd6.Parameters.AddWithValue("@paymentlink", dgpayments(10, e.RowIndex).Value)
                            cmd6.Parameters.AddWithValue("@slno", dgstatement(11, statementrow).Value)
                        Else
                            Dim cmdlink2 As New SqlCommand("Select paymentlink from dbsstatement where slno=@slno", con)
                            ' This mirrors the credit branch, but links the new row through
                            ' debitlink.
                            cmdlink2.Parameters.AddWithValue("@slno", oldslno)
                            ' Same lookup of the old line's paymentlink as in the credit branch.
                            ans2 = cmdlink2.ExecuteScalar()
                            cmd3 = New SqlCommand("update paymentsdummyv set updatenow=1,status='DLINKED',debitlink=null,creditlink=null where instrumentid=@instrumentid", con)
                            cmd3.Parameters.AddWithValue("@instrumentid", If(ans2, ""))
                            cmd4 = New SqlCommand("update dbsstatement set remarks='Count x',sovereignupdate=null,paymentlink=null where slno=@slno", con)
                            cmd4.Parameters.AddWithValue("@slno", oldslno)

                            cmd5 = New SqlCommand("update paymentsdummyv set updatenow=1, status='DEPOSITEDST',debitlink=@link where instrumentid=@instrumentid", con)
                            cmd5.Parameters.AddWithValue("@link", Me.dgstatement(11, statementrow).Value)
                            cmd5.Parameters.AddWithValue("@instrumentid", dgpayments(10, e.RowIndex).Value)
                            cmd6 = New SqlCommand("update dbsstatement set remarks=null,sovereignupdate='Done',paymentlink=@paymentlink where slno=@slno", con)
                            cmd6.Parameters.AddWithValue("@paymentlink", dgpayments(10, e.RowIndex).Value)
                            cmd6.Parameters.AddWithValue("@slno", dgstatement(11, statementrow).Value)
                        End If

                        ' The order of these commands matters: unlink the old instrument, reset
                        ' the old line, then link the new ones. If the clicked instrument is the
                        ' one being relinked, cmd3 clears its links first and cmd5 then sets the
                        ' new one. Running cmd5 first would leave the instrument with no link. The
                        ' same holds for cmd4 and cmd6 when both name the same slno.
                        adapter.Dispose()
                        adapter = New SqlDataAdapter
                        adapter.InsertCommand = cmd3
                        adapter.InsertCommand.ExecuteNonQuery()

                        adapter.Dispose()
                        adapter = New SqlDataAdapter
                        adapter.InsertCommand = cmd4
                        adapter.InsertCommand.ExecuteNonQuery()

                        adapter.Dispose()
                        adapter = New SqlDataAdapter
                        adapter.InsertCommand = cmd5
                        adapter.InsertCommand.ExecuteNonQuery()

                        adapter.Dispose()
                        adapter = New SqlDataAdapter
                        adapter.InsertCommand = cmd6
                        adapter.InsertCommand.ExecuteNonQuery()

                    Else
                    End If
                End If
            Else


            End If
            ' Reached after a completed link, after a "No" answer to either confirmation, and
            ' after a no-op status, so the overlay closes in each case.
            theDialog.Close()
        End If
        con.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        Dim theDialog As Form = New Form
        With theDialog
            .Size = New Size(500, 500)
            .Location = New Point(600, 100)
            .Name = "Sample2"
            .Text = "....................... creating Invoice Number "
            .StartPosition = FormStartPosition.CenterScreen
            .WindowState = FormWindowState.Maximized
            .ControlBox = False
            .Opacity = 0.5
            .Show()
        End With

        ' Both grids lose their columns; only the statement grid is rebuilt here.
        Me.dgstatement.Columns.Clear()
        Me.dgpayments.Columns.Clear()
        ' Only statement lines with remarks 'Count 0' and a null sovereignupdate are listed, which
        ' are the lines the click handler has not yet linked or reset.
        tempsql("Select [Instrument no],[remarks],[instrument date],[credit amount],[debit amount],[pickup location name],[drawee bank],[student name],[enrollment number],[deposit date],[deposit slip no],[slno] from dbsstatement where remarks='Count 0' and sovereignupdate is null", "xy9")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            For it As Object = 0 To dsMaster2.Tables(0).Columns.Count - 1

                ' Each query column becomes a grid column, with the SQL column name used as both
                ' name and header.
                Me.dgstatement.Columns.Add(dsMaster2.Tables(0).Columns.Item(it).columnname, dsMaster2.Tables(0).Columns.Item(it).columnname)
            Next

            ' Cells are added in query column order. This is what makes grid column 3 the credit
            ' amount and column 11 the slno that the click handler reads.
            For it As Object = 0 To dsMaster2.Tables(0).Rows.Count - 1

                Dim exrow As New DataGridViewRow()
                ' The first cell is a link cell showing the instrument number; the rest are plain
                ' text cells.
                Dim lcl1 As New DataGridViewLinkCell()
                Dim tc1 As New DataGridViewTextBoxCell()
                Dim tc2 As New DataGridViewTextBoxCell()
                Dim tc3 As New DataGridViewTextBoxCell()
                Dim tc4 As New DataGridViewTextBoxCell()
                Dim tc5 As New DataGridViewTextBoxCell()
                Dim tc6 As New DataGridViewTextBoxCell()
                Dim tc7 As New DataGridViewTextBoxCell()
                Dim tc8 As New DataGridViewTextBoxCell()
                Dim tc9 As New DataGridViewTextBoxCell()
                Dim tc10 As New DataGridViewTextBoxCell()
                Dim tc11 As New DataGridViewTextBoxCell()

                lcl1.Value = dsMaster2.Tables(0).Rows(it).Item(0)
                tc1.Value = dsMaster2.Tables(0).Rows(it).Item(1)
                ' Convert.ToDateTime throws on DBNull, so every listed line needs an instrument
                ' date. The date is shown as, for example, 05-Mar-2021.
                tc2.Value = (Convert.ToDateTime(dsMaster2.Tables(0).Rows(it).Item(2))).ToString("dd-MMM-yyyy")
                tc3.Value = dsMaster2.Tables(0).Rows(it).Item(3)
                tc4.Value = dsMaster2.Tables(0).Rows(it).Item(4)
                tc5.Value = dsMaster2.Tables(0).Rows(it).Item(5)
                tc6.Value = dsMaster2.Tables(0).Rows(it).Item(6)
                tc7.Value = dsMaster2.Tables(0).Rows(it).Item(7)
                tc8.Value = dsMaster2.Tables(0).Rows(it).Item(8)
                tc9.Value = dsMaster2.Tables(0).Rows(it).Item(9)
                tc10.Value = dsMaster2.Tables(0).Rows(it).Item(10)
                tc11.Value = dsMaster2.Tables(0).Rows(it).Item(11)

                exrow.Cells.Add(lcl1)
                exrow.Cells.Add(tc1)
                exrow.Cells.Add(tc2)
                exrow.Cells.Add(tc3)
                exrow.Cells.Add(tc4)
                exrow.Cells.Add(tc5)
                exrow.Cells.Add(tc6)
                exrow.Cells.Add(tc7)
                exrow.Cells.Add(tc8)
                exrow.Cells.Add(tc9)
                exrow.Cells.Add(tc10)
                exrow.Cells.Add(tc11)

                Me.dgstatement.Rows.Add(exrow)

            Next

            ' The label shows the grid's row count minus one.
            Me.Label5.Text = "Displaying " & Me.dgstatement.Rows.Count - 1 & " records."
        Else
            MsgBox("No records found.")
        End If
        theDialog.Close()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
    End Sub

End Class
