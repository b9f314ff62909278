' Loads the lookup lists when the window opens, then turns the filled-in form into exam records
' through a chain of stored procedures when the button is clicked. The Loaded handler fills the
' centre list from CN1, and fills the six subject boxes and the template box from CN3.
' Button1_Click checks the required fields and fills defaults, then calls createschedule. That
' method reuses one command and one connection for four procedures in order; the qpcode and examid
' returned by the first one are passed to every later step. On any failure it shows the exception
' and stops, and this code does not undo the steps already run.
Imports System.Data.SqlClient
Imports Microsoft.Windows.Controls
Public Class Testschedules
    Private Sub Testschedules1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Testschedules1.Loaded

        ' The default centre code and user are shown here; createschedule reads the same globals
        ' again rather than these labels.
        lscode.Text = defaultsccode
        luser.Text = defaultuser

        Dim ce1 As New SqlConnection(CN1)
        Dim drRow1 As DataRow
        Dim drRow2 As DataRow

        ' If the connection cannot be opened, the handler returns before any list is filled, so
        ' every box on the form stays empty.
        Try
            ce1.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim dt As DataTable
        dt = New DataTable
        Dim SDA1 As SqlDataAdapter
        SDA1 = New SqlDataAdapter
        ' A value of "*" selects every centre through the parameterless function. Any other value
        ' is passed as a parameter, and Nothing is sent as an empty string.
        If applicablecentres = "*" Then
            SDA1 = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", ce1)
        Else
            SDA1 = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@applicablecentres) order by applicablecentre", ce1)
            SDA1.SelectCommand.Parameters.AddWithValue("@applicablecentres", If(applicablecentres, ""))
        End If
        SDA1.SelectCommand.CommandType = CommandType.Text
        Try
            SDA1.Fill(dt)
        Catch ex As Exception
            ce1.Close()
            MsgBox(ex.ToString)
            Exit Sub
        End Try

        ' The list is bound to the table's DefaultView, so each item is a DataRowView. The centre
        ' loop in createschedule reads each item by its "applicablecentre" column, so that column
        ' name must match the function's output.
        clcentres.Items.Clear()

        clcentres.ItemsSource = dt.DefaultView
        ce1.Close()

        Dim ce3 As New SqlConnection(CN3)

        Try
            ce3.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim dt3 As DataTable
        dt3 = New DataTable
        Dim SDA3 As SqlDataAdapter
        SDA3 = New SqlDataAdapter

        SDA3 = New SqlDataAdapter("SELECT subjectname FROM fn_subjects ()", ce3)
        SDA3.SelectCommand.CommandType = CommandType.Text
        SDA3.Fill(dt3)
        ce3.Close()

        Me.cs1.Items.Clear()
        Me.cs2.Items.Clear()
        Me.cs3.Items.Clear()
        Me.cs4.Items.Clear()
        Me.cs5.Items.Clear()
        Me.cs6.Items.Clear()

        ' The one subject query is copied into all six boxes, so the same subject can be chosen in
        ' more than one slot. Only column 0 (subjectname) is used.
        For Each drRow1 In dt3.Rows
            Me.cs1.Items.Add(drRow1.Item(0).ToString)
            Me.cs2.Items.Add(drRow1.Item(0).ToString)
            Me.cs3.Items.Add(drRow1.Item(0).ToString)
            Me.cs4.Items.Add(drRow1.Item(0).ToString)
            Me.cs5.Items.Add(drRow1.Item(0).ToString)
            Me.cs6.Items.Add(drRow1.Item(0).ToString)
        Next

        Dim ce5 As New SqlConnection(CN3)

        Try
            ce5.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim dt5 As DataTable
        dt5 = New DataTable
        Dim SDA7 As SqlDataAdapter
        SDA7 = New SqlDataAdapter

        ' The literal '%' is passed as the function's argument. DISTINCT keeps each template code
        ' once, even if the function returns it on several rows.
        SDA7 = New SqlDataAdapter("SELECT DISTINCT templatecode FROM fn_template ('%')", ce5)
        SDA7.SelectCommand.CommandType = CommandType.Text
        SDA7.Fill(dt5)
        ce5.Close()

        Me.ctemplate.Items.Clear()
        For Each drRow2 In dt5.Rows
            Me.ctemplate.Items.Add(drRow2.Item(0).ToString)
        Next

    End Sub

    ''' <summary>
    ''' Checks run top to bottom, and the first missing field shows its message and stops. Optional
    ''' fields are written back with defaults, so createschedule always reads non-empty text: the
    ''' shared field gets the default centre code, and the lots, in-charge and venue fields get "*".
    ''' Free-text fields with no check, such as the remarks and the six subjects, may still be
    ''' empty.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        If Trim(cclass.Text) = "" Then MsgBox("Please fill the class.") : Exit Sub
        ' IsDate gates the later Convert.ToDateTime on the same text, so the schedule step does
        ' not meet unparseable date text.
        If Not IsDate(testdate.Text) Then MsgBox("Please fill in a valid test date.") : Exit Sub

        If Trim(lmax.Text) = "" Then MsgBox("Please fill in the max. marks.") : Exit Sub
        If Trim(tshared.Text) = "" Then tshared.Text = defaultsccode
        If Trim(ttesttype.Text) = "" Then MsgBox("Please fill in the test type.") : Exit Sub
        If Trim(cptype.Text) = "" Then MsgBox("Please fill in the paper type.") : Exit Sub
        If Trim(cphase.Text) = "" Then MsgBox("Please fill in the Phase.") : Exit Sub
        If Trim(ctemplate.Text) = "" Then MsgBox("Please fill in the template details.") : Exit Sub
        If Trim(tblot.Text) = "" Then tblot.Text = "*"
        If Trim(tblot1.Text) = "" Then tblot1.Text = "*"
        If Trim(cincharge.Text) = "" Then cincharge.Text = "*"
        If Trim(cvenue.Text) = "" Then cvenue.Text = "*"

        createschedule()
    End Sub

    ''' <summary>
    ''' Runs four procedure steps in sequence on one command. First spexam_createqp returns qpcode
    ''' and examid, then spexam_createpaperid and spexam_createscheduleid run, then spexam_copyid
    ''' runs once per selected centre other than the default. The command object and its connection
    ''' are opened and closed around each step.
    ''' </summary>
    Private Sub createschedule()

        Dim cnn As New SqlConnection(CN3)
        Dim comm3 As New SqlCommand
        comm3.CommandType = CommandType.StoredProcedure
        Dim qpcode As String = ""

        comm3.CommandText = "spexam_createqp"
        Dim param6 As SqlParameter

        param6 = New SqlParameter("@centrecode", SqlDbType.VarChar)
        comm3.Parameters.Add(param6)
        param6.Value = defaultsccode

        Dim param7 As SqlParameter
        param7 = New SqlParameter("@examcreator", SqlDbType.VarChar)
        comm3.Parameters.Add(param7)
        ' ProperCase capitalises each word after trimming, so " exam office " is sent as "Exam
        ' Office". The same conversion is applied to most text parameters below.
        param7.Value = StrConv(Trim(defaultuser), VbStrConv.ProperCase)

        Dim qpcode2, examid As Object
        Dim dr As SqlDataReader
        Try
            comm3.Connection = cnn
            cnn.Open()
            ' Both values start at 0, so a procedure that returns no row passes 0 to every later
            ' step. If it returns several rows, the loop keeps the last row's values.
            qpcode2 = 0
            examid = 0
            dr = comm3.ExecuteReader()
            While dr.Read()
                qpcode2 = dr.GetValue(0)
                examid = dr.GetValue(1)
            End While
            dr.Close()
        Catch ex As Exception
            cnn.Close()
            MsgBox(ex.ToString)
            Exit Sub

        End Try
        cnn.Close()

        ' Parameters must be cleared before the command is reused. Otherwise the previous
        ' procedure's parameters would be sent along with the next procedure's.
        comm3.Parameters.Clear()

        comm3.CommandText = "spexam_createpaperid"

        Dim param As SqlParameter

        param = New SqlParameter("@class", SqlDbType.VarChar)
        comm3.Parameters.Add(param)
        param.Value = Trim(cclass.Text)

        Dim param2 As SqlParameter
        param2 = New SqlParameter("@testtype", SqlDbType.VarChar)
        comm3.Parameters.Add(param2)
        param2.Value = StrConv(Trim(ttesttype.Text), VbStrConv.ProperCase)

        Dim param4 As SqlParameter
        param4 = New SqlParameter("@papertype", SqlDbType.VarChar)
        comm3.Parameters.Add(param4)
        param4.Value = StrConv(Trim(cptype.Text), VbStrConv.ProperCase)

        Dim param9 As SqlParameter
        param9 = New SqlParameter("@originallot", SqlDbType.VarChar)
        comm3.Parameters.Add(param9)
        param9.Value = StrConv(Trim(tblot.Text), VbStrConv.ProperCase)

        Dim param1 As SqlParameter
        param1 = New SqlParameter("@phase", SqlDbType.VarChar)
        comm3.Parameters.Add(param1)
        param1.Value = StrConv(Trim(cphase.Text), VbStrConv.ProperCase)

        Dim param5 As SqlParameter
        param5 = New SqlParameter("@shared", SqlDbType.VarChar)
        comm3.Parameters.Add(param5)
        param5.Value = StrConv(Trim(tshared.Text), VbStrConv.ProperCase)

        Dim param10 As SqlParameter
        param10 = New SqlParameter("@maxmarks", SqlDbType.VarChar)
        comm3.Parameters.Add(param10)
        ' Max marks is sent as text. ProperCase leaves digits unchanged, so "100" stays "100".
        param10.Value = StrConv(Trim(lmax.Text), VbStrConv.ProperCase)

        Dim param11 As SqlParameter
        param11 = New SqlParameter("@remarkp", SqlDbType.VarChar)
        comm3.Parameters.Add(param11)
        param11.Value = StrConv(Trim(tremark.Text), VbStrConv.ProperCase)

        Dim param12 As SqlParameter
        param12 = New SqlParameter("@templatecode", SqlDbType.VarChar)
        comm3.Parameters.Add(param12)
        param12.Value = StrConv(Trim(ctemplate.Text), VbStrConv.ProperCase)

        Dim param20 As SqlParameter
        param20 = New SqlParameter("@subject1", SqlDbType.VarChar)
        comm3.Parameters.Add(param20)
        param20.Value = StrConv(Trim(cs1.Text), VbStrConv.ProperCase)

        Dim param15 As SqlParameter
        param15 = New SqlParameter("@subject2", SqlDbType.VarChar)
        comm3.Parameters.Add(param15)
        param15.Value = StrConv(Trim(cs2.Text), VbStrConv.ProperCase)

        Dim param16 As SqlParameter
        param16 = New SqlParameter("@subject3", SqlDbType.VarChar)
        comm3.Parameters.Add(param16)
        param16.Value = StrConv(Trim(cs3.Text), VbStrConv.ProperCase)

        Dim param17 As SqlParameter
        param17 = New SqlParameter("@subject4", SqlDbType.VarChar)
        comm3.Parameters.Add(param17)
        param17.Value = StrConv(Trim(cs4.Text), VbStrConv.ProperCase)

        Dim param18 As SqlParameter
        param18 = New SqlParameter("@subject5", SqlDbType.VarChar)
        comm3.Parameters.Add(param18)
        param18.Value = StrConv(Trim(cs5.Text), VbStrConv.ProperCase)

        Dim param19 As SqlParameter
        param19 = New SqlParameter("@subject6", SqlDbType.VarChar)
        comm3.Parameters.Add(param19)
        param19.Value = StrConv(Trim(cs6.Text), VbStrConv.ProperCase)

        Dim param8, param3 As SqlParameter
        param8 = New SqlParameter("@paper_creator", SqlDbType.VarChar)
        comm3.Parameters.Add(param8)
        param8.Value = StrConv(Trim(defaultuser), VbStrConv.ProperCase)

        ' The pair returned by spexam_createqp ties the paper to that question paper and exam.
        param3 = New SqlParameter("@qpcode", SqlDbType.VarChar)
        comm3.Parameters.Add(param3)
        param3.Value = qpcode2

        Dim param22 As SqlParameter
        param22 = New SqlParameter("@examid", SqlDbType.VarChar)
        comm3.Parameters.Add(param22)
        param22.Value = examid

        Dim scode2 As Object
        scode2 = 0

        Try
            comm3.Connection = cnn
            cnn.Open()
            dr = comm3.ExecuteReader()
            While dr.Read()
                scode2 = dr.GetValue(0)

            End While
            dr.Close()
        Catch ex As Exception
            cnn.Close()
            MsgBox(ex.ToString)
            Exit Sub

        End Try
        cnn.Close()

        comm3.Parameters.Clear()

        comm3.CommandText = "spexam_createscheduleid"

        Dim param21 As SqlParameter
        param21 = New SqlParameter("@testdate", SqlDbType.VarChar)
        comm3.Parameters.Add(param21)
        ' The date text is parsed with the current culture and re-sent as yyyy-MM-dd text. The
        ' start and end times are sent in 24-hour HH:mm form, so 2:30 PM becomes "14:30".
        param21.Value = Convert.ToDateTime(testdate.Text).ToString("yyyy-MM-dd")

        param = New SqlParameter("@teststart", SqlDbType.VarChar)
        comm3.Parameters.Add(param)
        param.Value = Convert.ToDateTime(starttime.Value).ToString("HH:mm")

        param2 = New SqlParameter("@testend", SqlDbType.VarChar)
        comm3.Parameters.Add(param2)
        param2.Value = Convert.ToDateTime(endtime.Value).ToString("HH:mm")

        Dim param23 As SqlParameter
        param23 = New SqlParameter("@batchlot", SqlDbType.VarChar)
        comm3.Parameters.Add(param23)
        param23.Value = StrConv(Trim(tblot1.Text), VbStrConv.ProperCase)

        Dim param14 As SqlParameter
        param14 = New SqlParameter("@venue", SqlDbType.VarChar)
        comm3.Parameters.Add(param14)
        param14.Value = StrConv(Trim(cvenue.Text), VbStrConv.ProperCase)

        Dim param13 As SqlParameter
        param13 = New SqlParameter("@examincharge", SqlDbType.VarChar)
        comm3.Parameters.Add(param13)
        param13.Value = StrConv(Trim(cincharge.Text), VbStrConv.ProperCase)

        Dim param25 As SqlParameter
        param25 = New SqlParameter("@remarkt", SqlDbType.VarChar)
        comm3.Parameters.Add(param25)
        param25.Value = StrConv(Trim(Tremark1.Text), VbStrConv.ProperCase)

        Dim param24 As SqlParameter
        param24 = New SqlParameter("@schedule_creator", SqlDbType.VarChar)
        comm3.Parameters.Add(param24)
        param24.Value = StrConv(Trim(defaultuser), VbStrConv.ProperCase)

        Dim param28, param29 As SqlParameter
        ' After the Clear above, examid and qpcode must be added again for the schedule step. Both
        ' are the values from the first procedure.
        param28 = New SqlParameter("@examid", SqlDbType.VarChar)
        comm3.Parameters.Add(param28)
        param28.Value = examid

        param29 = New SqlParameter("@qpcode", SqlDbType.VarChar)
        comm3.Parameters.Add(param29)
        param29.Value = qpcode2

        Dim scode As Object
        scode = 0
        Try
            comm3.Connection = cnn
            cnn.Open()
            dr = comm3.ExecuteReader()
            While dr.Read()
                scode = dr.GetValue(0)

            End While
            dr.Close()
        Catch ex As Exception
            cnn.Close()
            MsgBox(ex.ToString)
            Exit Sub

        End Try
        cnn.Close()

        Dim ccode As String
        ' Each selected row's applicablecentre value must start with the two-character centre code.
        ' Substring throws on anything shorter.
        For Each centre As DataRowView In clcentres.SelectedItems()
            ' The first two characters are compared with defaultsccode. The default centre is
            ' skipped, because the exam was already created there; every other selected centre
            ' gets a spexam_copyid call with examid. For the default centre, @centrecode is added
            ' but the command is never run.
            ccode = centre("applicablecentre").ToString
            comm3.Parameters.Clear()
            comm3.CommandText = "spexam_copyid"
            Dim param27 As SqlParameter
            param27 = New SqlParameter("@centrecode", SqlDbType.VarChar)
            comm3.Parameters.Add(param27)
            param27.Value = ccode.ToString.Substring(0, 2)
            If ccode.ToString.Substring(0, 2) <> defaultsccode Then
                Dim param30 As SqlParameter
                param30 = New SqlParameter("@examid", SqlDbType.VarChar)
                comm3.Parameters.Add(param30)
                param30.Value = examid

                ' Each copy opens and closes the connection itself. If one centre fails, the loop
                ' exits, and centres earlier in the selection stay copied while later ones are not
                ' processed.
                Try
                    comm3.Connection = cnn
                    cnn.Open()
                    comm3.ExecuteNonQuery()
                    cnn.Close()
                Catch ex As Exception
                    cnn.Close()
                    MsgBox(ex.ToString)
                    Exit Sub

                End Try
            Else
            End If


        Next
        ' This line is reached only when every step succeeded. It shows the code from the first
        ' procedure, or 0 if that procedure returned no row.
        lqpcode.Text = qpcode2

    End Sub

End Class
