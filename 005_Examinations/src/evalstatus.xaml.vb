' Drives an examination status window that lists centres and batches from SQL Server functions and
' then shows status or response rows from an OLE DB source in a grid. Loading fills the centre
' list. Leaving the centre list refills the batch list from the chosen centres. The batch button
' turns the selections and two text boxes into one of several queries. Every OLE DB query uses
' positional "?" placeholders, so parameters must be added in the same order their placeholders
' appear in the SQL text.
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows


''' <summary>
''' Interaction logic for EvalStatus.xaml
''' </summary>
Partial Public Class EvalStatus


    ''' <summary>
    ''' Fills clcentres from the first column of the centre function's rows, ordered by
    ''' applicablecentre; a failed Open shows a message and leaves the list unchanged.
    ''' </summary>
    Private Sub EvaluationStatus_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles EvaluationStatus.Loaded


        Dim cn As SqlConnection = New SqlConnection(CN1)
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        ' The value "*" selects every centre through fn_applicablecentresall; any other value,
        ' including Nothing, goes to fn_applicablecentres as a filter.
        If applicablecentres = "*" Then
            da = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", cn)
        Else

            da = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", cn)
            da.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))
        End If

        da.SelectCommand.CommandType = System.Data.CommandType.Text
        Try
            da.Fill(dt)
        Finally
            ' Dispose runs in Finally so the connection closes even if Fill throws, but the
            ' exception itself is not caught here and leaves the Loaded handler.
            cn.Dispose()
        End Try
        clcentres.Items.Clear()
        For Each itm As DataRow In dt.Rows
            clcentres.Items.Add(itm.Item(0).ToString())

        Next

    End Sub

    ''' <summary>
    ''' Runs each time the centre list loses focus, rebuilding the batch list from the current
    ''' centre selection, so any earlier batch selection is lost when the items are cleared.
    ''' </summary>
    Private Sub clcentres_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles clcentres.LostFocus

        Dim ccode As String = ""
        Dim cc As String
        For Each item In clcentres.SelectedItems()
            cc = CType(item, String)
            ' Codes are concatenated with no separator, so selecting "AB Centre" and "CD Centre"
            ' sends "ABCD"; with nothing selected an empty string is sent, and an item shorter
            ' than two characters makes Substring throw.
            ccode = ccode & cc.Substring(0, 2)
        Next

        Dim connection3 As SqlClient.SqlConnection = Nothing

        connection3 = New SqlClient.SqlConnection(CN3)
        Try
            connection3.Open()
        Catch ex As Exception

            MsgBox("Error in connection.")
            Exit Sub
        End Try

        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        da = New SqlDataAdapter("SELECT * FROM fn_bcodes (@ccode)", connection3)
        da.SelectCommand.Parameters.AddWithValue("@ccode", ccode)
        da.SelectCommand.CommandType = System.Data.CommandType.Text
        Try
            da.Fill(dt)
        Finally
            connection3.Dispose()
        End Try
        clbatch.Items.Clear()
        For Each itm As DataRow In dt.Rows
            clbatch.Items.Add(itm.Item(0).ToString())
        Next


    End Sub

    ''' <summary>
    ''' Builds placeholder lists for the selected centres and batches, then picks one query by which
    ''' of the centre list, batch list, student id box (textbox1) and question paper box (textbox2)
    ''' are filled, and binds the result to datagridView1.
    ''' </summary>
    Private Sub batch_button_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles batch_button.Click

        Dim centrecodecon1 As String = ""
        Dim batchcodecon1 As String = ""
        Dim cc As String
        Dim centrecodes As New List(Of String)
        Dim batchcodes As New List(Of String)

        ' With no centre selected the filter still has exactly one placeholder, bound to
        ' defaultsccode, so centrecodecon1 is never empty.
        If clcentres.SelectedItems.Count = 0 Then
            centrecodecon1 = "centrecode in (?)"
            centrecodes.Add(defaultsccode)

        Else
            centrecodecon1 = "centrecode in ("
            For Each item In clcentres.SelectedItems()
                cc = CType(item, String)
                centrecodes.Add(cc.Substring(0, 2))
                centrecodecon1 &= "?,"
            Next
            ' TrimEnd drops the final comma, so two centres give "centrecode in (?,?," then
            ' "centrecode in (?,?)".
            centrecodecon1 = centrecodecon1.ToString.TrimEnd(",")
            centrecodecon1 &= ")"
        End If

        Dim fstring1 As String
        ' An empty batchcodecon1 means no batch filter, and the later branches test for "" to
        ' decide whether to append it.
        If clbatch.SelectedItems.Count = 0 Then
            batchcodecon1 = ""
        Else
            batchcodecon1 = " batchcode in ("
            For Each item In clbatch.SelectedItems()

                fstring1 = CType(item, String)
                batchcodes.Add(fstring1)
                batchcodecon1 &= "?,"
            Next
            batchcodecon1 = batchcodecon1.ToString.TrimEnd(",")
            batchcodecon1 &= ")"
        End If

        ' Only when the centre list holds more than ten entries and none is chosen, the centre
        ' filter is skipped entirely and estatusv3 is read by qpcode alone.
        If clcentres.SelectedItems.Count = 0 And clbatch.SelectedItems.Count = 0 And textbox1.Text = "" And Not textbox2.Text = "" And clcentres.Items.Count > 10 Then


            Dim myds As New DataSet
            Dim conn1 As OleDb.OleDbConnection = New OleDb.OleDbConnection
            Dim _sda As New OleDbDataAdapter
            Dim _sbuilder As New OleDbCommandBuilder
            Dim query As OleDbCommand = New OleDbCommand
            conn1.ConnectionString = CN5
            Try
            conn1.Open()

            query = New OleDbCommand("select * from estatusv3 where qpcode=? order by [uploaded count]", conn1)
            query.Parameters.AddWithValue("qpcode", textbox2.Text)
            _sda.SelectCommand = query
            myds.Clear()
            Dim _dtable As New DataTable
            _sda.Fill(_dtable)


                datagridView1.ItemsSource = _dtable.DefaultView
                ' Each row returned is counted as one participating centre in the status text.
                status1.Text = "Participating centres : " & _dtable.Rows.Count & "."
            Catch ex As Exception
                MsgBox("Error in finding status.")
            Finally
                conn1.Dispose()
            End Try


        Else


            ' With no centres selected, centrecodecon1 filters on the default centre
            ' (defaultsccode), bound after qpcode.
            If clbatch.SelectedItems.Count = 0 And textbox1.Text = "" And Not textbox2.Text = "" Then

                Dim myds As New DataSet
                Dim conn1 As OleDb.OleDbConnection = New OleDb.OleDbConnection
                Dim _sda As New OleDbDataAdapter
                Dim _sbuilder As New OleDbCommandBuilder
                Dim query As OleDbCommand = New OleDbCommand

                conn1.ConnectionString = CN5

                ' The centre placeholders are reused with the column name swapped to [centres
                ' Participating], so "centrecode in (?,?)" becomes "[centres Participating] in
                ' (?,?)".
                query = New OleDbCommand("select * from estatusv3 where qpcode=?  and " _
                                         & Replace(centrecodecon1, "centrecode", "[centres Participating]") _
                                         & " order by [uploaded count]", conn1)
                query.Parameters.AddWithValue("qpcode", textbox2.Text)
                AddListParameters(query, "centrecode", centrecodes)
                _sda.SelectCommand = query
                myds.Clear()
                Dim _dtable As New DataTable
                Try
                    conn1.Open()
                    _sda.Fill(_dtable)
                Catch ex As Exception
                    MsgBox("Error in finding status.") : Exit Sub
                Finally
                    conn1.Dispose()
                End Try
                Try


                    datagridView1.ItemsSource = _dtable.DefaultView
                    status1.Text = "Participating centres : " & _dtable.Rows.Count & "."
                Catch ex As Exception
                    MsgBox("Error in finding status.")
                End Try

            Else

                ' A batch selection with an empty student id produces two counts: students in
                ' response for the paper within the batches, and all students in the batches.
                If Not clbatch.SelectedItems.Count = 0 And textbox1.Text = "" And Not textbox2.Text = "" Then
                    Dim myds2 As New DataSet
                    Dim conn2 As OleDb.OleDbConnection = New OleDb.OleDbConnection
                    Dim _sda2 As New OleDbDataAdapter
                    Dim _sbuilder2 As New OleDbCommandBuilder

                    Dim query2 As OleDbCommand = New OleDbCommand

                    conn2.ConnectionString = CN5
                    Dim correction As String


                    ' batchcodecon1 appears twice in this text, once in each half of the union, so
                    ' the batch values must be bound twice.
                    correction = "select 'Number of students in Response',count(*)  from response where qpcode like ? and studentid in (select eno from batchassociation where " & batchcodecon1 & ") union select 'Total students in the batch',count(*) from  batchassociation where " & batchcodecon1

                    query2 = New OleDbCommand(correction, conn2)
                    ' The trailing "%" makes qpcode a prefix match: "QP1" also matches "QP1A".
                    query2.Parameters.AddWithValue("qpcode", textbox2.Text & "%")
                    AddListParameters(query2, "batchcode", batchcodes)
                    ' The second copy of the batch values fills the placeholders of the second
                    ' union half; the different name prefix has no effect on positional binding.
                    AddListParameters(query2, "batchcodetotal", batchcodes)
                    _sda2.SelectCommand = query2
                    myds2.Clear()
                    Dim _dtable2 As New DataTable
                    Try
                        conn2.Open()
                        _sda2.Fill(_dtable2)
                    Catch ex As Exception
                        MsgBox("Error in finding status.") : Exit Sub
                    Finally
                        conn2.Dispose()
                    End Try
                    Try

                        datagridView1.ItemsSource = _dtable2.DefaultView
                        ' Status is reset to "." because the row count here is not a centre count.
                        status1.Text = "."
                    Catch ex As Exception
                        MsgBox("Error in finding status.")
                    End Try


                Else


                    ' Both text boxes filled runs a response lookup by student id prefix and paper
                    ' prefix within the centres, plus the batches if any were chosen.
                    If Not textbox1.Text = "" And Not textbox2.Text = "" Then

                        Dim myds22 As New DataSet
                        Dim conn22 As OleDb.OleDbConnection = New OleDb.OleDbConnection
                        Dim _sda22 As New OleDbDataAdapter
                        Dim _sbuilder22 As New OleDbCommandBuilder
                        Dim query22 As OleDbCommand = New OleDbCommand
                        Dim query33 As String = ""

                        conn22.ConnectionString = CN5
                        If batchcodecon1 = "" Then
                            ' The student's response rows, as the batch branch reads them.
                            ' Placeholder order is studentid, qpcode, the centres, then the
                            ' batches, which matches the parameters added below.
                            query33 = "select * from response where studentid like ? and qpcode  like   ? and " & centrecodecon1
                        Else
                            query33 = "select * from response where studentid like ? and qpcode like  ? and " & centrecodecon1 & " and " & batchcodecon1
                        End If
                        query22 = New OleDbCommand(query33, conn22)
                        ' Input is trimmed and upper-cased before the wildcard, so " ab12 "
                        ' becomes "AB12%".
                        query22.Parameters.AddWithValue("studentid", UCase(Trim(textbox1.Text)) & "%")
                        query22.Parameters.AddWithValue("qpcode", UCase(Trim(textbox2.Text)) & "%")
                        AddListParameters(query22, "centrecode", centrecodes)
                        ' With no batch selected, batchcodes is empty and adds nothing, matching
                        ' the query text that has no batch placeholders.
                        AddListParameters(query22, "batchcode", batchcodes)
                        _sda22.SelectCommand = query22
                        myds22.Clear()
                        Dim _dtable22 As New DataTable
                        Try
                            conn22.Open()
                            _sda22.Fill(_dtable22)
                        Catch ex As Exception
                            MsgBox("Error in finding status.") : Exit Sub
                        Finally
                            conn22.Dispose()
                        End Try
                        Try

                            datagridView1.ItemsSource = _dtable22.DefaultView
                            status1.Text = "."
                        Catch ex As Exception
                            MsgBox("Error in finding status.")
                        End Try


                    Else

                        Dim squery As String
                        squery = ""

                        If Trim(textbox1.Text) <> "" And Trim(textbox2.Text) <> "" Then
                            If batchcodecon1 = "" Then
                                squery = "studentid like '" & UCase(Trim(textbox1.Text)) & "%' and qplink  like   '" & UCase(Trim(textbox2.Text)) & "%' and " & centrecodecon1
                            Else
                                squery = "studentid like '" & UCase(Trim(textbox1.Text)) & "%' and qplink like  '" & UCase(Trim(textbox2.Text)) & "%' and " & centrecodecon1 & " and " & batchcodecon1

                            End If

                        Else


                            If Not Trim(textbox1.Text) = "" Then
                                If batchcodecon1 = "" Then
                                    squery = "studentid like '" & UCase(Trim(textbox1.Text)) & "%'  and " & centrecodecon1
                                Else
                                    squery = "studentid like  '" & UCase(Trim(textbox1.Text)) & "%'  and " & centrecodecon1 & " and " & batchcodecon1
                                End If
                            Else
                                ' Reached when the student id is blank after trimming; only a
                                ' message is shown and no query runs.
                                MsgBox("Please give Studentid  to process.")
                                Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                            End If

                        End If
                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Adds one parameter per value, named by the prefix plus index, such as centrecode0 and
    ''' centrecode1; because OLE DB binds "?" by position, the call order across AddListParameters
    ''' and AddWithValue must match the placeholder order, and an empty list adds nothing.
    ''' </summary>
    Private Shared Sub AddListParameters(ByVal command As OleDbCommand, ByVal name As String, ByVal values As List(Of String))
        For i As Integer = 0 To values.Count - 1
            command.Parameters.AddWithValue(name & i.ToString(), values(i))
        Next
    End Sub

End Class
