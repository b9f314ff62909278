' Builds a marking scheme for a question paper code, one template range at a time. When the form
' loads, it fills the centre list. The first button either shows the scheme already stored for the
' entered code, or loads the subject list and the ordered template rows for the code's first six
' characters and sets the shared fields to the first row. Each press of the second button checks
' the entered range and marks, saves them through the insert_marking procedure, and moves the
' shared position forward within the current row or on to the next row until every row is done.
' The second button therefore relies on the fields the first button set.
Imports System.Data.SQLClient
Imports System.Windows.Controls
Partial Public Class markingscheme1
    ''' <summary>
    ''' Range of question numbers still to be filled in the current template row; cstart moves
    ''' forward after each save, while cend keeps the row's endqno.
    ''' </summary>
    Dim cstart, cend As Object
    Dim istart, iend As Object
    Dim rowcnt As Object
    ''' <summary>
    ''' Index into dtg of the row being filled, compared with rowcnt to detect the end.
    ''' </summary>
    Dim icount As Object
    ''' <summary>
    ''' Running question number across all rows, starting at 1, so that saved ranges are numbered
    ''' continuously whatever each row's own startqno is.
    ''' </summary>
    Dim pcount As Object
    ''' <summary>
    ''' Template rows ordered by position, each giving a section, a part, a type and a question
    ''' range.
    ''' </summary>
    Dim dtg As DataTable
    Dim dr As DataRow
    Dim keys(1) As DataColumn

    Private Sub markingscheme11_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles markingscheme11.Loaded
        Dim dtcenter As DataTable = New DataTable
        dtcenter = getcentres()
        clcentres.Items.Clear()
        clcentres.ItemsSource = dtcenter.DefaultView
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' Length 8 is the only format check, and it makes the later Substring(0, 6) calls safe
        ' from running short.
        If Trim(Textbox1.Text).Length <> 8 Then
            MsgBox("The qpcode should be entered in XXyyyy.N format")
        Else
            Dim connection As New SqlConnection(My.Settings.ExamDB)
            Try
                connection.Open()
            Catch ex As Exception
                MsgBox("Error in connection.")
                Exit Sub
            End Try
            Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            da = New SqlDataAdapter("SELECT * FROM fn_markingscheme1(@qpcode)", connection)
            da.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(dt)
            ' An existing scheme is only displayed; the template state and Button2 are left
            ' untouched.
            If dt.Rows.Count > 0 Then
                MsgBox("Marking scheme already available for this Qpcode.")
                datagrid1.ItemsSource = dt.DefaultView
                label3.Text = "Displaying " & dt.Rows.Count & " records."
            Else
                Dim dtsubj As New DataTable
                Dim dasubj As New SqlDataAdapter
                dasubj = New SqlDataAdapter("SELECT * FROM fn_subjects2(@papercode) where subject is not null", connection)
                ' The first six characters of the code select the paper whose subjects are listed.
                dasubj.SelectCommand.Parameters.AddWithValue("@papercode", Trim(Textbox1.Text).Substring(0, 6))
                dasubj.SelectCommand.CommandType = CommandType.Text
                dasubj.Fill(dtsubj)
                csubject.Items.Clear()
                For Each drsub As DataRow In dtsubj.Rows
                    csubject.Items.Add(drsub(0).ToString)
                Next
                dtg = New DataTable
                da = New SqlDataAdapter
                da = New SqlDataAdapter("SELECT * FROM fn_papercodesc (@papercode) order by position", connection)
                da.SelectCommand.Parameters.AddWithValue("@papercode", Trim(Textbox1.Text).Substring(0, 6))
                da.SelectCommand.CommandTimeout = 5000
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(dtg)
                ' Zero rows leaves Button2 as it was and reports that no template exists.
                rowcnt = dtg.Rows.Count
                If rowcnt > 0 Then
                    icount = 0
                    Groupbox1.Header = dtg.Rows(icount)("sectionname").ToString
                    Groupbox2.Header = dtg.Rows(icount)("partname").ToString
                    Groupbox3.Header = dtg.Rows(icount)("parttype").ToString
                    ' Val turns text that is empty or not numeric into 0.
                    cstart = Val(dtg.Rows(icount)("startqno").ToString)
                    cend = Val(dtg.Rows(icount)("endqno").ToString)
                    istart = cstart
                    iend = cend
                    ' Numbering of saved ranges restarts at 1 for each newly loaded template.
                    pcount = 1
                    callfillt(cstart, cend)
                    Button2.IsEnabled = True
                Else
                    MsgBox("No details available about the template.")
                End If

            End If
            Finally
                connection.Close()
            End Try

        End If
    End Sub

    Private Sub callfillt(ByVal cstart As Object, ByVal cend As Object)
        tfrom.Text = cstart
        tto.Text = cend
        tcm.Text = ""
        twm.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        ' From must equal the next unfilled question, so ranges within a row can neither skip nor
        ' overlap.
        If Val(tfrom.Text) = cstart Then
        Else
            MsgBox("From Qn number error.")
            Exit Sub
        End If
        If Val(tto.Text) >= cstart And Val(tto.Text) <= cend Then
        Else
            MsgBox("To Qn number error.")
            Exit Sub
        End If
        If Trim(tcm.Text) = "" Or Trim(twm.Text) = "" Then
            MsgBox("Correct marks/Wrong marks is empty.")
            Exit Sub
        End If
        ' Comma lists must have the same number of items, except that a two-item correct list may
        ' pair with a single wrong value, such as "4,2" with "-1".
        If InStr(tcm.Text, ",") > 0 Then
            Dim a() As String = (tcm.Text.Split(","))
            Dim b() As String = (twm.Text.Split(","))
            If a.Length <> b.Length Then
                If a.Length = 2 And b.Length = 1 Then
                Else
                    MsgBox("Multiple choice Pattern Error.")
                    Exit Sub
                End If
            End If

        Else
            If Not IsNumeric(tcm.Text) Or Not IsNumeric(twm.Text) Then
                MsgBox("Please Enter Numeric values.")
                Exit Sub
            End If
        End If
        ' Val reads only the leading number, so "6,1,1,1,1" gives 6 and still requires a subject.
        If Val(tcm.Text) > 0 And csubject.Text = "" Then
            MsgBox("Subject can not be empty.")
            Exit Sub
        End If
        If InStr(Trim(tcm.Text), ",") > 0 Then
            Dim i1 As Integer = Len(tcm.Text) - Len(tcm.Text.Replace(",", ""))
            Dim i2 As Integer = Len(twm.Text) - Len(twm.Text.Replace(",", ""))
            ' Passes when either list has four commas, both have equal counts, or correct has one
            ' comma and wrong has none; "6,1,1,1,1" with "0,0,0,0,0" passes on the four-comma
            ' test.
            If Not i1 = 4 And Not i1 = i2 And Not i2 = 4 Then
                If i1 = 1 And i2 = 0 Then
                Else
                    MsgBox("Please enter the marks for matrix match  questions in 6,1,1,1,1 format where 6 marks for all correct,otherwise 1 mark for each correct answer; 0,0,0,0,0 for wrong marks.")
                    Exit Sub
                End If

            End If
        End If

        Dim con As SqlConnection = New SqlConnection(CN3)
        Dim cmd As SqlCommand
        Dim param1, param2, param3, param4, param5, param6, param7, param8 As SqlParameter
        Dim ret As Object
        cmd = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "insert_marking"

        param1 = New SqlParameter("@qpcode", SqlDbType.VarChar)
        cmd.Parameters.Add(param1)
        param1.Value = Trim(Textbox1.Text)

        param2 = New SqlParameter("@correctmarks", SqlDbType.VarChar)
        cmd.Parameters.Add(param2)
        param2.Value = Trim(tcm.Text)

        param3 = New SqlParameter("@wrongmarks", SqlDbType.VarChar)
        cmd.Parameters.Add(param3)
        param3.Value = Trim(twm.Text)

        param4 = New SqlParameter("@group1", SqlDbType.VarChar)
        cmd.Parameters.Add(param4)
        ' Stored as subject-section:part::type, taken from the current group box headers.
        param4.Value = csubject.Text & "-" & Groupbox1.Header & ":" & Groupbox2.Header & "::" & Groupbox3.Header

        param5 = New SqlParameter("@markingcreator", SqlDbType.VarChar)
        cmd.Parameters.Add(param5)
        param5.Value = defaultuser

        param6 = New SqlParameter("@markingcreatedon", SqlDbType.VarChar)
        cmd.Parameters.Add(param6)
        ' The creation time is sent as text at minute precision.
        param6.Value = Convert.ToDateTime(Now()).ToString("yyyy-MM-dd HH:mm")
        param7 = New SqlParameter("@fromqn", SqlDbType.VarChar)
        cmd.Parameters.Add(param7)
        ' Example: pcount 6 with the range 11 to 15 is stored as 6 to 10, and pcount then becomes
        ' 11.
        param7.Value = pcount

        param8 = New SqlParameter("@toqn", SqlDbType.VarChar)
        cmd.Parameters.Add(param8)
        param8.Value = pcount + (Val(tto.Text) - Val(tfrom.Text))




        cmd.Connection = con
        ' With no Catch, a failed insert leaves the handler before the counters below change, so
        ' the same range is offered again.
        Try
            con.Open()
            ret = cmd.ExecuteScalar()
        Finally
            con.Close()
        End Try
        pcount = pcount + (Val(tto.Text) - Val(tfrom.Text) + 1)
        ' The next unfilled question follows straight after the saved range.
        cstart = Val(tto.Text) + 1
        If cstart <= cend Then
            callfillt(cstart, cend)
        Else
            ' The row is finished, so the form moves to the next template row and resets the
            ' headers and the range from it.
            icount = icount + 1
            If icount < rowcnt Then
                Groupbox1.Header = dtg.Rows(icount)("sectionname").ToString
                Groupbox2.Header = dtg.Rows(icount)("partname").ToString
                Groupbox3.Header = dtg.Rows(icount)("parttype").ToString
                cstart = Val(dtg.Rows(icount)("startqno").ToString)
                cend = Val(dtg.Rows(icount)("endqno").ToString)
                istart = cstart
                iend = cend
                callfillt(cstart, cend)

            Else
                ' All rows are saved, so Button2 is disabled until a new template is loaded.
                MsgBox("Completed")
                Button2.IsEnabled = False

            End If
        End If
    End Sub

End Class
