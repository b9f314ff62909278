' Shows the rows of dsMaster13.Tables(0) one at a time in a set of text boxes, and exports
' date-filtered query results to Excel. The previous, next and last handlers share crec as the
' index of the shown row and rcnt1 as the row count. Each of them moves crec, clears the boxes
' through ClearBankRow, then fills them from columns 0 and 2 to 7. The export handlers build a
' query from the checked radio button and the two date pickers, and take a file path from
' exportmailid's save dialog into strFileName1 or strFileName2 before calling exportexcel or
' exportexcel1.
Imports MySql.Data.MySqlClient
Partial Public Class axis
    Inherits System.Windows.Forms.Form

    Dim regno
    ''' <summary>
    ''' Index of the row now shown. It is untyped, so comparisons and arithmetic on it are
    ''' late-bound, and the guards in the navigation handlers keep it between 0 and rcnt1 - 1.
    ''' </summary>
    Dim crec

    ''' <summary>
    ''' Empties the bank-row boxes before a row is shown, so a null column leaves its box empty.
    ''' </summary>
    Private Sub ClearBankRow()
        tbid.Text = ""
        ttid.Text = ""
        ttdt.Text = ""
        tamt.Text = ""
        tfno.Text = ""
        tfna.Text = ""
        tslip.Text = ""
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Moving back only happens from the second row on. With crec 3 it becomes 2, and with crec
        ' 0 nothing changes.
        If crec >= 1 Then
            crec = crec - 1
            ' Column 1 is never shown. A null column leaves its text box empty.
            ClearBankRow()
            ' Each column is checked for DBNull before its value is assigned to Text.
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(0)) = False Then
                tbid.Text = dsMaster13.Tables(0).Rows(crec).Item(0)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(2)) = False Then
                ttid.Text = dsMaster13.Tables(0).Rows(crec).Item(2)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(3)) = False Then
                ttdt.Text = dsMaster13.Tables(0).Rows(crec).Item(3)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(4)) = False Then
                tamt.Text = dsMaster13.Tables(0).Rows(crec).Item(4)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(5)) = False Then
                tfno.Text = dsMaster13.Tables(0).Rows(crec).Item(5)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(6)) = False Then
                tfna.Text = dsMaster13.Tables(0).Rows(crec).Item(6)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(7)) = False Then
                tslip.Text = dsMaster13.Tables(0).Rows(crec).Item(7)
            End If

        End If
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Moving forward stops at the last row. With rcnt1 5, crec 3 becomes 4, and crec 4 stays
        ' put.
        If crec < (rcnt1 - 1) Then
            crec = crec + 1
            ' Clearing comes first because a null column skips its assignment and would otherwise
            ' keep the value from the row shown before.
            ClearBankRow()
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(0)) = False Then
                tbid.Text = dsMaster13.Tables(0).Rows(crec).Item(0)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(2)) = False Then
                ttid.Text = dsMaster13.Tables(0).Rows(crec).Item(2)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(3)) = False Then
                ttdt.Text = dsMaster13.Tables(0).Rows(crec).Item(3)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(4)) = False Then
                tamt.Text = dsMaster13.Tables(0).Rows(crec).Item(4)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(5)) = False Then
                tfno.Text = dsMaster13.Tables(0).Rows(crec).Item(5)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(6)) = False Then
                tfna.Text = dsMaster13.Tables(0).Rows(crec).Item(6)
            End If
            If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(7)) = False Then
                tslip.Text = dsMaster13.Tables(0).Rows(crec).Item(7)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Like previous and next, this has a guard: if rcnt1 is 0, it does nothing and crec is left
    ''' as it was.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If rcnt1 < 1 Then Exit Sub
        ' The last row's index is one below the count, so with 5 rows crec becomes 4.
        crec = rcnt1 - 1
        ClearBankRow()
        If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(0)) = False Then
            tbid.Text = dsMaster13.Tables(0).Rows(crec).Item(0)
        End If
        If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(2)) = False Then
            ttid.Text = dsMaster13.Tables(0).Rows(crec).Item(2)
        End If
        If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(3)) = False Then
            ttdt.Text = dsMaster13.Tables(0).Rows(crec).Item(3)
        End If
        If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(4)) = False Then
            tamt.Text = dsMaster13.Tables(0).Rows(crec).Item(4)
        End If
        If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(5)) = False Then
            tfno.Text = dsMaster13.Tables(0).Rows(crec).Item(5)
        End If
        If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(6)) = False Then
            tfna.Text = dsMaster13.Tables(0).Rows(crec).Item(6)
        End If
        If IsDBNull(dsMaster13.Tables(0).Rows(crec).Item(7)) = False Then
            tslip.Text = dsMaster13.Tables(0).Rows(crec).Item(7)
        End If
    End Sub


    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' The query depends on the checked button: RadioButton4 filters on billdate and
        ' RadioButton1 on dateregd. RadioButton4 is tested first, and both date bounds are
        ' inclusive.
        Dim SQL As Object = ""
        ' The picker dates are written as yyyy-MM-dd text and pasted into the query string, so
        ' whatever is in the pickers becomes part of the SQL text.
        If RadioButton4.Checked = True Then
            SQL = "select tregno,regno,candidatename,fathername,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingpin,pregnos,enrollnos from registration where regno like '%03%' and testdate='2010-12-26' and drawnfrom = 'Axis Bank' and (billdate >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and billdate <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "')"
        ElseIf RadioButton1.Checked = True Then
            SQL = "select tregno,regno,candidatename,fathername,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingpin,pregnos,enrollnos from registration where regno like '%03%' and testdate='2010-12-26' and drawnfrom = 'Axis Bank' and (dateregd >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and dateregd <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "')"
        Else
            ' When neither button is checked, the handler stops before the save dialog opens, so
            ' nothing is exported.
            MsgBox("Please press AE button")
            Exit Sub
        End If
        ' The workbook goes where the user saves it, as the other exports ask (nothing set strFileName1).
        If exportmailid.SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The path is stored before exportexcel runs, so it is in place when the query is
        ' exported.
        strFileName1 = exportmailid.SaveFileDialog1.FileName
        exportexcel(SQL)
        Exit Sub
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click

        Dim SQL As Object = ""
        If RadioButton4.Checked = True Then
            ' The whole of each axisboth row is selected. The checked button only picks which date
            ' column is filtered: registeredon, inserton, courier or transdate.
            SQL = "select * from axisboth where registeredon >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and registeredon <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "'"

        ElseIf RadioButton3.Checked = True Then
            SQL = "select * from axisboth where inserton >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and inserton <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "'"
        ElseIf RadioButton5.Checked = True Then
            SQL = "select * from axisboth where courier >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and courier <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "'"
        ElseIf RadioButton2.Checked = True Then
            SQL = "select * from axisboth where transdate >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and transdate <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "'"
        Else
            ' With no matching button checked, it shows the message and exits before the dialog
            ' opens.
            MsgBox("Please press CE button")
            Exit Sub
        End If
        ' The workbook goes where the user saves it, as the other exports ask (nothing set strFileName2).
        If exportmailid.SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        strFileName2 = exportmailid.SaveFileDialog1.FileName
        ' exportexcel1 gets this query, and strFileName2 is already set from the dialog, so the
        ' two exports keep separate paths.
        exportexcel1(SQL)
        Exit Sub

    End Sub
End Class
