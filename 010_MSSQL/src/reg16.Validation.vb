' Validation helpers, an exit handler and a school-city loader for a registration form. Each
' validate function returns "" when input passes or was not entered (blank or hint text), and an
' error message otherwise. The checks use shared regex helpers, and the city list comes from a
' stored procedure.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Text.RegularExpressions

Partial Public Class reg16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accepts a quoted local part or dot-separated characters starting and ending alphanumeric,
    ''' then a bracketed IPv4 literal or domain labels ending in a 2-6 letter suffix.
    ''' </summary>
    Private Function IsValidEmail1(ByVal strIn As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, "^(?("")("".+?""@)|(([0-9a-zA-Z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-zA-Z])@))(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,6}))$")
    End Function

    Private Function IsValidalphanumeric(ByVal strIn As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, "^[0-9a-zA-Z]*$")
    End Function

    ''' <summary>
    ''' The * quantifier lets an empty string match, so callers screen out blanks first.
    ''' </summary>
    Private Function IsValidnumeric(ByVal strIn As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, "^[0-9]*$")
    End Function
    Private Function validatepin(ByVal pin) As String
        validatepin = ""
        If (pin <> "" And pin <> "6 digit") Then
            If (IsValidnumeric(pin) = False) Then
                validatepin = "Invalid PIN code"
            ElseIf pin.ToString.Length <> 6 Then
                validatepin = "Invalid PIN code"
            End If
        End If
    End Function

    Private Function validateemail(ByVal email) As String
        validateemail = ""
        If email <> "" And email <> "email ID" Then
            If (IsValidEmail1(email) = False) Then
                validateemail = "Invalid email ID"
            End If
        End If
    End Function
    Private Function validatemobile(ByVal mob) As String
        validatemobile = ""
        If (mob <> "" And mob <> "10 digits") Then
            ' Length is checked before digits, so "12345abcde" gets the special-character message
            ' while "123" gets the generic one.
            If (mob.Length <> 10) Then
                validatemobile = "Invalid Mobile number"
            ElseIf (IsValidnumeric(mob) = False) Then
                validatemobile = "Do not include spl characters and alphabets in mobile number"
            End If
        End If
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        namelstcnt = 0
        Me.Close()
        End
    End Sub
   
    Private Function loadschoolcity() As DataTable
        Dim dt As New DataTable
        Dim e As Exception
        Dim cmd As New SqlCommand("sp_getschoolcity")
        cmd.CommandType = CommandType.StoredProcedure
        Dim da = New SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Catch ex As Exception
            e = ex
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " + e.ToString)
        End Try
        CloseConnection(cmd.Connection)
        Return dt
    End Function
   
End Class
