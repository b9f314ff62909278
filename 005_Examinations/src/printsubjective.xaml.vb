''' <summary>
''' Fills a centre list when the window opens. When the code box loses focus, it builds a centre
''' string and a six-character code, then queries the batch list and the subject list from two
''' connections. The button requires a batch selection and binds the report's two data sources to
''' their own server settings. It then sets a record selection formula on the code, plus the subject
''' when one is chosen, and hands the report to the viewer. The centres field and the lists carry
''' state from the lost-focus step to the button, so batches exist only after that step has run.
''' </summary>
Class Printsubjective
    Private report2 As New sujective
    ''' <summary>
    ''' Holds the joined two-character prefixes of the selected centres, or defaultsccode when none
    ''' is selected; it is passed to fetch_batchcode1.
    ''' </summary>
    Private centres = ""
    Private batches = ""
    Private qpcodes = ""

    
    Private Sub Printsubjective1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Printsubjective1.Loaded
        Dim cndb As New SqlClient.SqlConnection(CN1)
        Try
            cndb.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        ' A value of "*" picks the function that returns every centre. Any other value is passed
        ' as a parameter, and Nothing is sent as an empty string.
        If applicablecentres = "*" Then
            da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", cndb)
        Else
            da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentres (@applicablecentres) order by applicablecentre", cndb)
            da.SelectCommand.Parameters.AddWithValue("@applicablecentres", If(applicablecentres, ""))
        End If

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt)

        clcentres.Items.Clear()
        For Each dr As DataRow In dt.Rows
            ' Only the first column of each returned row becomes a list item.
            clcentres.Items.Add(dr(0).ToString)
        Next
        cndb.Close()
    End Sub

    Private Sub Textbox1_LostFocus(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Textbox1.LostFocus
        Dim selected = clcentres.SelectedValue
        If clcentres.SelectedItems.Count = 0 Then
            centres = defaultsccode
        Else
            centres = ""
            For Each item As String In clcentres.SelectedItems
                ' Each selected item contributes its first two characters, so selecting "01 North"
                ' and "12 South" gives "0112"; an item shorter than two characters makes Substring
                ' throw.
                centres = centres & item.Substring(0, 2)
            Next
        End If
        Dim QPcode As String = Trim(Textbox1.Text)
        ' A trimmed code longer than six characters is cut to six, so "ABC1234" becomes "ABC123".
        ' A shorter code stops the handler before any query runs, so both lists keep their old
        ' contents.
        If QPcode.ToString.Length > 6 Then
            QPcode = QPcode.ToString.Substring(0, 6)
        ElseIf QPcode.ToString.Length < 6 Then
            MsgBox("Check qpcode.")
            Exit Sub
        End If


        Dim cndb1 As New SqlClient.SqlConnection(CN1)
        Dim cmdb73 As New SqlClient.SqlCommand
        cmdb73.CommandType = CommandType.StoredProcedure
        cmdb73.CommandText = "fetch_batchcode1"

        Dim paramsccode As New SqlClient.SqlParameter("@centrecode", SqlDbType.NVarChar)
        cmdb73.Parameters.Add(paramsccode)
        paramsccode.Value = centres

        Dim paramssubjectcode As New SqlClient.SqlParameter("@qpcode", SqlDbType.NVarChar)
        cmdb73.Parameters.Add(paramssubjectcode)
        paramssubjectcode.Value = QPcode

        cmdb73.Connection = cndb1
        Try
            cndb1.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim dtrer2 As SqlClient.SqlDataReader = Nothing
        dtrer2 = cmdb73.ExecuteReader
        ' The list is cleared before reading so batches from an earlier lookup do not pile up.
        clbatch.Items.Clear()
        While dtrer2.Read
            Dim qp = dtrer2.Item(0).ToString()
            clbatch.Items.Add(qp)
        End While

        If cndb1.State = ConnectionState.Open Then cndb1.Close()

        If (Trim(Textbox1.Text)) <> "" And Trim(Textbox1.Text).Length >= 6 Then

            Dim cndb As New SqlClient.SqlConnection(CN3)
            Try
                cndb.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try


            Dim dt As New DataTable
            Dim da As New SqlClient.SqlDataAdapter

            ' This query uses the second connection string, not the one used for centres and
            ' batches.
            da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_subjective_subjects (@qpcode)", cndb)
            da.SelectCommand.Parameters.AddWithValue("@qpcode", QPcode)

            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(dt)
            cndb.Close()
            cs1.Items.Clear()

            Dim subarr(dt.Rows.Count - 1) As String
            Dim count As Integer = 0
            For Each dr As DataRow In dt.Rows
                cs1.Items.Add(dr(0).ToString)
                subarr(count) = dr(0).ToString
                count = count + 1
            Next


        End If

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click


        ' The text box is cut to six characters so the formula below filters on the same length of
        ' code as the lookups did.
        If Textbox1.Text.ToString.Length >= 6 Then
            Textbox1.Text = Textbox1.Text.ToString.Substring(0, 6)
        End If

        If clbatch.SelectedItems.Count = 0 Then
            MsgBox("Please select a batch.")
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Me.report2.Refresh()

        'sets the database login
        Me.report2.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        Me.report2.DataSourceConnections.Item(1).SetConnection(ip4, db4, usr4, sec4)

        ' The subject condition is added only when the subject box shows text; otherwise the
        ' report is filtered by code alone.
        If cs1.Text <> "" Then
            ' Each single quote is doubled so a quote inside the code or subject cannot end the
            ' formula's string literal early; O'Neil becomes O''Neil.
            Me.report2.RecordSelectionFormula = "  {marks.qpcode} ='" & Replace(Textbox1.Text, "'", "''") & "' and  {subjectv.subject}='" & Replace(CStr(cs1.SelectedValue), "'", "''") & "'"
        Else
            Me.report2.RecordSelectionFormula = "  {marks.qpcode} ='" & Replace(Textbox1.Text, "'", "''") & "'"
        End If
        ' The viewer is given the same report instance each time, so the filter set here replaces
        ' the previous one.
        Me.CrystalReportViewer1.ReportSource = report2
        Me.CrystalReportViewer1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer1.Show()

    End Sub

    Private Sub Textbox1_TextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.TextChangedEventArgs) Handles Textbox1.TextChanged

    End Sub
End Class
