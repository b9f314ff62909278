' Code-behind for a WPF window that builds and shows a performance report. On load it fills a
' class list with 5 to 13 and a centre list from the ES_getcentres procedure, and it sets a
' default three-month date range. Button1 fills the batch list for the chosen centre and class.
' Each report button then runs a stored procedure for either the typed number or one selected
' batch over the date range, and shows a report object in CrystalReportViewer1. The batch path
' depends on Button1 having filled clbatch first.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Data.SqlClient

Public Class PerformancereportLive

    ''' <summary>
    ''' Runs once when the window loads, so the class, centre and date controls have their starting
    ''' values before any button is used.
    ''' </summary>
    Private Sub performancereportL_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Dim drow As DataRow

        ' Clearing first means a repeated Loaded event does not append duplicate class entries.
        c1.Items.Clear()
        ' The loop bounds are inclusive, so this adds nine entries, "5" through "13", as text.
        For i As Int16 = 5 To 13
            c1.Items.Add(i.ToString)
        Next

        Dim ds As New DataTable
        Dim cmd As New SqlCommand
        Dim param As New SqlParameter
        ' The centre filter goes to the procedure as a string parameter; the procedure's result
        ' rows decide which centres appear.
        param = New SqlParameter("@centres", applicablecentres)
        param.Direction = ParameterDirection.Input
        param.DbType = DbType.String
        cmd.Parameters.Add(param)
        ds = getsdatap("ES_getcentres", cmd)

        clcentres.Items.Clear()
        ' If the procedure returns no rows, the centre list stays empty, and the report buttons
        ' then fall back to defaultsccode.
        If ds.Rows.Count > 0 Then
            For Each drow In ds.Rows
                ' Only the first column of each row is shown. Later code takes the centre code
                ' from the start of this text, such as "AB" from "AB-Name".
                clcentres.Items.Add(drow(0).ToString)
            Next
        End If
        enddate.Value = Today
        ' DateAdd moves back three calendar months and clamps to the month's last day, so a 31 May
        ' end gives a start at the end of February.
        startdate.Value = DateAdd(DateInterval.Month, -3, Today)
    End Sub

    Private Sub c1_LostFocus(sender As Object, e As RoutedEventArgs) Handles c1.LostFocus

    End Sub

    Private Sub c1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles c1.SelectionChanged

    End Sub

    ''' <summary>
    ''' Preview and Performancerpt build the same procedure call and differ only in the report
    ''' object they show (nperf here, nperfP there).
    ''' </summary>
    Private Sub Previewrpt_Click(sender As Object, e As RoutedEventArgs) Handles Previewrpt.Click
        Dim scentre As String = ""
        ' With no centre selected, defaultsccode is used. Otherwise only the first selected item
        ' counts, and its first two characters become the code; text shorter than two characters
        ' throws.
        If (clcentres.SelectedItems.Count = 0) Then
            scentre = defaultsccode
        Else
            scentre = clcentres.SelectedItems(0).ToString.Substring(0, 2)
        End If
        Dim batch As String = ""
        Dim dss As New DataTable
        Dim cmz As New SqlCommand


        ' Any non-empty text in textbox1 selects the single-number path through sp_createperf, and
        ' the batch list is then ignored. Only empty text leads to the batch path.
        If textbox1.Text <> "" Then
            Dim params(3) As SqlParameter
            params(0) = New SqlParameter("@centre", scentre)
            params(0).Direction = ParameterDirection.Input
            params(0).DbType = DbType.String
            cmz.Parameters.Add(params(0))
            params(1) = New SqlParameter("@eno", textbox1.Text.ToString)
            params(1).Direction = ParameterDirection.Input
            params(1).DbType = DbType.String
            cmz.Parameters.Add(params(1))

            ' The dates are sent as "yyyy-MM-dd" strings, not as date values, so the procedure
            ' receives a culture-independent text form.
            Dim dtime As DateTime = Convert.ToDateTime(startdate.Value)
            Dim sdate = dtime.ToString("yyyy-MM-dd")
            params(2) = New SqlParameter("@date1", sdate)
            params(2).Direction = ParameterDirection.Input
            params(2).DbType = DbType.String
            cmz.Parameters.Add(params(2))

            dtime = Convert.ToDateTime(enddate.Value)
            Dim edate = dtime.ToString("yyyy-MM-dd")
            params(3) = New SqlParameter("@date2", edate)
            params(3).Direction = ParameterDirection.Input
            params(3).DbType = DbType.String
            cmz.Parameters.Add(params(3))

            ' The wait cursor is set only around the procedure call and is restored afterwards. An
            ' exception from the call would leave the wait cursor in place.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            dss = getedatap("[sp_createperf]", cmz)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Else
            ' Zero or several selected batches both stop here with a message, and nothing is run
            ' or shown.
            If clbatch.SelectedItems.Count <> 1 Then
                MsgBox("Select one batch at a time")
                Exit Sub
            End If
            ' Without a prior Button1 click, clbatch is empty, so the check above has already
            ' stopped this path.
            batch = clbatch.SelectedItems(0)
            Dim paramsa(3) As SqlParameter
            paramsa(0) = New SqlParameter("@centre", scentre)
            paramsa(0).Direction = ParameterDirection.Input
            paramsa(0).DbType = DbType.String
            cmz.Parameters.Add(paramsa(0))
            paramsa(1) = New SqlParameter("@batch", batch)
            paramsa(1).Direction = ParameterDirection.Input
            paramsa(1).DbType = DbType.String
            cmz.Parameters.Add(paramsa(1))

            Dim dtime As DateTime = Convert.ToDateTime(startdate.Value)
            Dim sdate = dtime.ToString("yyyy-MM-dd")
            paramsa(2) = New SqlParameter("@date1", sdate)
            paramsa(2).Direction = ParameterDirection.Input
            paramsa(2).DbType = DbType.String
            cmz.Parameters.Add(paramsa(2))

            dtime = Convert.ToDateTime(enddate.Value)
            Dim edate = dtime.ToString("yyyy-MM-dd")
            paramsa(3) = New SqlParameter("@date2", edate)
            paramsa(3).Direction = ParameterDirection.Input
            paramsa(3).DbType = DbType.String
            cmz.Parameters.Add(paramsa(3))


            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            dss = getedatap("[sp_createperformacereport]", cmz)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If


        ' The report is built only after the procedure has run, so it reads the data that call
        ' produced. Its first data source connection is pointed at the ip, db, usr and sec values
        ' before the viewer is given the report.
        Dim lgs As New nperf
        lgs.Refresh()
        lgs.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        CrystalReportViewer1.ReportSource = lgs
        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.Show()
    End Sub

    ''' <summary>
    ''' Mirrors Previewrpt_Click step for step, with the same centre fallback, the same
    ''' typed-number-or-batch choice and the same date strings, but ends by showing nperfP.
    ''' </summary>
    Private Sub Performancerpt_Click(sender As Object, e As RoutedEventArgs) Handles Performancerpt.Click
        Dim scentre As String = ""
        If (clcentres.SelectedItems.Count = 0) Then
            scentre = defaultsccode
        Else
            scentre = clcentres.SelectedItems(0).ToString.Substring(0, 2)
        End If
        Dim batch As String = ""
        Dim dss As New DataTable
        Dim cmz As New SqlCommand


        If textbox1.Text <> "" Then
            Dim params(3) As SqlParameter
            params(0) = New SqlParameter("@centre", scentre)
            params(0).Direction = ParameterDirection.Input
            params(0).DbType = DbType.String
            cmz.Parameters.Add(params(0))
            params(1) = New SqlParameter("@eno", textbox1.Text.ToString)
            params(1).Direction = ParameterDirection.Input
            params(1).DbType = DbType.String
            cmz.Parameters.Add(params(1))

            Dim dtime As DateTime = Convert.ToDateTime(startdate.Value)
            Dim sdate = dtime.ToString("yyyy-MM-dd")
            params(2) = New SqlParameter("@date1", sdate)
            params(2).Direction = ParameterDirection.Input
            params(2).DbType = DbType.String
            cmz.Parameters.Add(params(2))

            dtime = Convert.ToDateTime(enddate.Value)
            Dim edate = dtime.ToString("yyyy-MM-dd")
            params(3) = New SqlParameter("@date2", edate)
            params(3).Direction = ParameterDirection.Input
            params(3).DbType = DbType.String
            cmz.Parameters.Add(params(3))

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            dss = getedatap("[sp_createperf]", cmz)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Else
            If clbatch.SelectedItems.Count <> 1 Then
                MsgBox("Select one batch at a time")
                Exit Sub
            End If
            batch = clbatch.SelectedItems(0)
            Dim paramsa(3) As SqlParameter
            paramsa(0) = New SqlParameter("@centre", scentre)
            paramsa(0).Direction = ParameterDirection.Input
            paramsa(0).DbType = DbType.String
            cmz.Parameters.Add(paramsa(0))
            paramsa(1) = New SqlParameter("@batch", batch)
            paramsa(1).Direction = ParameterDirection.Input
            paramsa(1).DbType = DbType.String
            cmz.Parameters.Add(paramsa(1))

            Dim dtime As DateTime = Convert.ToDateTime(startdate.Value)
            Dim sdate = dtime.ToString("yyyy-MM-dd")
            paramsa(2) = New SqlParameter("@date1", sdate)
            paramsa(2).Direction = ParameterDirection.Input
            paramsa(2).DbType = DbType.String
            cmz.Parameters.Add(paramsa(2))

            dtime = Convert.ToDateTime(enddate.Value)
            Dim edate = dtime.ToString("yyyy-MM-dd")
            paramsa(3) = New SqlParameter("@date2", edate)
            paramsa(3).Direction = ParameterDirection.Input
            paramsa(3).DbType = DbType.String
            cmz.Parameters.Add(paramsa(3))


            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            dss = getedatap("[sp_createperformacereport]", cmz)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If


        ' Only this report object differs from the preview handler, so edits to the procedure
        ' calls must be made in both handlers to keep them in step.
        Dim lgs As New nperfP
        lgs.Refresh()
        lgs.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        CrystalReportViewer1.ReportSource = lgs
        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.Show()
    End Sub

    Private Sub clcentres_LostFocus(sender As Object, e As RoutedEventArgs) Handles clcentres.LostFocus

    End Sub

    Private Sub clcentres_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub

    ''' <summary>
    ''' Refills the batch list. It is cleared first, so a failed or incomplete selection leaves it
    ''' empty rather than stale.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        clbatch.Items.Clear()
        ' And does not short-circuit, but each operand here is safe to evaluate. The ToString
        ' calls come only in the nested If, after both selections are known to be non-null.
        If clcentres.Items.Count > 0 And IsNothing(clcentres.SelectedItem) = False And c1.Items.Count > 0 And IsNothing(c1.SelectedItem) = False Then
            If clcentres.SelectedItem.ToString <> "" And c1.SelectedItem.ToString <> "" Then
                Dim ssplit() As String
                Dim dstable As New DataTable
                Dim cmd As New SqlCommand
                Dim param(1) As SqlParameter
                ' The centre code is the text before the first "-", so "AB-Name" gives "AB". Text
                ' without a dash is passed whole.
                ssplit = clcentres.SelectedItem.ToString.Split("-")
                param(0) = New SqlParameter("@centre", ssplit(0))
                param(0).Direction = ParameterDirection.Input
                param(0).DbType = DbType.String
                cmd.Parameters.Add(param(0))
                ' The class value is the selected text from the 5 to 13 list, sent as a string.
                param(1) = New SqlParameter("@class", c1.SelectedItem.ToString)
                param(1).Direction = ParameterDirection.Input
                param(1).DbType = DbType.String
                cmd.Parameters.Add(param(1))
                dstable = getsdatap("ES_getclassbatch", cmd)

                If dstable.Rows.Count > 0 Then
                    ' Each row's first column becomes one batch entry. These entries are what the
                    ' report handlers pass as @batch.
                    For Each drow In dstable.Rows
                        clbatch.Items.Add(drow(0).ToString)
                    Next
                End If
            End If
        End If
    End Sub


End Class
