' Moves answer-sheet records from an Excel workbook into the response table, then runs server-side
' pass logic and evaluation on them. Loaded fills the centre list, and leaving that list fills the
' batch list. Movedata_Click picks the workbook, checks its header against a fixed column list,
' offers to drop this user's unverified response rows, flags student ids via checkrecord, and
' inserts each sheet row with passrecord 0. Validatedata_Click then calls exam_passlogic, binds
' the failing rows to the first grid and calls spevaluationuser once none fail. Movedata_Click
' sets strFilename, qp6, enos_existing and dsclientx, so the grid delete keys and refresh helpers
' depend on it running first.
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' The workbook path, question-paper prefix and row keys live in fields because handlers fired at
''' different times (button clicks, grid key presses, selection changes) share them.
''' </summary>
Public Class Exportresponse

    ''' <summary>
    ''' Full path of the workbook picked in Movedata_Click; every Excel reader here builds its
    ''' connection string from it, so it must be set before any of them runs.
    ''' </summary>
    Dim strFilename = ""
    ''' <summary>
    ''' Two-character centre code passed to the pass-logic function and procedure;
    ''' Validatedata_Click replaces it with the selected centre or defaultcentre.
    ''' </summary>
    Private centre = defaultsccode

    ''' <summary>
    ''' Connection, table, adapter and command builder behind the validation-result grid; the
    ''' builder lets daP generate update commands for edits made in that grid.
    ''' </summary>
    Dim sqlConnectionP As New SqlConnection(CN3)
    Dim dtP As DataTable
    Dim daP As SqlDataAdapter
    Dim cbsP As New SqlCommandBuilder

    ''' <summary>
    ''' icount holds the pass-logic row count before exam_passlogic runs and fcount the count after
    ''' it, so their difference is the number of records that passed.
    ''' </summary>
    Private icount, fcount As Object
    ''' <summary>
    ''' Set to 1 once validation results are bound to the grid, reset to 0 when the user declines to
    ''' replace pending records.
    ''' </summary>
    Private updt = 0

    'used to copy data from view to local
    Dim dsclientx As DataSet
    'used to keep the data from centres
    Dim dsClientt As New DataSet
    ''' <summary>
    ''' OLE DB objects used only by delete_sheet to run its DELETE against the workbook.
    ''' </summary>
    Dim conClientt As New OleDb.OleDbConnection
    Dim daClientt As New OleDb.OleDbDataAdapter
    Dim cmdBuilderClientt As New OleDb.OleDbCommandBuilder
    Dim sqlClientt As New OleDb.OleDbCommand
    ''' <summary>
    ''' Parenthesised, quoted list of student ids such as ('A1','B2') built by Existing_check or
    ''' Valideno_check; refresh3 splices it into its IN clause, and a list with no ids is just "()"
    ''' of length 2.
    ''' </summary>
    Private enos_existing As String
    ''' <summary>
    ''' First six characters of the question-paper code, used by refresh3 and delete_response as a
    ''' LIKE prefix; for "12345678" it is "123456", and a shorter code is used whole.
    ''' </summary>
    Private qp6 As String

    ''' <summary>
    ''' pitem1 and pitem2 hold the student id of the row most recently deselected in each grid; the
    ''' SelectionChanged handlers write them and the KeyUp handlers pass them to the delete helpers.
    ''' </summary>
    Private pitem1, citem1 As String
    Private pitem2, citem2 As String
    ''' <summary>
    ''' Rows inserted successfully in the current import, reset at the start of Movedata_Click and
    ''' shown in the progress label.
    ''' </summary>
    Private inserted_cnt = 0

    'fun to delete from excel
    Private Sub delete_sheet(ByVal studentid, ByVal qpcode)

        ' Closed first because ConnectionString can only be changed while the connection is
        ' closed.
        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If
        ' InStr returns a 1-based position or 0, so any path containing ".xlsx" uses the ACE 12
        ' provider and anything else, such as an ".xls" file, uses Jet 4.0; HDR=YES makes the
        ' first sheet row supply the column names used in the WHERE clause.
        If InStr(strFilename, ".xlsx") > 0 Then
            conClientt.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else
            conClientt.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
        End If

        Try
            ' OLE DB uses positional "?" markers, so the two parameters bind in the order they are
            ' added, not by their names.
            sqlClientt = New OleDb.OleDbCommand("Delete  from [Sheet1$] where studentid=? and qpcode =?", conClientt)
            sqlClientt.Parameters.AddWithValue("@studentid", Convert.ToString(studentid))
            sqlClientt.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
            ' The DELETE runs through the adapter's Fill, which executes the command text;
            ' dsclientx is created in Movedata_Click, so without an import the Clear call fails
            ' and the catch below shows its message.
            daClientt.SelectCommand = sqlClientt

            dsclientx.Clear()
            daClientt.Fill(dsclientx, "s1")
            conClientt.Close()
        Catch ex As Exception
            ' Any failure, including a missing Sheet1 or a workbook locked by Excel, ends here
            ' with the connection closed and nothing rethrown.
            MessageBox.Show(" Sheet Name should be Sheet1 or Excel file is opened.")
            conClientt.Close()
        End Try
    End Sub

    'fun to delete from response centre
    Private Sub delete_response(ByVal studentid, ByVal qpin)
        ' Deletes the student's response rows whose qpcode starts with the given prefix, using the
        ' Examinations setting with the SQLOLEDB provider in front.
        Dim myConnection = "Provider=SQLOLEDB;" & My.Settings.Examinations
        Dim myConn2 As OleDb.OleDbConnection = New OleDb.OleDbConnection(myConnection)
        Dim ds As New DataSet
        Dim dt As New DataTable
        ' The adapter is built from the connection string, so it opens and closes its own
        ' connection around each Fill; the DELETE runs once per Fill call.
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("Delete from response where studentid = ? and qpcode like ?", myConnection)
        da.SelectCommand.Parameters.AddWithValue("@studentid", Convert.ToString(studentid))
        ' The "%" suffix makes qpin a prefix, so "123456" matches "12345601", "12345602" and any
        ' other code starting with it.
        da.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpin) & "%")
        Dim dbd As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)

        da.Fill(ds, "filldata")
        da.Fill(dt)
        myConn2.Close()

    End Sub

    ''' <summary>
    ''' Lists the centres the user may work with: applicablecentres "*" selects every centre, and
    ''' any other value is passed to fn_applicablecentres.
    ''' </summary>
    Private Sub exportresponse1_Loaded(sender As Object, e As RoutedEventArgs) Handles exportresponse1.Loaded

        Dim sqlConnectiont As New SqlConnection(CN1)
        Try
            sqlConnectiont.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            ' Leaving here keeps the centre list empty, and Movedata_Click needs exactly one
            ' selected centre to import.
            Exit Sub
        End Try
        Dim dtt As DataTable
        Dim dat As SqlDataAdapter
        dtt = New DataTable
        dat = New SqlDataAdapter
        If applicablecentres = "*" Then
            dat = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", sqlConnectiont)
        Else
            dat = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", sqlConnectiont)
            dat.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))

        End If

        dat.SelectCommand.CommandType = CommandType.Text
        dat.Fill(dtt)
        sqlConnectiont.Close()
        clcentres.Items.Clear()
        For Each dr1 As DataRow In dtt.Rows
            ' Only the first column is shown; later handlers take its first two characters as the
            ' centre code, so each value must be at least two characters long.
            clcentres.Items.Add(dr1(0).ToString)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the batch list for the selected centres whenever the centre list loses focus.
    ''' </summary>
    Private Sub clcentres_LostFocus(sender As Object, e As RoutedEventArgs) Handles clcentres.LostFocus
        Dim cstring = ""
        Dim cn As String
        For Each item In clcentres.SelectedItems
            cn = item
            ' Codes are concatenated with no separator, so selecting items starting "07" and "12"
            ' sends "0712" to fn_bcodes as one string.
            cstring = cstring + cn.Substring(0, 2)
        Next

        Dim sqlScb As New SqlConnection(CN3)
        Try
            sqlScb.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        Dim dtb As DataTable
        Dim dab As SqlDataAdapter
        dtb = New DataTable
        dab = New SqlDataAdapter
        dab = New SqlDataAdapter("SELECT * FROM fn_bcodes (@codes) batchcode", sqlScb)
        dab.SelectCommand.Parameters.AddWithValue("@codes", cstring)
        dab.SelectCommand.CommandType = CommandType.Text
        dab.Fill(dtb)
        sqlScb.Close()
        ' Cleared before refilling so repeated focus changes do not duplicate batch codes.
        clbatch.Items.Clear()
        For Each dr1 As DataRow In dtb.Rows
            clbatch.Items.Add(dr1(0).ToString)
        Next


    End Sub

    ''' <summary>
    ''' Imports one centre's records: picks the workbook, verifies its header, handles pending
    ''' response rows and id checks, then inserts the rows one at a time.
    ''' </summary>
    Private Sub Movedata_Click(sender As Object, e As RoutedEventArgs) Handles Movedata.Click

        inserted_cnt = 0
        ''Only one centre can be exported at a time. not checking the batches.


        If clcentres.SelectedItems.Count = 1 And Trim(tqpcode.Text) <> "" Then

            Dim dsclienttv As New DataSet
            Dim conClientv As New OleDb.OleDbConnection
            Dim daClientv As New OleDb.OleDbDataAdapter
            Dim cmdBuilderClientv As New OleDb.OleDbCommandBuilder
            Dim sqlClientv As New OleDb.OleDbCommand
            dsclientx = New DataSet
            Dim icount As Object


            ' The dialog opens at C:\; cancelling returns False and leaves strFilename and the
            ' grids unchanged.
            Dim dlg As New Microsoft.Win32.OpenFileDialog
            Dim result? As Boolean

            With dlg
                .InitialDirectory = "C:\"
                .DefaultExt = "*.xls"
                result = .ShowDialog()
                If result.Value Then
                    strFilename = .FileName
                Else
                    Exit Sub
                End If
            End With
            If InStr(strFilename, ".xlsx") > 0 Then
                conClientv.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
            Else
                conClientv.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
            End If

            conClientv.Open()

            Try
                ' One row is enough, because the format check only needs the column names taken
                ' from the header row.
                sqlClientv = New OleDb.OleDbCommand("Select top 1  * from [Sheet1$]", conClientv)
                daClientv.SelectCommand = sqlClientv
                dsclientx.Clear()
                daClientv.Fill(dsclientx, "s1")
            Catch ex As Exception
                MessageBox.Show(" Sheet Name should be Sheet1 or Excel file is opened.")
                conClientv.Close()
                Exit Sub
            End Try

            ' Expected header in order: twelve record columns, then ans1 to ans225, 237 names in
            ' all; the sheet must begin with exactly these, compared case-insensitively.
            Dim field() As String = {"StudentID", "Qpcode", "Name", "Dob", "omrno", "Class", "Sitting", "Subject", "Qpset", "Cantevaluate", "Remarks", "Passrecord", "ans1", "ans2", "ans3", "ans4", "ans5", "ans6", "ans7", "ans8", "ans9", "ans10", "ans11", "ans12", "ans13", "ans14", "ans15", "ans16", "ans17", "ans18", "ans19", "ans20", "ans21", "ans22", "ans23", "ans24", "ans25", "ans26", "ans27", "ans28", "ans29", "ans30", "ans31", "ans32", "ans33", "ans34", "ans35", "ans36", "ans37", "ans38", "ans39", "ans40", "ans41", "ans42", "ans43", "ans44", "ans45", "ans46", "ans47", "ans48", "ans49", "ans50", "ans51", "ans52", "ans53", "ans54", "ans55", "ans56", "ans57", "ans58", "ans59", "ans60", "ans61", "ans62", "ans63", "ans64", "ans65", "ans66", "ans67", "ans68", "ans69", "ans70", "ans71", "ans72", "ans73", "ans74", "ans75", "ans76", "ans77", "ans78", "ans79", "ans80", "ans81", "ans82", "ans83", "ans84", "ans85", "ans86", "ans87", "ans88", "ans89", "ans90", "ans91", "ans92", "ans93", "ans94", "ans95", "ans96", "ans97", "ans98", "ans99", "ans100", "ans101", "ans102", "ans103", "ans104", "ans105", "ans106", "ans107", "ans108", "ans109", "ans110", "ans111", "ans112", "ans113", "ans114", "ans115", "ans116", "ans117", "ans118", "ans119", "ans120", "ans121", "ans122", "ans123", "ans124", "ans125", "ans126", "ans127", "ans128", "ans129", "ans130", "ans131", "ans132", "ans133", "ans134", "ans135", "ans136", "ans137", "ans138", "ans139", "ans140", "ans141", "ans142", "ans143", "ans144", "ans145", "ans146", "ans147", "ans148", "ans149", "ans150", "ans151", "ans152", "ans153", "ans154", "ans155", "ans156", "ans157", "ans158", "ans159", "ans160", "ans161", "ans162", "ans163", "ans164", "ans165", "ans166", "ans167", "ans168", "ans169", "ans170", "ans171", "ans172", "ans173", "ans174", "ans175", "ans176", "ans177", "ans178", "ans179", "ans180", "ans181", "ans182", "ans183", "ans184", "ans185", "ans186", "ans187", "ans188", "ans189", "ans190", "ans191", "ans192", "ans193", "ans194", "ans195", "ans196", "ans197", "ans198", "ans199", "ans200", "ans201", "ans202", "ans203", "ans204", "ans205", "ans206", "ans207", "ans208", "ans209", "ans210", "ans211", "ans212", "ans213", "ans214", "ans215", "ans216", "ans217", "ans218", "ans219", "ans220", "ans221", "ans222", "ans223", "ans224", "ans225"}
            Dim fieldwrong(250), fieldright(250) As String 'wrong field. warning
            Dim x, xw, w As Integer
            x = 0
            w = 0
            ' w counts positions whose header matches, and xw starts at its default 0. Mismatches
            ' and missing columns are saved as found/expected pairs. Columns after the 237th are
            ' never examined, so extra trailing columns pass the check.
            For x = 0 To field.Length - 1
                If x <= dsclientx.Tables("s1").Columns.Count - 1 Then
                    If UCase(field(x)) = UCase(dsclientx.Tables("s1").Columns(x).ToString) Then
                        w = w + 1
                    Else
                        'xw - keeps the index for wrong columns
                        fieldwrong(xw) = String.Copy(dsclientx.Tables("s1").Columns(x).ToString)
                        fieldright(xw) = String.Copy(field(x))
                        xw = xw + 1
                    End If
                Else
                    fieldwrong(xw) = ""
                    fieldright(xw) = String.Copy(field(x))
                    xw = xw + 1
                End If
            Next

            If conClientv.State = ConnectionState.Open Then
                conClientv.Close()
            End If
            ' For example, a sheet whose third header is "Nm" gives w = 236, not 237, so the
            ' import stops before anything is written.
            If w <> field.Length Then
                MsgBox("The Excel sheet format is not correct. Please check.")
                Exit Sub

            Else
                If conClientv.State = ConnectionState.Open Then
                    conClientv.Close()
                End If
                conClientv.Open()

                ' Row count of the whole sheet; icount is reassigned below to the last index of
                ' the filtered rows.
                sqlClientv = New OleDb.OleDbCommand("Select  count(*) from [Sheet1$]", conClientv)
                daClientv.SelectCommand = sqlClientv

                dsclientx.Clear()
                daClientv.Fill(dsclientx, "s1")
                icount = dsclientx.Tables("s1").Rows(0).Item(0)
                If conClientv.State = ConnectionState.Open Then
                    conClientv.Close()
                End If

                Dim str0, myConnection As String
                Dim result1 As Object
                ' Counts this user's response rows still missing final_flag or evaluate_flag, left
                ' from an earlier import; the user must delete them or stop before new rows are
                ' added.
                str0 = "select count(*) from response where (final_flag is null or evaluate_flag is null) and response_creator=?"
                myConnection = "Provider=SQLOLEDB;" & My.Settings.Examinations
                Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(myConnection)
                Dim ds As New DataSet
                Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(str0, myConnection)
                da.SelectCommand.Parameters.AddWithValue("@user", If(defaultuser, ""))


                Try
                    da.Fill(ds, "filldata")
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Exit Sub
                End Try

                ' Answering No re-enables validation for the existing rows and stops; Yes deletes
                ' those rows, again through Fill, and the import goes on.
                If ds.Tables(0).Rows(0).Item(0) > 0 Then
                    result1 = MsgBox("There are some data which are not verified properly from previous import already available in response. If you want to delete the old records and input new records Press YES.", MsgBoxStyle.YesNo)
                    If result1 = MsgBoxResult.Yes Then
                        If cn.State = ConnectionState.Open Then cn.Close()
                        str0 = "Delete from response where (final_flag is null or evaluate_flag is null) and response_creator=? "
                        da = New OleDb.OleDbDataAdapter(str0, myConnection)
                        da.SelectCommand.Parameters.AddWithValue("@user", If(defaultuser, ""))
                        cn.Open()
                        da.Fill(ds, "filldata")
                        cn.Close()
                        label3.Text = "Deleted the old records and continue importing..."
                    Else
                        Validatedata.IsEnabled = True
                        updt = 0
                        Exit Sub
                    End If
                End If
                If conClientv.State = ConnectionState.Open Then
                    conClientv.Close()
                End If
                conClientv.Open()
                'moving only failed records from ocr
                sqlClientv = New OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0", conClientv)
                daClientv.SelectCommand = sqlClientv
                dsclientx.Clear()
                Dim dtx As New DataTable
                daClientv.Fill(dtx)
                daClientv.Fill(dsclientx, "s1")
                ' icount becomes the last row index: 40 matching rows give 39, the loop runs 0 to
                ' 39 and the progress text reads "of 40". With no matching rows it is -1 and the
                ' loop body never runs.
                icount = dsclientx.Tables("s1").Rows.Count - 1
                Dim fieldcount = dsclientx.Tables("s1").Columns.Count - 1

                'will copy data from excel to responce with same structure
                'response creator will be defaultuser

                ''
                ''Copying data from excel sheet to response

                Dim myConnectionr As String = "Provider=SQLOLEDB;" & My.Settings.Examinations
                Dim myConn2 As OleDb.OleDbConnection = New OleDb.OleDbConnection(myConnectionr)
                Dim dsr As New DataSet
                ' The select loads the response table's columns into dsr so the command builder
                ' can generate the INSERT used by dar.Update.
                Dim dar As OleDb.OleDbDataAdapter = _
                         New OleDb.OleDbDataAdapter("select * from response where studentid='999'", myConnectionr)

                Dim dbd As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(dar)
                dar.Fill(dsr, "filldata")
                ' refresh1 loads the filtered sheet rows into the first grid; this must happen
                ' before Existing_check and Valideno_check, which walk that grid's items.
                refresh1()
                refresh2()

                'for non validated values given at ocr.
                If Len(tqpcode.Text) >= 6 Then
                    qp6 = tqpcode.Text.ToString.Substring(0, 6)
                Else
                    qp6 = tqpcode.Text.ToString
                End If

                enos_existing = ""
                enos_existing = Existing_check()
                ' A result longer than "()" means at least one student id was flagged; the
                ' matching response rows are shown in the second grid and the import stops so they
                ' can be dealt with first.
                If Len(enos_existing) > 2 Then
                    refresh3()
                    Exit Sub
                End If
                enos_existing = ""
                enos_existing = Valideno_check()
                If Len(enos_existing) > 2 Then
                    refresh2()
                    Exit Sub
                End If

                ' Each pass rebinds both grids, so the first shows the sheet rows and the second
                ' the pending response rows as they grow.
                For xt As Object = 0 To icount
                    refresh1()
                    refresh2()
                    Dim xvalid As Integer = checkrecord(dsclientx.Tables("s1").Rows(xt).Item(0), dsclientx.Tables("s1").Rows(xt).Item(1))


                    ' Sheet columns map to response columns by position, so the response table's
                    ' leading columns must follow the sheet's column order.
                    Dim s As DataRow = dsr.Tables("filldata").NewRow
                    For v As Object = 0 To fieldcount
                        ' Index 11 is Passrecord in the header list; it is set to 0 whatever the
                        ' sheet holds.
                        If v = 11 Then
                            s.Item(v) = 0
                        ElseIf v = fieldcount Then

                            ' The last sheet column's slot gets the centre code instead of its
                            ' sheet value, and the offsets below fill creator (+3), timestamp (+4)
                            ' and publish flag (+6); with 237 columns fieldcount is 236, so these
                            ' land at 236, 239, 240 and 242.
                            If clcentres.SelectedItems.Count = 1 Then
                                s.Item(v) = clcentres.SelectedItems(0).ToString.Substring(0, 2)
                            Else
                                s.Item(v) = defaultsccode
                            End If
                            s.Item(v + 3) = defaultuser


                            ' Stored as minute-precision text in yyyy-MM-dd HH:mm form.
                            s.Item(v + 4) = Convert.ToDateTime(Now()).ToString("yyyy-MM-dd HH:mm")
                            If Checkpublish.IsChecked = True Then
                                s.Item(v + 6) = "Yes"
                            Else
                                s.Item(v + 6) = "No"
                            End If
                        Else
                            ' Empty cells are skipped, so that column keeps the new row's default
                            ' value instead of an empty string.
                            If dsclientx.Tables("s1").Rows(xt).Item(v).ToString = "" Then
                            Else
                                s.Item(v) = dsclientx.Tables("s1").Rows(xt).Item(v).ToString
                            End If

                        End If
                    Next
                    dsr.Tables("filldata").Rows.Add(s)


                    Try
                        ' Update sends only rows in the Added state, and a row becomes Unchanged
                        ' after it is saved, so each call inserts just the row built in this pass.
                        dar.Update(dsr, "filldata")

                        inserted_cnt = inserted_cnt + 1
                        label3.Text = "Copying records " + inserted_cnt.ToString + " of " + (icount + 1).ToString
                    Catch ex As Exception

                        ' The failed row is removed so the next Update does not retry it; the
                        ' counter does not advance, so the progress text stays below the total.
                        dsr.Tables("filldata").Rows.Remove(s)
                        MsgBox("Error in inserting data.")
                    End Try
101:            Next
100:            Validatedata.IsEnabled = True
                MsgBox("Completed moving the data. Now press valdation.")
            End If

        Else

            ' With one centre selected but no question-paper code, no message is shown and nothing
            ' happens.
            If clcentres.SelectedItems.Count <> 1 Then
                MsgBox("Please export single centre data at a time.")
            End If

        End If


    End Sub

    ''' <summary>
    ''' Runs the pass logic for the chosen centre, user and question paper, shows the rows that
    ''' still fail in the first grid, and evaluates once none fail.
    ''' </summary>
    Private Sub Validatedata_Click(sender As Object, e As RoutedEventArgs) Handles Validatedata.Click
        ' Disabled during the run so it cannot be clicked twice; it is enabled again only when the
        ' count comparison below holds.
        Validatedata.IsEnabled = False
        Dim sqlConnectiont As New SqlConnection(CN3)
        Try
            sqlConnectiont.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            Exit Sub
        End Try

        If clcentres.SelectedItems.Count = 1 Then
            ' SelectedValue is the single selected item, and its first two characters are the
            ' centre code.
            centre = clcentres.SelectedValue.ToString.Substring(0, 2)
        Else
            centre = defaultcentre
        End If

        Dim dtt As DataTable
        Dim dat As SqlDataAdapter
        dtt = New DataTable
        dat = New SqlDataAdapter
        ' Rows returned before exam_passlogic runs; their count becomes icount.
        dat = New SqlDataAdapter("SELECT * FROM fn_passlogicresult(@centre,@userid,@qpcode)", sqlConnectiont)
        dat.SelectCommand.CommandType = CommandType.Text
        dat.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        dat.SelectCommand.Parameters.AddWithValue("@userid", If(defaultuser, ""))
        dat.SelectCommand.Parameters.AddWithValue("@qpcode", tqpcode.Text)
        dat.Fill(dtt)

        icount = dtt.Rows.Count

        Dim sqlConnection2c2 As New SqlConnection(CN3)
        Dim cmdc2 As New SqlCommand
        Dim pcentre As SqlParameter
        Dim puser As SqlParameter
        Dim pbatch As SqlParameter
        Dim pqpcode As SqlParameter

        ' Stored-procedure parameters bind by name, so the order of the Add calls below does not
        ' matter.
        cmdc2.CommandType = CommandType.StoredProcedure
        cmdc2.CommandText = "exam_passlogic"
        pcentre = New SqlParameter("@centrecode", SqlDbType.VarChar)
        cmdc2.Parameters.Add(pcentre)
        pcentre.Value = centre
        puser = New SqlParameter("@userid", SqlDbType.VarChar)
        cmdc2.Parameters.Add(puser)
        puser.Value = defaultuser

        pbatch = New SqlParameter("@batchcode", SqlDbType.VarChar)
        cmdc2.Parameters.Add(pbatch)
        pbatch.Value = ""

        pqpcode = New SqlParameter("@qpcode", SqlDbType.VarChar)
        cmdc2.Parameters.Add(pqpcode)
        pqpcode.Value = tqpcode.Text

        Try
            cmdc2.Connection = sqlConnection2c2
            ' The timeout is in seconds, about 13.9 hours (50000 / 3600), so long runs are not cut
            ' off.
            cmdc2.CommandTimeout = 50000
            sqlConnection2c2.Open()
            cmdc2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
            sqlConnectiont.Close()
            Exit Sub
        End Try
        sqlConnection2c2.Close()

        datagridView1.IsEnabled = False
        Dim str1 As Object
        ' Runs the same function again after exam_passlogic; the rows returned now are the ones
        ' that failed, and their count becomes fcount.
        str1 = "SELECT * FROM fn_passlogicresult(@centre,@userid,@qpcode)"
        If sqlConnectionP.State = ConnectionState.Open Then
            sqlConnectionP.Close()
        End If
        sqlConnectionP.Open() 'open db connection
        dtP = New DataTable 'initiate a datatable
        ' The adapter runs on sqlConnectiont, which is still open from the first query.
        daP = New SqlDataAdapter(str1, sqlConnectiont)
        daP.SelectCommand.CommandType = CommandType.Text
        daP.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        daP.SelectCommand.Parameters.AddWithValue("@userid", If(defaultuser, ""))
        daP.SelectCommand.Parameters.AddWithValue("@qpcode", tqpcode.Text)
        cbsP = New SqlCommandBuilder(daP)
        daP.Fill(dtP) 'fill datatable  

        sqlConnectiont.Close()
        sqlConnectionP.Close()
        datagridView1.ItemsSource = dtP.DefaultView
        fcount = dtP.Rows.Count

        ' For example, 50 rows before and 8 after give "42 out of 50 records passed validation"
        ' and set updt to 1; column 3 of the grid is locked against editing.
        If (icount - fcount) >= 0 Then
            updt = 1
            datagridView1.IsEnabled = True
            datagridView1.Columns(3).IsReadOnly = True
            Validatedata.IsEnabled = True
        End If
        label3.Text = (icount - fcount).ToString + " out of " + icount.ToString + " records passed validation."
        ' Evaluation runs only when no row fails; spevaluationuser takes only the user id, so
        ' cmdc2 and its connection are reused after clearing the earlier parameters.
        If dtP.Rows.Count = 0 Then
            label3.Text = "Evaluating the Passed records. Please wait ...."
            ' The wait cursor stays until the procedure returns or fails, and both paths restore
            ' the arrow.
            Me.Cursor = System.Windows.Input.Cursors.Wait
            cmdc2.Parameters.Clear()
            cmdc2.CommandText = "spevaluationuser"

            pcentre = New SqlParameter("@userid", SqlDbType.VarChar)
            cmdc2.Parameters.Add(pcentre)
            pcentre.Value = defaultuser

            Try
                cmdc2.Connection = sqlConnection2c2
                cmdc2.CommandTimeout = 50000
                sqlConnection2c2.Open()
                cmdc2.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)
                Me.Cursor = System.Windows.Input.Cursors.Arrow
                Exit Sub
            End Try
            sqlConnection2c2.Close()
            label3.Text = "Completed evaluation.."
            Me.Cursor = System.Windows.Input.Cursors.Arrow

        End If

    End Sub

    ''' <summary>
    ''' Returns 1 when dbo.checkrec gives a non-zero value for the student id and question-paper
    ''' code, otherwise 0.
    ''' </summary>
    Private Function checkrecord(ByVal studentid, ByVal qpcode) As Integer
        Dim sqlConnectiont As New SqlConnection(CN3)
        Try
            sqlConnectiont.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            ' The jump to the label returns the Function's default Integer, 0, the same result as
            ' an unflagged record.
            GoTo 100
        End Try
        Dim dtt As DataTable
        Dim dat As SqlDataAdapter
        dtt = New DataTable
        dat = New SqlDataAdapter
        dat = New SqlDataAdapter("SELECT  dbo.checkrec(@studentid,@qpcode)", sqlConnectiont)
        dat.SelectCommand.CommandType = CommandType.Text
        dat.SelectCommand.Parameters.AddWithValue("@studentid", Convert.ToString(studentid))
        dat.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
        dat.Fill(dtt)
        For Each dr1 As DataRow In dtt.Rows
            ' Only the first result row is read; an empty result falls through to the label and
            ' returns 0.
            If dr1(0) = 0 Then
                checkrecord = 0
                GoTo 100
            Else
                checkrecord = 1
                GoTo 100
            End If
        Next
100:
        sqlConnectiont.Close()
    End Function

    ''' <summary>
    ''' Reloads the sheet rows with passrecord 0 into the first grid over a new connection each
    ''' time; the local dsclientx hides the field of the same name.
    ''' </summary>
    Private Sub refresh1()
        'remove all data from oledb object and then bind using method 2
        Dim conClientv As New OleDb.OleDbConnection
        Dim sqlClientv As New OleDb.OleDbCommand
        Dim dsclientx As New DataSet
        Dim daClientv As New OleDb.OleDbDataAdapter

        If InStr(strFilename, ".xlsx") > 0 Then
            conClientv.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else
            conClientv.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
        End If
        If conClientv.State = ConnectionState.Open Then
            conClientv.Close()
        End If

        'bind data with ocr data grid(method -2)
        conClientv.Open()
        'moving only failed records from ocr
        sqlClientv = New OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0", conClientv)
        daClientv.SelectCommand = sqlClientv
        dsclientx.Clear()
        Dim dtx As New DataTable
        daClientv.Fill(dtx)
        daClientv.Fill(dsclientx, "s1")
        conClientv.Close()
        ' ItemsSource is cleared before Items.Clear because Items cannot be changed while a source
        ' is bound.
        datagridView1.ItemsSource = Nothing
        datagridView1.Items.Clear()
        datagridView1.ItemsSource = dtx.DefaultView
    End Sub

    ''' <summary>
    ''' Shows in the second grid this user's response rows that still lack final_flag or
    ''' evaluate_flag, the same set Movedata_Click counts and deletes.
    ''' </summary>
    Private Sub refresh2()
        Dim myConnection = "Provider=SQLOLEDB;" & My.Settings.Examinations
        Dim myConn2 As OleDb.OleDbConnection = New OleDb.OleDbConnection(myConnection)
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("select * from response where (final_flag is null or evaluate_flag is null) and response_creator=?", myConnection)
        da.SelectCommand.Parameters.AddWithValue("@user", If(defaultuser, ""))
        Dim dbd As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)
        da.Fill(ds, "filldata")
        da.Fill(dt)
        datagridView2.ItemsSource = Nothing
        datagridView2.Items.Clear()
        datagridView2.ItemsSource = dt.DefaultView
    End Sub
    ''' <summary>
    ''' Shows response rows for the ids in enos_existing whose qpcode starts with qp6; the list is
    ''' spliced into the SQL text, so it must be in "('a','b')" form.
    ''' </summary>
    Private Sub refresh3()
        Dim myConnection = "Provider=SQLOLEDB;" & My.Settings.Examinations
        Dim myConn2 As OleDb.OleDbConnection = New OleDb.OleDbConnection(myConnection)
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("select * from response where studentid in " + enos_existing + " and qpcode like ?", myConnection)
        da.SelectCommand.Parameters.AddWithValue("@qpcode", qp6 & "%")
        Dim dbd As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)
        da.Fill(ds, "filldata")
        da.Fill(dt)
        datagridView2.ItemsSource = Nothing
        datagridView2.Items.Clear()
        datagridView2.ItemsSource = dt.DefaultView
    End Sub

    ''' <summary>
    ''' Walks the first grid and asks checkrecord about each row's student id and question-paper
    ''' code. It marks the flagged rows and returns their ids as a list.
    ''' </summary>
    Private Function Existing_check() As String
        Dim conClientv As New OleDb.OleDbConnection
        Dim sqlClientv As New OleDb.OleDbCommand
        Dim dsclientx As New DataSet
        Dim daClientv As New OleDb.OleDbDataAdapter
        ' The trailing comma is trimmed and ")" appended at the end, so no flags give "()" and two
        ' flags give "('A1','B2')".
        Dim strempty = "("

        If InStr(strFilename, ".xlsx") > 0 Then
            conClientv.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else
            conClientv.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
        End If
        If conClientv.State = ConnectionState.Open Then
            conClientv.Close()
        End If

        'bind data with ocr data grid(method -2)
        conClientv.Open()
        'moving only failed records from ocr
        sqlClientv = New OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0", conClientv)
        daClientv.SelectCommand = sqlClientv
        dsclientx.Clear()
        Dim dtx As New DataTable
        daClientv.Fill(dtx)
        conClientv.Close()
        Dim xv As Integer

        Dim drv As DataRowView
        ' Indices run up to Items.Count - 2, so the last grid item is not visited; setting
        ' SelectedIndex fires SelectionChanged, which updates pitem1 at each step.
        For i As Integer = 0 To datagridView1.Items.Count - 2
            datagridView1.SelectedIndex = i
            drv = datagridView1.SelectedItem
            xv = checkrecord(drv.Item(0), drv.Item(1))
            If xv = 1 Then
                ' Single quotes are doubled so an id containing an apostrophe stays one SQL
                ' literal when refresh3 splices the list in.
                strempty += "'" + drv.Item(0).ToString.Replace("'", "''") + "'" + ","
                ' Columns 11 and 10 are Passrecord and Remarks; these writes change the DataTable
                ' behind the grid, not the workbook.
                drv.Item(11) = 0
                drv.Item(10) = "Already Available at Server"
            End If
        Next

        Existing_check = strempty.ToString.TrimEnd(",")
        Existing_check += ")"

    End Function

    ''' <summary>
    ''' Uses the same walk, test and list format as Existing_check; only the remark written to
    ''' flagged rows differs.
    ''' </summary>
    Private Function Valideno_check() As String
        Dim conClientv As New OleDb.OleDbConnection
        Dim sqlClientv As New OleDb.OleDbCommand
        Dim dsclientx As New DataSet
        Dim daClientv As New OleDb.OleDbDataAdapter
        Dim strempty = "("

        If InStr(strFilename, ".xlsx") > 0 Then
            conClientv.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else
            conClientv.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
        End If
        If conClientv.State = ConnectionState.Open Then
            conClientv.Close()
        End If

        'bind data with ocr data grid(method -2)
        conClientv.Open()
        'moving only failed records from ocr
        sqlClientv = New OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0", conClientv)
        daClientv.SelectCommand = sqlClientv
        dsclientx.Clear()
        Dim dtx As New DataTable
        daClientv.Fill(dtx)
        conClientv.Close()
        Dim xv As Integer
        Dim drv As DataRowView
        For i As Integer = 0 To datagridView1.Items.Count - 2
            datagridView1.SelectedIndex = i
            drv = datagridView1.SelectedItem
            xv = checkrecord(drv.Item(0), drv.Item(1))
            If xv = 1 Then
                strempty += "'" + drv.Item(0).ToString.Replace("'", "''") + "'" + ","
                drv.Item(11) = 0
                drv.Item(10) = "Invalid Studentid"
            End If
        Next

        Valideno_check = strempty.ToString.TrimEnd(",")
        Valideno_check += ")"

    End Function

    Private Sub datagridView1_RowEditEnding(ByVal sender As Object, ByVal e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs)

    End Sub

    Private Sub datagridView2_RowEditEnding(ByVal sender As Object, ByVal e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs)

    End Sub
    ''' <summary>
    ''' On Delete, removes the workbook rows matching pitem1, the last deselected student id, and
    ''' qp6, then reloads the first grid from the sheet.
    ''' </summary>
    Private Sub datagridView1_KeyUp(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles datagridView1.KeyUp
        If e.Key = System.Windows.Input.Key.Delete Then

            Dim datarowView As DataRowView
            datarowView = datagridView1.SelectedItem

            citem1 = datarowView.Item(0).ToString
            delete_sheet(pitem1, qp6)
            refresh1()
        End If
    End Sub

    ''' <summary>
    ''' RemovedItems holds the row that lost selection; its first column, the student id, is kept
    ''' for the Delete key handler.
    ''' </summary>
    Private Sub datagridView1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles datagridView1.SelectionChanged
        If e.RemovedItems.Count > 0 Then
            Dim drv As DataRowView
            drv = e.RemovedItems(0)
            pitem1 = drv.Item(0).ToString
        End If
    End Sub
    ''' <summary>
    ''' On Delete, removes the response rows for pitem2 whose qpcode starts with qp6, then lists the
    ''' flagged ids again through refresh3.
    ''' </summary>
    Private Sub datagridView2_KeyUp(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles datagridView2.KeyUp
        If e.Key = System.Windows.Input.Key.Delete Then

            Dim datarowView As DataRowView
            datarowView = datagridView2.SelectedItem

            citem2 = datarowView.Item(0).ToString
            delete_response(pitem2, qp6)
            refresh3()
        End If
    End Sub

    Private Sub datagridView2_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles datagridView2.SelectionChanged
        ' Keeps the student id of the row leaving selection in the second grid for its Delete key
        ' handler.
        If e.RemovedItems.Count > 0 Then
            Dim drv As DataRowView
            drv = e.RemovedItems(0)
            pitem2 = drv.Item(0).ToString
        End If
    End Sub

    Private Sub clcentres_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub
End Class
