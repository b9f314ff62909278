' Runs a multi-page WPF wizard that creates an exam schedule. The first time each page is shown,
' its pick lists are filled from the database. Finish checks the entries, fills in defaults and
' calls createschedule. createschedule runs three stored procedures in order on one reused
' command, passing the QP code and exam id returned by the first into the other two, then copies
' the exam to each other selected centre. Per-page flags stop lists from being queried twice, and
' pagefinal_visited makes a second Finish reset the wizard instead of creating another schedule.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows
Partial Public Class Testschedule
    ''' <summary>
    ''' Page-loaded flags: 0 means the page's lists are not filled yet, 1 means they are. They are
    ''' declared without a type, so they hold Object values. Pages 2 and 4 set theirs only after a
    ''' successful load, so a failed connection leaves the flag at 0 and the next visit retries.
    ''' </summary>
    Dim page1visted = 0
    Dim page2visted = 0
    Dim page3visted = 0
    Dim page4visted = 0
    ''' <summary>
    ''' Set once the first Finish has called createschedule; after that, Finish takes the reset
    ''' branch.
    ''' </summary>
    Dim pagefinal_visited = 0

    Private Sub Window1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Window1.Loaded
    End Sub

    ''' <summary>
    ''' Cancel hides the wizard control rather than closing the window, so the entries stay in
    ''' place.
    ''' </summary>
    Private Sub Schedule_create1_Cancel(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Schedule_create1.Cancel
        Schedule_create1.Visibility = Windows.Visibility.Hidden
    End Sub

    ''' <summary>
    ''' Runs on every page change and branches on the XAML name of the page now shown; a page
    ''' reaches the database only while its flag is still 0.
    ''' </summary>
    Private Sub Schedule_create1_PageChanged(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Schedule_create1.PageChanged
        Dim current As String
        Dim i As Integer
        current = Schedule_create1.CurrentPage.Name
        Select Case current
            Case "IntroPage"
                'do nothing
            Case "Page1"
                If page1visted = 0 Then
                    ' Template codes are taken from the first column of each row that the
                    ' "EE_gettemplate" lookup returns. The list is cleared first, so a repeated
                    ' load cannot duplicate entries.
                    Dim sov As New DBClass.Sovereign()
                    Dim dt As New DataTable
                    dt = sov.getExamData("EE_gettemplate")
                    ctemplate.Items.Clear()
                    For Each dr In dt.Rows
                        ctemplate.Items.Add(dr.Item(0).ToString())
                    Next
                    page1visted = 1
                Else

                End If

            Case "Page2"
                If page2visted = 0 Then
                    Dim con As New SqlConnection(My.Settings.EExaminations)
                    ' If the connection cannot open, the handler returns before page2visted is
                    ' set, so the subject lists stay as they were and loading is tried again on
                    ' the next visit.
                    Try
                        con.Open()
                    Catch ex As Exception
                        MsgBox("Error in connection. Please check the network connection or try again.")
                        Exit Sub
                    End Try
                    Try
                    Dim dt = New DataTable
                    Dim da As New SqlDataAdapter
                    ' One query fills all six subject boxes with the same list, so any subject can
                    ' be picked in any slot; each box is cleared before it is refilled.
                    da = New SqlDataAdapter("SELECT subjectname FROM fn_subjects ()", con)
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(dt)
                    cs1.Items.Clear()
                    cs2.Items.Clear()
                    cs3.Items.Clear()
                    cs4.Items.Clear()
                    cs5.Items.Clear()
                    cs6.Items.Clear()

                    For Each dr As DataRow In dt.Rows
                        cs1.Items.Add(dr(0).ToString())
                        cs2.Items.Add(dr(0).ToString())
                        cs3.Items.Add(dr(0).ToString())
                        cs4.Items.Add(dr(0).ToString())
                        cs5.Items.Add(dr(0).ToString())
                        cs6.Items.Add(dr(0).ToString())
                    Next
                    Catch ex As Exception
                        MsgBox("Error in connection. Please check the network connection or try again.")
                        Exit Sub
                    Finally
                        con.Close()
                    End Try
                    page2visted = 1
                Else

                End If


            Case "Page3"
                If page3visted = 0 Then
                    page3visted = 1
                Else

                End If


            Case "Page4"
                If page4visted = 0 Then
                    Dim conapplicablecentre As New SqlConnection(CN1A)
                    Try
                        conapplicablecentre.Open()
                    Catch ex As Exception
                        MsgBox("Error in connection. Please check the network connection or try again.")
                        Exit Sub
                    End Try
                    Dim dtapplicablecentre = New DataTable
                    Dim daapplicablecentre As New SqlDataAdapter
                    ' "*" means every centre applies, so the function without parameters is used.
                    ' Any other value is passed as @applicablecentres, and Nothing is sent as an
                    ' empty string.
                    If applicablecentres = "*" Then
                        daapplicablecentre = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", conapplicablecentre)
                    Else
                        daapplicablecentre = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@applicablecentres) order by applicablecentre", conapplicablecentre)
                        daapplicablecentre.SelectCommand.Parameters.AddWithValue("@applicablecentres", If(applicablecentres, ""))
                    End If
                    daapplicablecentre.SelectCommand.CommandType = CommandType.Text
                    daapplicablecentre.Fill(dtapplicablecentre)
                    clcentres.Items.Clear()
                    ' The default centre is added first, ahead of the query rows. createschedule
                    ' skips it when copying, because the exam is created for that centre in the
                    ' first place.
                    clcentres.Items.Add(defaultsccode)
                    For Each drc As DataRow In dtapplicablecentre.Rows
                        clcentres.Items.Add(drc(0).ToString())
                    Next
                    conapplicablecentre.Close()

                    ' These labels show the same defaultsccode and defaultuser values that
                    ' createschedule later sends as the centre code and creator parameters.
                    lscode.Text = "Centre Code : " + defaultsccode
                    luser.Text = "Creator : " + defaultuser
                    page4visted = 1
                Else

                End If
        End Select

    End Sub

    Private Sub Schedule_create1_Finish(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Schedule_create1.Finish
        ' The first Finish validates and creates. A blank required field exits before the flag is
        ' set, so the user can correct it and press Finish again.
        If pagefinal_visited = 0 Then
            ' Class, max marks, test type, paper type, phase, template and test date are required.
            ' The user is sent back to the first one that is empty.
            If Trim(cclass.Text) = "" Then
                MsgBox("Please fill the class.")
                cclass.Focus()
                Exit Sub
            End If
            If Trim(lmax.Text) = "" Then
                MsgBox("Please fill in the max. marks.")
                lmax.Focus()
                Exit Sub
            End If
            ' A blank shared field falls back to the user's own centre code instead of blocking
            ' Finish.
            If Trim(tshared.Text) = "" Then
                tshared.Text = defaultsccode
            End If
            If Trim(ttesttype.Text) = "" Then
                MsgBox("Please fill in the test type.")
                ttesttype.Focus()
                Exit Sub
            End If
            If Trim(cptype.Text) = "" Then
                MsgBox("Please fill in the paper type.")
                cptype.Focus()
                Exit Sub
            End If
            If Trim(cphase.Text) = "" Then
                MsgBox("Please fill in the Phase.")
                cphase.Focus()
                Exit Sub
            End If
            If Trim(ctemplate.Text) = "" Then
                MsgBox("Please fill in the template details.")
                ctemplate.Focus()
                Exit Sub
            End If
            ' IsDate rejects both blank text and text that cannot be read as a date.
            If Not IsDate(testdate.Text) Then
                MsgBox("Please fill in a valid test date.")
                testdate.Focus()
                Exit Sub
            End If
            ' Optional fields left blank are sent as "*" rather than as empty strings.
            If Trim(tblot.Text) = "" Then
                tblot.Text = "*"
            End If
            If Trim(tblot1.Text) = "" Then
                tblot1.Text = "*"
            End If
            If Trim(cincharge.Text) = "" Then
                cincharge.Text = "*"
            End If
            If Trim(cvenue.Text) = "" Then
                cvenue.Text = "*"
            End If

            ' createschedule reports its own errors and may return early; the flag is set
            ' afterwards either way.
            createschedule()

            pagefinal_visited = 1

        Else

            ' On a second press the wizard's items are cleared and Finish is disabled, so the same
            ' window cannot create a second schedule; Cancel and going back stay enabled.
            Schedule_create1.Items.Clear()
            Schedule_create1.CanCancel = True
            Schedule_create1.InputBindings.Clear()
            Schedule_create1.CanFinish = False
            Schedule_create1.CanSelectPreviousPage = True

        End If
    End Sub
    Private Sub createschedule()
        ' One connection and one command serve every stored-procedure call. Each step opens the
        ' connection, reads, closes it and clears the parameters, so that names such as @examid
        ' and @qpcode can be added again by the next step.
        Dim cnx As New SqlConnection(CN3)


        Dim cmdqp As New SqlCommand
        cmdqp.CommandType = CommandType.StoredProcedure
        Dim stmt As String = ""
        Dim spa As SqlParameter


        '------connection to create QPCode

        cmdqp.CommandText = "spexam_createqp"
        spa = New SqlParameter("@centrecode", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = defaultsccode

        spa = New SqlParameter("@examcreator", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        ' ProperCase capitalises the first letter of each word and lowercases the rest, so "  exam
        ' CELL " becomes "Exam Cell" after Trim.
        spa.Value = StrConv(Trim(defaultuser), VbStrConv.ProperCase)


        ' Both start at 0. If the procedure returns no rows they stay 0 and are passed on as 0. If
        ' it returns several rows, the last row wins because the loop overwrites them.
        Dim qpcode As Object = 0
        Dim examid As Object = 0
        Dim dr As SqlDataReader
        Try
            With cmdqp
                .Connection = cnx
                cnx.Open()
                dr = .ExecuteReader
                While dr.Read
                    qpcode = dr.GetValue(0)
                    examid = dr.GetValue(1)
                End While
                dr.Close()
            End With

        Catch ex As Exception
            ' Shows the full exception text and stops, so later steps do not run. No transaction
            ' spans the calls, so work done by steps that already finished stays in place.
            MsgBox(ex.ToString())
            cnx.Close()
            Exit Sub
        End Try
        cnx.Close()
        cmdqp.Parameters.Clear()

        '-----create paperid

        cmdqp.CommandText = "spexam_createpaperid"
        spa = New SqlParameter("@class", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = Trim(cclass.Text)

        spa = New SqlParameter("@testtype", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        ' Test type is upper-cased rather than proper-cased: "unit test" becomes "UNIT TEST".
        spa.Value = StrConv(Trim(ttesttype.Text), VbStrConv.Uppercase)

        spa = New SqlParameter("@papertype", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cptype.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@originallot", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(tblot.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@phase", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cphase.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@shared", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(tshared.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@maxmarks", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        ' Max marks is sent as text, and ProperCase leaves digits alone, so "100" stays "100".
        spa.Value = StrConv(Trim(lmax.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@remarkp", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(tremark.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@templatecode", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(ctemplate.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@subject1", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cs1.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@subject2", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cs2.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@subject3", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cs3.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@subject4", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cs4.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@subject5", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cs5.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@subject6", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cs6.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@paper_creator", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(defaultuser), VbStrConv.ProperCase)

        ' The QP code and exam id from the first step link this paper to the exam created there.
        spa = New SqlParameter("@qpcode", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = qpcode

        spa = New SqlParameter("@examid", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = examid


        Dim paperid As Object = 0
        Dim dr1 As SqlDataReader
        Try
            With cmdqp
                .Connection = cnx
                cnx.Open()
                dr1 = .ExecuteReader
                While dr1.Read
                    paperid = dr1.GetValue(0)
                End While
                dr1.Close()
            End With

        Catch ex As Exception
            MsgBox(ex.ToString())
            cnx.Close()
            Exit Sub
        End Try
        cnx.Close()

        cmdqp.Parameters.Clear()


        '---- create scheduleid


        cmdqp.CommandText = "spexam_createscheduleid"
        ' The date is sent as yyyy-MM-dd text, so the format the procedure receives does not
        ' depend on the machine's culture settings.
        spa = New SqlParameter("@testdate", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        ' Finish has already checked that the date can be read before this runs.
        spa.Value = Convert.ToDateTime(testdate.Text).ToString("yyyy-MM-dd")

        spa = New SqlParameter("@teststart", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        ' Times are sent as 24-hour HH:mm, so 2:30 PM becomes "14:30". If the value is Nothing,
        ' Convert.ToDateTime gives DateTime.MinValue, which is sent as "00:00".
        spa.Value = Convert.ToDateTime(starttime.Value).ToString("HH:mm")

        spa = New SqlParameter("@testend", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = Convert.ToDateTime(endtime.Value).ToString("HH:mm")

        spa = New SqlParameter("@batchlot", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(tblot1.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@venue", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cvenue.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@examincharge", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(cincharge.Text), VbStrConv.ProperCase)


        spa = New SqlParameter("@remarkt", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(Tremark1.Text), VbStrConv.ProperCase)

        spa = New SqlParameter("@schedule_creator", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = StrConv(Trim(defaultuser), VbStrConv.ProperCase)


        ' This step receives the same exam id and QP code as the paper step, which ties the
        ' schedule to that exam.
        spa = New SqlParameter("@examid", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = examid


        spa = New SqlParameter("@qpcode", SqlDbType.VarChar)
        cmdqp.Parameters.Add(spa)
        spa.Value = qpcode

        Dim scheduleid As Object = 0
        Dim dr2 As SqlDataReader
        Try
            With cmdqp
                .Connection = cnx
                cnx.Open()
                dr2 = .ExecuteReader
                While dr2.Read
                    scheduleid = dr2.GetValue(0)
                End While
                dr2.Close()
            End With

        Catch ex As Exception
            MsgBox(ex.ToString())
            cnx.Close()
            Exit Sub
        End Try
        cnx.Close()

        'add all centres to the schedule
        For Each sccode As String In clcentres.SelectedItems
            ' Parameters are cleared at the start of each pass, so the previous centre's
            ' parameters never carry over, including the lone @centrecode added for a skipped
            ' centre.
            cmdqp.Parameters.Clear()
            cmdqp.CommandText = "spexam_copyid"
            spa = New SqlParameter("@centrecode", SqlDbType.VarChar)
            cmdqp.Parameters.Add(spa)
            ' Only the first two characters of the list item are used as the centre code, so every
            ' item must start with its two-character code. Comparing that code with defaultsccode
            ' skips the centre the exam was created for.
            spa.Value = sccode.ToString().Substring(0, 2)
            If Not sccode.ToString().Substring(0, 2) = defaultsccode Then
                spa = New SqlParameter("@examid", SqlDbType.VarChar)
                cmdqp.Parameters.Add(spa)
                spa.Value = examid
                Try
                    With cmdqp
                        .Connection = cnx
                        cnx.Open()
                        ' Nothing is read back. A failure here stops copying to the remaining
                        ' centres, and the centres already copied keep their copies.
                        .ExecuteNonQuery()
                        cnx.Close()
                    End With

                Catch ex As Exception
                    MsgBox(ex.ToString())
                    cnx.Close()
                    Exit Sub
                End Try
            Else

            End If


        Next
        ' This label is reached only when every step and every copy has succeeded, since each
        ' error path exits first.
        Lqpcode.Visibility = Windows.Visibility.Visible
        Lqpcode.Content = "You have created a new QPCode :  " & qpcode


    End Sub

    Private Sub Window1_Loaded_1(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub
End Class
