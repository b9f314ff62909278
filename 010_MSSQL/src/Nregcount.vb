''' <summary>
''' A form for counting registrations, where the user narrows a set of cascading checked lists: test
''' dates within a picker range, then control centres, then test centres, then programs. When a list
''' loses focus, its handler turns the checked items into a comma-terminated code string held in a
''' form field, and uses it to query the stored procedure that fills the next list. Button3 rebuilds
''' every code string from the current checks and shows a total in Label4, Button4 loads matching
''' detail rows into dgdetails, and Button5 exports that grid to an Excel workbook. Each data helper
''' opens a connection through newreg, fills a DataTable and closes the connection, and turns any
''' failure into a one-row table whose first cell begins with "Error", which the callers test with
''' InStr. Button2 has to run first, and the lists have to be filled in order, because each later
''' query uses the strings built by the earlier LostFocus handlers.
''' </summary>
Public Class Nregcount
    ''' <summary>
    ''' Code strings shared across handlers, each entry followed by a comma. The LostFocus handlers
    ''' fill them and pass them to the next query, and Button3 and Button4 reset and rebuild them.
    ''' Until a handler runs they stay empty.
    ''' </summary>
    Dim tds As Object = ""
    Dim ccs As Object = ""
    Dim tcs As Object = ""
    Dim pcs As Object = ""
    ''' <summary>
    ''' Holds the DateTimePicker3 and DateTimePicker4 values as two yyyy-MM-dd dates joined by one
    ''' comma, with no trailing comma, which makes 21 characters.
    ''' </summary>
    Dim modes As Object = ""
    ''' <summary>
    ''' Calls sp_gettestdates with the range from DateTimePicker1 to DateTimePicker2 and returns its
    ''' rows, whose first column Button2 puts into cltestdate.
    ''' </summary>
    Private Function gettestdate() As System.Data.DataTable

        Dim dt As New System.Data.DataTable
        Dim cmd As New SqlClient.SqlCommand("sp_gettestdates")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()


        Dim param As Object = New SqlClient.SqlParameter("@testdate1", SqlDbType.NVarChar, 10)
        param.Direction = ParameterDirection.Input
        ' The date goes as a 10-character yyyy-MM-dd string rather than a date type, so the format
        ' has to match the NVarChar(10) size exactly.
        param.Value = Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd")
        cmd.Parameters.Add(param)

        Dim param1 As Object = New SqlClient.SqlParameter("@testdate2", SqlDbType.NVarChar, 10)
        param1.Direction = ParameterDirection.Input
        param1.Value = Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd")
        cmd.Parameters.Add(param1)


        Dim da As Object = New SqlClient.SqlDataAdapter(cmd)
        ' OpenConnection sits outside the Try, so a failure to connect is not turned into an error
        ' row and reaches the calling handler instead.
        cmd.Connection = newreg.OpenConnection
        Try
            da.Fill(dt)
        Catch ex As Exception
            ' On failure the table gets a single "desc" column holding the exception text after
            ' "Error ", so callers only have to check the first cell of the first row.
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        ' Fill errors are caught, so this close runs whether or not Fill succeeded.
        newreg.CloseConnection(cmd.Connection)

        Return dt
    End Function

    ''' <summary>
    ''' Returns the control centres for the comma-terminated test-date list built in
    ''' cltestdate_LostFocus.
    ''' </summary>
    Private Function getcontrolcentre(ByVal testdates As String) As System.Data.DataTable

        Dim dt As New System.Data.DataTable
        Dim cmd As New SqlClient.SqlCommand("sp_getcontrolcentres")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()


        ' Each date entry takes 11 characters including its comma, so 1500 characters hold 136
        ' whole entries.
        Dim param As Object = New SqlClient.SqlParameter("@testdates", SqlDbType.NVarChar, 1500)
        param.Direction = ParameterDirection.Input
        param.Value = testdates
        cmd.Parameters.Add(param)

        Dim da As Object = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = newreg.OpenConnection
        Try

            da.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmd.Connection)

        Return dt
    End Function

    ''' <summary>
    ''' The parameters share names with the form fields and hide them here. Callers pass the fields
    ''' tds and ccs in.
    ''' </summary>
    Private Function gettestcentres(ByVal tds As String, ByVal ccs As String) As System.Data.DataTable

        Dim dt As New System.Data.DataTable
        Dim cmd As New SqlClient.SqlCommand("sp_gettestcentres")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()


        Dim param As Object = New SqlClient.SqlParameter("@testdates", SqlDbType.NVarChar, 1500)
        param.Direction = ParameterDirection.Input
        param.Value = tds
        cmd.Parameters.Add(param)

        Dim param1 As Object = New SqlClient.SqlParameter("@controlcentres", SqlDbType.NVarChar, 1500)
        param1.Direction = ParameterDirection.Input
        param1.Value = ccs
        cmd.Parameters.Add(param1)


        Dim da As Object = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = newreg.OpenConnection
        Try

            da.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmd.Connection)

        Return dt
    End Function

    ''' <summary>
    ''' Returns the programs for the chosen test dates and test-centre codes, and
    ''' cltestcentre_LostFocus lists them in clprogram.
    ''' </summary>
    Private Function getprograms(ByVal tds As String, ByVal tcs As String) As System.Data.DataTable

        Dim dt As New System.Data.DataTable
        Dim cmd As New SqlClient.SqlCommand("sp_getprograms")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()


        Dim param As Object = New SqlClient.SqlParameter("@testdates", SqlDbType.NVarChar, 1500)
        param.Direction = ParameterDirection.Input
        param.Value = tds
        cmd.Parameters.Add(param)

        Dim param1 As Object = New SqlClient.SqlParameter("@testcentres", SqlDbType.NVarChar, 1500)
        param1.Direction = ParameterDirection.Input
        param1.Value = tcs
        cmd.Parameters.Add(param1)


        Dim da As Object = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = newreg.OpenConnection
        Try

            da.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmd.Connection)

        Return dt
    End Function
    ''' <summary>
    ''' Runs regcount with all five filter strings and writes the scalar result into Label4 instead
    ''' of returning it. Empty filter strings are sent as they are.
    ''' </summary>
    Private Sub getcount(ByVal tds As String, ByVal ccs As String, ByVal tcs As String, ByVal pcs As String, ByVal modes As String)

        Dim dt As New System.Data.DataTable
        Dim cmd As New SqlClient.SqlCommand("regcount")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()


        Dim param1 As Object = New SqlClient.SqlParameter("@controlcentre", SqlDbType.NVarChar, 1500)
        param1.Direction = ParameterDirection.Input
        param1.Value = ccs
        cmd.Parameters.Add(param1)

        Dim param2 As Object = New SqlClient.SqlParameter("@testcentrecode", SqlDbType.NVarChar, 1500)
        param2.Direction = ParameterDirection.Input
        param2.Value = tcs
        cmd.Parameters.Add(param2)

        Dim param3 As Object = New SqlClient.SqlParameter("@programcode", SqlDbType.NVarChar, 1500)
        param3.Direction = ParameterDirection.Input
        param3.Value = pcs
        cmd.Parameters.Add(param3)

        Dim param As Object = New SqlClient.SqlParameter("@testdate", SqlDbType.NVarChar, 1500)
        param.Direction = ParameterDirection.Input
        param.Value = tds
        cmd.Parameters.Add(param)

        ' @mode carries the 21-character date pair from modes, not a mode word, and fits the
        ' 50-character size.
        Dim param4 As Object = New SqlClient.SqlParameter("@mode", SqlDbType.NVarChar, 50)
        param4.Direction = ParameterDirection.Input
        param4.Value = modes
        cmd.Parameters.Add(param4)


        Dim da As Object = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = newreg.OpenConnection
        Try
            da.Fill(dt)
            ' Only the first cell of the first row is read. An empty result makes Rows(0) throw,
            ' and the Catch then shows the error text.
            Label4.Text = "Total count is " + dt.Rows(0)(0).ToString
        Catch ex As Exception
            Label4.Text = "Error in finding count"
        End Try
        newreg.CloseConnection(cmd.Connection)


    End Sub
    ''' <summary>
    ''' Sends the same five parameters as getcount, but to regcount_details, and returns the whole
    ''' table for dgdetails.
    ''' </summary>
    Private Function getcountdetails(ByVal tds As String, ByVal ccs As String, ByVal tcs As String, ByVal pcs As String, ByVal modes As String) As System.Data.DataTable

        Dim dt As New System.Data.DataTable
        Dim cmd As New SqlClient.SqlCommand("regcount_details")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()

        Dim param1 As Object = New SqlClient.SqlParameter("@controlcentre", SqlDbType.NVarChar, 1500)
        param1.Direction = ParameterDirection.Input
        param1.Value = ccs
        cmd.Parameters.Add(param1)

        Dim param2 As Object = New SqlClient.SqlParameter("@testcentrecode", SqlDbType.NVarChar, 1500)
        param2.Direction = ParameterDirection.Input
        param2.Value = tcs
        cmd.Parameters.Add(param2)

        Dim param3 As Object = New SqlClient.SqlParameter("@programcode", SqlDbType.NVarChar, 1500)
        param3.Direction = ParameterDirection.Input
        param3.Value = pcs
        cmd.Parameters.Add(param3)

        Dim param As Object = New SqlClient.SqlParameter("@testdate", SqlDbType.NVarChar, 1500)
        param.Direction = ParameterDirection.Input
        param.Value = tds
        cmd.Parameters.Add(param)

        Dim param4 As Object = New SqlClient.SqlParameter("@mode", SqlDbType.NVarChar, 50)
        param4.Direction = ParameterDirection.Input
        param4.Value = modes
        cmd.Parameters.Add(param4)

        Dim da As Object = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = newreg.OpenConnection
        Try
            da.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmd.Connection)

        Return dt
    End Function
    ''' <summary>
    ''' Clears the grid first so old details are not shown against a new date range.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        dgdetails.DataSource = Nothing
        dgdetails.Refresh()
        ' When the start picker is after the end picker nothing else happens, and cltestdate keeps
        ' its old items.
        If DateTimePicker1.Value <= DateTimePicker2.Value Then
            Dim dt As New DataTable
            dt = gettestdate()
            ' Matches the error row built in gettestdate. An empty table skips the check and just
            ' leaves the list empty.
            If dt.Rows.Count > 0 AndAlso InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox("Error in getting testdates.")
                Return
            End If
            cltestdate.Items.Clear()
            For i = 0 To dt.Rows.Count - 1
                ' Items are lowercased before display. Later handlers only cut prefixes and parse
                ' dates from the item text.
                cltestdate.Items.Add(dt.Rows(i)(0).ToString.ToLowerInvariant)
            Next

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' cltd1 and cltd2 work as check-all and uncheck-all toggles for cltestdate.
    ''' </summary>
    Private Sub cltd1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cltd1.CheckedChanged
        If cltd1.Checked = True Then
            For i = 0 To cltestdate.Items.Count - 1
                cltestdate.SetItemChecked(i, True)

            Next

            ' Clearing the other toggle raises its CheckedChanged, but that handler only acts when
            ' its box is checked, so the loop ends here.
            cltd2.Checked = False
        End If

    End Sub

    Private Sub cltd2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cltd2.CheckedChanged
        If cltd2.Checked = True Then
            For i = 0 To cltestdate.Items.Count - 1
                cltestdate.SetItemChecked(i, False)

            Next

            cltd1.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' The checked dates are read only when the list loses focus, so checking items alone does not
    ''' refresh the control-centre list.
    ''' </summary>
    Private Sub cltestdate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cltestdate.LostFocus
        If cltestdate.CheckedItems.Count > 0 Then
            tds = ""
            For i As Int16 = 0 To cltestdate.CheckedItems.Count - 1
                ' Takes the text before the first hyphen and parses it as a date. An item with no
                ' hyphen makes InStr return 0, and Substring(0, -1) then throws.
                Dim tempdate As Object = cltestdate.CheckedItems(i).ToString.Substring(0, InStr(cltestdate.CheckedItems(i).ToString, "-") - 1)
                tds = tds & Convert.ToDateTime(tempdate).ToString("yyyy-MM-dd") & ","
            Next
            Dim dt As New DataTable
            dt = getcontrolcentre(tds)
            If dt.Rows.Count > 0 AndAlso InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox("Error in getting controlcentres.")
                Return
            End If
            clcontrolcentres.Items.Clear()
            ' Looks up the centres string for the user named in Form1.regby, with single quotes
            ' doubled inside the SQL literal. The result is read back from the first table of
            ' dsMaster2.
            tempsql("select centres from passpass where username+'-'+sname='" & Replace(MSSQL.Form1.regby.Text, "'", "''") & "'", "tt")
            If dsMaster2.Tables(0).Rows.Count > 0 Then

                ' A value of "*" lists every control centre returned.
                If dsMaster2.Tables(0).Rows(0)(0).ToString = "*" Then
                    For i = 0 To dt.Rows.Count - 1
                        clcontrolcentres.Items.Add(dt.Rows(i)(0).ToString.ToLowerInvariant)
                    Next
                Else
                    For i = 0 To dt.Rows.Count - 1
                        ' Any other value keeps a centre only if its first two characters appear
                        ' somewhere in that string. For example, with centres "01,05", an item
                        ' beginning "05" is kept.
                        If InStr(dsMaster2.Tables(0).Rows(0)(0).ToString, dt.Rows(i)(0).ToString.Substring(0, 2)) > 0 Then
                            clcontrolcentres.Items.Add(dt.Rows(i)(0).ToString.ToLowerInvariant)
                        End If
                    Next
                End If
            Else
                ' When the user has no row, every control centre is listed without filtering.
                For i = 0 To dt.Rows.Count - 1
                    clcontrolcentres.Items.Add(dt.Rows(i)(0).ToString.ToLowerInvariant)
                Next
            End If


        End If
    End Sub

    ''' <summary>
    ''' Clicking an item clears both toggles, so neither claims all or none after a manual change.
    ''' </summary>
    Private Sub cltestdate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cltestdate.SelectedIndexChanged
        cltd1.Checked = False
        cltd2.Checked = False
    End Sub

    Private Sub clcc1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clcc1.CheckedChanged
        If clcc1.Checked = True Then
            For i = 0 To clcontrolcentres.Items.Count - 1
                clcontrolcentres.SetItemChecked(i, True)

            Next

            clcc2.Checked = False
        End If

    End Sub

    Private Sub clcc2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clcc2.CheckedChanged
        If clcc2.Checked = True Then
            For i = 0 To clcontrolcentres.Items.Count - 1
                clcontrolcentres.SetItemChecked(i, False)

            Next

            clcc1.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Builds ccs from two-character centre codes, then fills cltestcentre using the tds saved by
    ''' the test-date handler.
    ''' </summary>
    Private Sub clcontrolcentres_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles clcontrolcentres.LostFocus
        If clcontrolcentres.CheckedItems.Count > 0 Then
            ccs = ""
            For i As Int16 = 0 To clcontrolcentres.CheckedItems.Count - 1
                ' Val reads the leading two characters as a number. Below 9, the code becomes "0"
                ' plus the second character, so an item starting "05" gives "05,". A value of 9 or
                ' more keeps the two characters as they are.
                If Val(clcontrolcentres.CheckedItems(i).ToString.Substring(0, 2)) < 9 Then
                    ccs = ccs & "0" & clcontrolcentres.CheckedItems(i).ToString.Substring(1, 1) & ","
                Else
                    ccs = ccs & clcontrolcentres.CheckedItems(i).ToString.Substring(0, 2) & ","
                End If
            Next
            Dim dt As New DataTable
            ' If the test-date list never lost focus, tds is still empty here.
            dt = gettestcentres(tds, ccs)
            If dt.Rows.Count > 0 AndAlso InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox("Error in getting testcentres.")
                Return
            End If
            cltestcentre.Items.Clear()
            For i = 0 To dt.Rows.Count - 1
                cltestcentre.Items.Add(dt.Rows(i)(0).ToString.ToLowerInvariant)
            Next
        End If

    End Sub
    Private Sub clcontrolcentres_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clcontrolcentres.SelectedIndexChanged
        clcc1.Checked = False
        clcc2.Checked = False
    End Sub

    Private Sub cltc1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cltc1.CheckedChanged
        If cltc1.Checked = True Then
            For i = 0 To cltestcentre.Items.Count - 1
                cltestcentre.SetItemChecked(i, True)

            Next

            cltc2.Checked = False
        End If

    End Sub

    Private Sub cltc2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cltc2.CheckedChanged
        If cltc2.Checked = True Then
            For i = 0 To cltestcentre.Items.Count - 1
                cltestcentre.SetItemChecked(i, False)

            Next

            cltc1.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Each test-centre code is the first three characters of the item, so an item shorter than
    ''' three characters makes Substring throw.
    ''' </summary>
    Private Sub cltestcentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cltestcentre.LostFocus
        If cltestcentre.CheckedItems.Count > 0 Then
            tcs = ""
            For i As Int16 = 0 To cltestcentre.CheckedItems.Count - 1

                ' The codes are joined with commas in the same trailing-comma form as tds and ccs.
                tcs = tcs & cltestcentre.CheckedItems(i).ToString.Substring(0, 3) & ","
            Next

            Dim dt As New DataTable
            dt = getprograms(tds, tcs)
            If dt.Rows.Count > 0 AndAlso InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox("Error in getting programs.")
                Return
            End If
            clprogram.Items.Clear()
            For i = 0 To dt.Rows.Count - 1
                clprogram.Items.Add(dt.Rows(i)(0).ToString.ToLowerInvariant)
            Next

        End If
    End Sub
    ''' <summary>
    ''' As with the other lists, a manual click clears both test-centre toggles.
    ''' </summary>
    Private Sub cltestcentre_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cltestcentre.SelectedIndexChanged
        cltc1.Checked = False
        cltc2.Checked = False
    End Sub

    ''' <summary>
    ''' Returns an empty string on every call.
    ''' </summary>
    Private Function xcentrecheck() As String
        Return ""
    End Function

    Private Sub Nregcount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Check-all and uncheck-all toggles for clprogram, paired the same way as the other lists.
    ''' </summary>
    Private Sub clp1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clp1.CheckedChanged
        If clp1.Checked = True Then
            For i = 0 To clprogram.Items.Count - 1
                clprogram.SetItemChecked(i, True)

            Next

            clp2.Checked = False
        End If

    End Sub

    Private Sub clp2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clp2.CheckedChanged
        If clp2.Checked = True Then
            For i = 0 To clprogram.Items.Count - 1
                clprogram.SetItemChecked(i, False)

            Next

            clp1.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Enables the details and export buttons only after a count has been requested.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button4.Enabled = True
        Button5.Enabled = True
        ' All code strings are cleared and rebuilt from the checks as they are now, so the count
        ' does not depend on which LostFocus handlers ran.
        tds = ""
        ccs = ""
        tcs = ""
        pcs = ""
        modes = ""
        dgdetails.DataSource = Nothing
        dgdetails.Refresh()
        ' Builds modes from the second pair of pickers as two dates joined by a comma.
        modes = modes & Convert.ToDateTime(DateTimePicker3.Value).ToString("yyyy-MM-dd") & ","
        modes = modes & Convert.ToDateTime(DateTimePicker4.Value).ToString("yyyy-MM-dd")
        'modes yyyy-MM-dd,yyyy-MM-dd
        If cltestdate.CheckedItems.Count > 0 Then
            ' At least one test date is required. The other three lists may be empty, and each
            ' then sends an empty string.
            For i As Int16 = 0 To cltestdate.CheckedItems.Count - 1
                Dim tempdate As Object = cltestdate.CheckedItems(i).ToString.Substring(0, InStr(cltestdate.CheckedItems(i).ToString, "-") - 1)
                tds = tds & Convert.ToDateTime(tempdate).ToString("yyyy-MM-dd") & ","
            Next
        Else
            MsgBox("Select atleast one testdate")
            Return

        End If

        ' Unlike clcontrolcentres_LostFocus, this takes the first two characters as they stand,
        ' with no zero-padding step.
        If clcontrolcentres.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To clcontrolcentres.CheckedItems.Count - 1
                ccs = ccs & clcontrolcentres.CheckedItems(i).ToString.Substring(0, 2) & ","
            Next
        End If

        If cltestcentre.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To cltestcentre.CheckedItems.Count - 1
                tcs = tcs & cltestcentre.CheckedItems(i).ToString.Substring(0, 3) & ","
            Next
        End If

        If clprogram.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To clprogram.CheckedItems.Count - 1
                ' Program codes are the first four characters of each checked item, so a shorter
                ' item throws.
                pcs = pcs & clprogram.CheckedItems(i).ToString.Substring(0, 4) & ","
            Next
        End If
        ' The total is shown by getcount itself, and nothing is returned here.
        getcount(tds, ccs, tcs, pcs, modes)


    End Sub

    ''' <summary>
    ''' Repeats the filter building from Button3 so the detail rows match the same selection.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        tds = ""
        ccs = ""
        tcs = ""
        pcs = ""
        dgdetails.DataSource = Nothing
        dgdetails.Refresh()
        modes = ""
        modes = modes & Convert.ToDateTime(DateTimePicker3.Value).ToString("yyyy-MM-dd") & ","
        modes = modes & Convert.ToDateTime(DateTimePicker4.Value).ToString("yyyy-MM-dd")
        'modes yyyy-MM-dd,yyyy-MM-dd
        If cltestdate.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To cltestdate.CheckedItems.Count - 1
                Dim tempdate As Object = cltestdate.CheckedItems(i).ToString.Substring(0, InStr(cltestdate.CheckedItems(i).ToString, "-") - 1)
                tds = tds & Convert.ToDateTime(tempdate).ToString("yyyy-MM-dd") & ","
            Next
        Else
            MsgBox("Select atleast one testdate")
            Return

        End If

        If clcontrolcentres.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To clcontrolcentres.CheckedItems.Count - 1
                ccs = ccs & clcontrolcentres.CheckedItems(i).ToString.Substring(0, 2) & ","
            Next
        End If

        If cltestcentre.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To cltestcentre.CheckedItems.Count - 1
                tcs = tcs & cltestcentre.CheckedItems(i).ToString.Substring(0, 3) & ","
            Next
        End If

        If clprogram.CheckedItems.Count > 0 Then
            For i As Int16 = 0 To clprogram.CheckedItems.Count - 1
                pcs = pcs & clprogram.CheckedItems(i).ToString.Substring(0, 4) & ","
            Next
        End If
        Dim dt As New DataTable
        ' The error check below relies on the one-row "desc" table that getcountdetails returns
        ' when it fails.
        dt = getcountdetails(tds, ccs, tcs, pcs, modes)

        ' An empty result table is shown as an empty grid.
        If dt.Rows.Count > 0 AndAlso InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
            MsgBox("Error in getting details.")
            Return
        Else
            dgdetails.DataSource = dt
            dgdetails.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Asks for a target path and exports only when the dialog returns OK.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim stemplate As String
        stemplate = System.IO.Path.GetTempPath
        stemplate = Replace(stemplate, "file:\", "")
        stemplate = stemplate & "\sample.xls"
        Dim sfd As Object = New SaveFileDialog()
        ' The filter and default name give an .xlsx path, which ToCsV passes to SaveAs.
        sfd.Filter = "Excel Documents (*.xlsx)|*.xlsx"
        sfd.FileName = "export.xlsx"
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ToCsV(dgdetails, sfd.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Builds an Excel workbook through Office Interop from the rows of dgdetails, saves it to
    ''' filename, and leaves it open in a visible Excel window.
    ''' </summary>
    Private Sub ToCsV(ByRef dGV As DataGridView, ByVal filename As String)

        ' Export titles:     

        Dim excel As New Microsoft.Office.Interop.Excel.ApplicationClass

        Dim wb = excel.Workbooks.Add()

        ' single worksheet       
        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = wb.ActiveSheet
        sheet.Activate()

        Dim colIndex As Integer = 0

        Dim rowindex As Integer = 0

        For Each dc As DataGridViewColumn In dgdetails.Columns
            colIndex = colIndex + 1
            ' Row 1 holds the grid column headers in bold, so the data rows start at row 2.
            excel.Cells(1, colIndex) = dc.HeaderText
            excel.Rows(1).Font.Bold = True
        Next

        For rowIndex = 0 To dgdetails.RowCount - 1
            colIndex = 0
            For Each dc As DataGridViewColumn In dgdetails.Columns
                colIndex = colIndex + 1
                ' The leading apostrophe makes Excel store each value as text, so codes with
                ' leading zeros are not turned into numbers.
                excel.Cells(rowIndex + 2, colIndex) = "'" & dgdetails.Item(colIndex - 1, rowIndex).Value
            Next
        Next

        ' Columns are fitted to their content before the save.
        sheet.Columns.AutoFit()

        Dim success As Boolean = False

        Try
            ' Opening and closing a write stream checks that the path can be written. It also
            ' creates an empty file if none was there.
            Dim file As IO.FileStream = IO.File.OpenWrite(filename)
            file.Close()
            success = True
        Catch ex As Exception
            success = False
        End Try

        If Not success Then
            MsgBox("Unable to write to the selected file.")
            ' On failure the workbook is closed without saving and Excel quits, so no hidden Excel
            ' instance is left running.
            wb.Close(False)
            excel.Quit()
            Return
        End If

        ' Deletes any file at the path, including one the probe just created, so SaveAs writes to
        ' a path with no existing file.
        If IO.File.Exists(filename) Then
            IO.File.Delete(filename)
        End If
        wb.SaveAs(filename)

        ' The saved file is reopened and Excel is made visible for the user, which leaves that
        ' Excel instance running.
        excel.Workbooks.Open(filename)
        excel.Visible = True


    End Sub

End Class
