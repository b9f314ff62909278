' Lets users review challenges raised against question papers and record a decision on each. On
' load it fills a list of centres. Picking a centre lists the question-paper codes that fall
' between the start and end dates. The send button runs ee_createqnomap for the chosen paper and
' shows a Crystal report filtered by that paper and centre. The subject and question-number
' drop-downs refill each time they open, from the selected paper and then the subject, so a paper
' must be chosen before subjects and a subject before question numbers. Every query passes its
' values as parameters on a new SqlCommand, handed to getsdatap or getedatap with a stored
' procedure name.
Imports System.Data.SqlClient
Class viewchallenge

    ''' <summary>
    ''' Defaults the range to the end of today and a start one calendar month earlier. It then lists
    ''' the first column of each ES_getcentres row, filtered by applicablecentres. The list is
    ''' cleared first so a repeated load does not duplicate entries.
    ''' </summary>
    Private Sub viewchallenge1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        enddate.Value = Today()
        startdate.Value = DateAdd(DateInterval.Month, -1, Today())
        Dim dt As New DataTable
        Dim cm As New SqlCommand
        Dim pm As New SqlParameter
        pm = New SqlParameter("@centres", applicablecentres)
        pm.Direction = ParameterDirection.Input
        pm.DbType = DbType.String
        cm.Parameters.Add(pm)

        dt = getsdatap("ES_getcentres", cm)
        clcentres.Items.Clear()
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                clcentres.Items.Add(dr(0).ToString)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Each change of centre reruns fillqp, which reads the dates as they stand at that moment.
    ''' </summary>
    Private Sub clcentres_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles clcentres.SelectionChanged
        fillqp()
    End Sub

    ''' <summary>
    ''' Uses the first two characters of the selected item as the centre code, so each centre entry
    ''' must begin with its code; an item such as "AB - North" sends "AB". The picker text is parsed
    ''' and resent as a yyyy-MM-dd string, giving the procedure a fixed date format.
    ''' </summary>
    Private Sub fillqp()
        If Not IsNothing(clcentres.SelectedItem) Then
            If clcentres.SelectedItem.ToString <> "" Then


                Dim dt As New DataTable
                Dim cm As New SqlCommand
                Dim pm(2) As SqlParameter
                Dim str As String

                str = clcentres.SelectedItem.ToString.Substring(0, 2)
                pm(0) = New SqlParameter("@centre", str)
                pm(0).Direction = ParameterDirection.Input
                pm(0).DbType = DbType.String
                cm.Parameters.Add(pm(0))

                Dim dt1 As Date = Convert.ToDateTime(startdate.Text)
                str = dt1.ToString("yyyy-MM-dd")
                pm(1) = New SqlParameter("@start", str)
                pm(1).Direction = ParameterDirection.Input
                pm(1).DbType = DbType.String
                cm.Parameters.Add(pm(1))
                dt1 = Convert.ToDateTime(enddate.Text)
                str = dt1.ToString("yyyy-MM-dd")
                pm(2) = New SqlParameter("@end", str)
                pm(2).Direction = ParameterDirection.Input
                pm(2).DbType = DbType.String
                cm.Parameters.Add(pm(2))


                dt = getedatap("EE_getqps", cm)
                lqp.Items.Clear()
                ' The Int16 counter limits the loop to 32,767 rows before it overflows.
                If dt.Rows.Count > 0 Then
                    Dim ctr As Int16

                    For ctr = 0 To dt.Rows.Count - 1
                        lqp.Items.Add(dt.Rows(ctr)(0).ToString)
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub Sendmail_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Sendmail.Click



        ' Nothing happens until a non-empty paper is selected.
        If Not IsNothing(lqp.SelectedItem) AndAlso lqp.SelectedItem.ToString <> "" Then

            Dim dt As New DataTable
            Dim cm As New SqlCommand
            Dim pm1 As New SqlParameter
            pm1 = New SqlParameter("@qpc", SqlDbType.VarChar)
            cm.Parameters.Add(pm1)

            ' Only the first six characters of the trimmed item are sent as the paper code, so
            ' entries must be at least six characters long. The full item text is used below for
            ' the report filter.
            pm1.Value = Trim(lqp.SelectedItem.ToString).ToString.Substring(0, 6)
            dt = getedatap("[ee_createqnomap]", cm)
            If dt.Rows.Count > 0 Then
                ' A first-column value containing "Error" counts as a failure. The message is
                ' shown, but the report below is still built.
                If InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                    MsgBox("Error in updating.")
                End If
            End If
            Dim obj1 As New viewchallenges
            obj1.Refresh()
            obj1.DataSourceConnections.Item(0).SetConnection(ip4, "solrenor_com", usr4, sec4)
            ' Single quotes are doubled so the values stay inside the formula's string literals;
            ' O'Neil becomes O''Neil. The centre again uses its two-character prefix, so clcentres
            ' must still have a selection here.
            obj1.RecordSelectionFormula = "{challengeanswersv.qplink} = '" & lqp.SelectedItem.ToString.Replace("'", "''") & "' and  {challengeanswersv.cstudy} = '" & clcentres.SelectedItem.ToString.Substring(0, 2).Replace("'", "''") & "'"
            ' The old report is swapped out of the viewer before it is closed and disposed, so the
            ' viewer never holds a disposed document.
            Dim oldrpt As Object = CrystalReportViewer1.ReportSource
            CrystalReportViewer1.ReportSource = obj1
            If TypeOf oldrpt Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
                DirectCast(oldrpt, CrystalDecisions.CrystalReports.Engine.ReportDocument).Close()
                DirectCast(oldrpt, CrystalDecisions.CrystalReports.Engine.ReportDocument).Dispose()
            End If

            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        If lqp.SelectedItems.Count = 1 Then
            ' Only sets a prompt; nothing is stored. The subject and question lists fill when
            ' their drop-downs open.
            tqpt.Text = "Your are editing the Qpcode " & lqp.SelectedItem & ", Please select the Subject and Question No."
        Else
            MsgBox("Please select a single qpcode")
        End If
    End Sub

    ''' <summary>
    ''' Refilled on every opening so the subjects follow the currently selected paper. It sends the
    ''' full item text, not the six-character prefix used by the send button.
    ''' </summary>
    Private Sub cmbsub_DropDownOpened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsub.DropDownOpened
        Dim dt As New DataTable
        Dim cm As New SqlCommand
        Dim pm(0) As SqlParameter
        Dim str As String

        If IsNothing(lqp.SelectedItem) Then Exit Sub
        str = lqp.SelectedItem.ToString
        pm(0) = New SqlParameter("@qpcode", str)
        pm(0).Direction = ParameterDirection.Input
        pm(0).DbType = DbType.String
        cm.Parameters.Add(pm(0))

        dt = getsdatap("ES_getchallengesub", cm)
        cmbsub.Items.Clear()
        If dt.Rows.Count > 0 Then
            Dim ctr As Int16

            For ctr = 0 To dt.Rows.Count - 1
                cmbsub.Items.Add(dt.Rows(ctr)(0).ToString)
            Next
        End If
    End Sub

    Private Sub cmbsub_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles cmbsub.SelectionChanged

    End Sub

    ''' <summary>
    ''' Sends both the paper and the subject, so the question numbers returned are those for that
    ''' pair.
    ''' </summary>
    Private Sub cmbqno_DropDownOpened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbqno.DropDownOpened
        Dim dt As New DataTable
        Dim cm As New SqlCommand
        Dim pm(1) As SqlParameter
        Dim str As String

        If IsNothing(cmbsub.SelectedItem) Then Exit Sub
        str = lqp.SelectedItem.ToString
        pm(0) = New SqlParameter("@qpcode", str)
        pm(0).Direction = ParameterDirection.Input
        pm(0).DbType = DbType.String
        cm.Parameters.Add(pm(0))

        str = cmbsub.SelectedItem.ToString
        pm(1) = New SqlParameter("@subject", str)
        pm(1).Direction = ParameterDirection.Input
        pm(1).DbType = DbType.String
        cm.Parameters.Add(pm(1))

        dt = getsdatap("ES_getchallengesubqno", cm)
        cmbqno.Items.Clear()
        If dt.Rows.Count > 0 Then
            Dim ctr As Int16

            For ctr = 0 To dt.Rows.Count - 1
                cmbqno.Items.Add(dt.Rows(ctr)(0).ToString)
            Next
        End If
    End Sub

    Private Sub cmbqno_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles cmbqno.SelectionChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        ' Requires a decision plus a non-empty subject and question number. The paper code comes
        ' from lqp's current selection.
        If (rbaccept.IsChecked = True Or rbdeny.IsChecked = True) AndAlso Not IsNothing(cmbsub.SelectedItem) AndAlso Not IsNothing(cmbqno.SelectedItem) AndAlso (Not cmbsub.SelectedItem.ToString = "" And Not cmbqno.SelectedItem.ToString = "") Then
            Dim dt As New DataTable
            Dim cm As New SqlCommand
            Dim pm(4) As SqlParameter
            Dim str As String

            str = lqp.SelectedItem.ToString
            pm(0) = New SqlParameter("@qpcode", str)
            pm(0).Direction = ParameterDirection.Input
            pm(0).DbType = DbType.String
            cm.Parameters.Add(pm(0))

            str = cmbsub.SelectedItem.ToString
            pm(1) = New SqlParameter("@sub", str)
            pm(1).Direction = ParameterDirection.Input
            pm(1).DbType = DbType.String
            cm.Parameters.Add(pm(1))

            str = cmbqno.SelectedItem.ToString
            pm(2) = New SqlParameter("@qno", str)
            pm(2).Direction = ParameterDirection.Input
            pm(2).DbType = DbType.String
            cm.Parameters.Add(pm(2))

            ' The reply is stored with defaultuser appended after " - "; a reply of "Accepted"
            ' becomes "Accepted - " followed by that value.
            str = treply.Text & " - " & defaultuser
            pm(3) = New SqlParameter("@rem", str)
            pm(3).Direction = ParameterDirection.Input
            pm(3).DbType = DbType.String
            cm.Parameters.Add(pm(3))

            ' The condition above ensures at least one radio button is checked, so pm(4) is always
            ' set. Accept sends True and deny sends False, and accept wins if both are checked.
            If rbaccept.IsChecked = True Then
                pm(4) = New SqlParameter("@status", True)
            ElseIf rbdeny.IsChecked = True Then
                pm(4) = New SqlParameter("@status", False)
            End If
            pm(4).Direction = ParameterDirection.Input
            pm(4).DbType = DbType.Boolean
            cm.Parameters.Add(pm(4))


            ' Any exception from the update shows a message box and ends the handler. The returned
            ' table is not examined.
            Try
                dt = getsdatap("ES_challengeupdate", cm)
            Catch ex As Exception
                MsgBox("Error in updating Remark")
                Exit Sub
            End Try



        End If
    End Sub
End Class
