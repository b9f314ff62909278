' Validates registration form input and looks up test schedules and fees through stored
' procedures. The validate functions return an empty string when the input is blank, still shows
' its hint text, or passes. Otherwise they return an error message for the caller to show. When
' the test date field loses focus, its text is checked, and if the program and test centre are
' also filled, checktest finds the schedule, which sets scheduleid and then fills the fee fields.
' Each database helper builds a SqlParameter array and passes it with a procedure name to
' newreg.filldatatable.
Partial Public Class Reg15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches either a quoted local part or one that starts and ends with a letter or digit and
    ''' has no consecutive dots, then a domain that is either a bracketed group of four dotted 1–3
    ''' digit numbers or dotted labels ending in a 2–6 letter suffix.
    ''' </summary>
    Private Function IsValidEmail1(ByVal strIn As String) As Boolean
        ' Return true if the whole string matches the pattern
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, _
        "^(?("")("".+?""@)|(([0-9a-zA-Z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-zA-Z])@))" + _
        "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,6}))$")
    End Function
    ''' <summary>
    ''' The * quantifier lets an empty string match, so callers must test for blank input
    ''' themselves.
    ''' </summary>
    Private Function IsValidalphanumeric(ByVal strIn As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, _
 "^[0-9a-zA-Z]*$")
    End Function
    ''' <summary>
    ''' Also returns True for an empty string; "123" passes, while "12a" and "-1" fail.
    ''' </summary>
    Private Function IsValidnumeric(ByVal strIn As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, _
 "^[0-9]*$")
    End Function
    Private Function validatepin(ByVal pin) As String
        Dim ret = ""
        ' "6 digit" is skipped as the field's hint text; pin is untyped, so these comparisons use
        ' late binding.
        If pin <> "" And pin <> "6 digit" Then


            If Not IsValidnumeric(pin) Then

                ret = "Invalid PIN code"


            ElseIf Not pin.ToString.Length = 6 Then
                ret = "Invalid PIN code"

            End If

        End If
        Return ret
    End Function
    Private Function validateemail(ByVal email) As String
        Dim ret = ""
        ' "email ID" is the hint text and is treated like an empty field, so no error is returned
        ' for it.
        If email <> "" And email <> "email ID" Then
            If Not IsValidEmail1(email) Then
                ret = "Invalid email ID"
            End If
        End If

        Return ret
    End Function
    Private Function validatemobile(ByVal mob) As String
        Dim ret = ""
        If mob <> "" And mob <> "10 digits" Then


            ' Length is tested first, so "98765abcde" reaches the numeric check and gets the
            ' special-character message, while "12345" gets the generic one.
            If Not mob.Length = 10 Then
                ret = "Invalid Mobile number"
            ElseIf Not IsValidnumeric(mob) Then
                ret = "Do not include spl characters and alphabets in mobile number"
            End If

        End If
        Return ret

    End Function
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The zone fields are cleared before every search attempt, including one that ends with
        ' the prompt below.
        szonecode.Text = ""
        szonename.Text = ""
        ' A filled postal code takes priority over the name text; schoolsearch is set to 1 for a
        ' postal code search and 2 for a text search before schoolsN is shown.
        If spin.Text <> "" Then
            reg1.schoolsearch = 1
            schoolsN.Show()


        ElseIf Trim(FTSch.Text) <> "" Then

            reg1.schoolsearch = 2
            schoolsN.Show()
        Else
            MsgBox("Please enter either school Postal code OR text from school name, school address or school city.")
            Exit Sub


        End If
    End Sub
    Private Function checktest() As String
        Dim testdate As Date
        Dim dt As DataTable
        checktest = ""
        ' The text must be exactly ddMMyyyy digits or ParseExact throws, so the caller checks it
        ' first; td is then reformatted as yyyy-MM-dd, which is exactly 10 characters and fits the
        ' NVarChar(10) parameter.
        testdate = Date.ParseExact(Trim(stestdate.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
        Dim td = Convert.ToDateTime(testdate).ToString("yyyy-MM-dd")
        dt = checkscheduleyn(Trim(sprogram.Text), Trim(stestcentre.Text), td)
        ' An empty result means success. The first column of the first schedule row becomes
        ' scheduleid, which together with reg1.sflag selects the fee shown in testfee and stored
        ' as a number in testfeeo via Val.
        If dt.Rows.Count = 0 Then
            checktest = "Sorry! no valid test schedule found."
        Else
            scheduleid = dt.Rows(0).Item(0)
            Dim et As New DataTable
            et = checktestfee(scheduleid, reg1.sflag)
            If et.Rows.Count > 0 Then
                testfee.Text = et.Rows(0).Item(0).ToString
                testfeeo = Val(et.Rows(0).Item(0).ToString)
            Else
                checktest = "Error in finding test fee."
            End If

        End If
    End Function


    Private Sub stestdate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles stestdate.LostFocus
        If Trim(stestdate.Text) <> "" Then
            If Not IsValidnumeric(stestdate.Text) Then
                MsgBox("Enter only numbers")
                Exit Sub
            End If

        End If

        ' Blank text also fails here because its length is 0, while the non-numeric hint
        ' "ddMMyyyy" has already been stopped by the earlier check.
        If Not stestdate.Text.Length = 8 Then
            MsgBox("Invalid Testdate")
            Exit Sub
        End If

        ' "9999" and "999" count as an unselected program and test centre, so the lookup runs only
        ' when all three fields hold real values.
        If Trim(stestdate.Text) <> "ddMMyyyy" And Trim(stestdate.Text) <> "" And Trim(sprogram.Text) <> "9999" And Trim(sprogram.Text) <> "" And Trim(stestcentre.Text) <> "999" And Trim(stestcentre.Text) <> "" Then
            Dim ep
            ep = checktest()
            If ep = "" Then
                Exit Sub
            Else
                MsgBox(ep)
            End If
        End If
    End Sub
    Private Function checkscheduleyn(ByVal pc As String, ByVal tcc As String, ByVal td As String) As DataTable
        ' Dim param(2) creates three elements, indexes 0 to 2; each name must match a parameter of
        ' the stored procedure.
        Dim param(2) As SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@programcode", SqlDbType.NVarChar, 10)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = pc
        param(1) = New SqlClient.SqlParameter("@testcentrecode", SqlDbType.NVarChar, 10)
        param(1).Direction = ParameterDirection.Input
        param(1).Value = tcc
        param(2) = New SqlClient.SqlParameter("@testdate", SqlDbType.NVarChar, 10)
        param(2).Direction = ParameterDirection.Input
        param(2).Value = td

        checkscheduleyn = New DataTable
        checkscheduleyn = newreg.filldatatable("sp_getscheduleyn", param)

    End Function
    Private Function checktestfee(ByVal schedule As Integer, ByVal sflag As String) As DataTable
        Dim param(1) As SqlClient.SqlParameter
        ' The Integer schedule id widens into this BigInt parameter.
        param(0) = New SqlClient.SqlParameter("@scheduleid", SqlDbType.BigInt)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = schedule
        param(1) = New SqlClient.SqlParameter("@sflag", SqlDbType.NVarChar, 10)
        param(1).Direction = ParameterDirection.Input
        param(1).Value = sflag

        checktestfee = New DataTable
        checktestfee = newreg.filldatatable("sp_gettestfee", param)
    End Function
    ''' <summary>
    ''' get_info1, get_info2 and get_info3 differ only in the procedure they call; each is keyed by
    ''' the student id sent as NVarChar(10).
    ''' </summary>
    Private Function get_info1(ByVal sid) As DataTable
        Dim param(0) As SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@studid", SqlDbType.NVarChar, 10)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = sid
        get_info1 = New DataTable
        get_info1 = newreg.filldatatable("sp_getstudinfo1", param)
    End Function
    Private Function get_info2(ByVal sid) As DataTable
        Dim param(0) As SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@studid", SqlDbType.NVarChar, 10)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = sid
        get_info2 = New DataTable
        get_info2 = newreg.filldatatable("sp_getstudinfo2", param)
    End Function
    Private Function get_info3(ByVal sid) As DataTable
        Dim param(0) As SqlClient.SqlParameter
        param(0) = New SqlClient.SqlParameter("@studid", SqlDbType.NVarChar, 10)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = sid
        get_info3 = New DataTable
        get_info3 = newreg.filldatatable("sp_getstudinfo3", param)
    End Function
End Class
