' Runs SQL Server stored procedures into DataTables, derives a digit code from a registration
' string, and sends an SMS through an HTTP GET. The fill functions each open their own connection
' through the opener functions and close it through CloseConnection after filling, so callers
' never handle connections directly. Both connection strings read the same setting. In two fill
' variants a failed query comes back as a one-row table rather than an exception.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.DBNull
Imports System.IO.File
Imports System.Drawing.Imaging
Imports System.Net
Imports System.IO
Imports Microsoft.Office.Interop

Module newreg
    ''' <summary>
    ''' Public, untyped (Object) counter starting at zero.
    ''' </summary>
    Public namelstcnt = 0
    Private CN3 As String = My.Settings.AgentConnectionString
    Private cN4 As String = My.Settings.AgentConnectionString


    ''' <summary>
    ''' A failed Open is swallowed, so the returned connection may still be closed, and the later
    ''' Fill then fails inside the caller's error handling.
    ''' </summary>
    Public Function OpenConnection() As SqlConnection
        Dim Conn As SqlConnection = New SqlConnection(CN3)

        Try
            Conn.Open()
        Catch ex As Exception
        End Try

        Return Conn
    End Function
    Public Function OpenConnection1() As SqlConnection
        Dim Conn As SqlConnection = New SqlConnection(cN4)

        Try
            Conn.Open()
        Catch ex As Exception
        End Try

        Return Conn
    End Function
    ''' <summary>
    ''' Checks State first, so passing a connection that never opened is harmless.
    ''' </summary>
    Public Sub CloseConnection(ByVal conn As SqlConnection)
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Runs a stored procedure on the CN3 connection. On any failure the table gets a single "desc"
    ''' column with one row holding "Error " plus the exception text, so callers must check for that
    ''' shape instead of catching.
    ''' </summary>
    Public Function filldatatable(ByVal sp_name As String, ByVal ParamArray params() As SqlParameter) As DataTable
        Dim dt As New DataTable
        Dim cmd As New System.Data.SqlClient.SqlCommand(sp_name)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()
        Dim param As System.Data.SqlClient.SqlParameter
        For Each param In params
            cmd.Parameters.Add(param)
        Next
        Dim da = New SqlDataAdapter(cmd)


        cmd.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " + ex.ToString)
        End Try
        CloseConnection(cmd.Connection)
        Return dt
    End Function
    ''' <summary>
    ''' Same contract as filldatatable but opens through OpenConnection1, which uses cN4.
    ''' </summary>
    Public Function filldatatable1(ByVal sp_name As String, ByVal ParamArray params() As SqlParameter) As DataTable
        Dim dt As New DataTable
        Dim cmd As New System.Data.SqlClient.SqlCommand(sp_name)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()
        Dim param As System.Data.SqlClient.SqlParameter
        For Each param In params
            cmd.Parameters.Add(param)
        Next
        Dim da = New SqlDataAdapter(cmd)


        cmd.Connection = OpenConnection1()
        Try
            da.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " + ex.ToString)
        End Try
        CloseConnection(cmd.Connection)
        Return dt
    End Function
    ''' <summary>
    ''' This overload opens through OpenConnection, not OpenConnection1. It takes no parameters and,
    ''' unlike the others, lets Fill exceptions propagate, with Finally still closing the
    ''' connection.
    ''' </summary>
    Public Function filldatatable1(ByVal sp_name As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As New System.Data.SqlClient.SqlCommand(sp_name)
        cmd.CommandType = CommandType.StoredProcedure

        Dim da = New SqlDataAdapter(cmd)


        cmd.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Finally
            CloseConnection(cmd.Connection)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Expects at least 19 characters, with positions 5, 6 and 10–15 being digits, or CInt throws.
    ''' m sums those eight digits, giving 0–72.
    ''' </summary>
    Public Function webAccesscode(ByVal regnot As String) As String
        Dim n1, n2, n3, n4, n5, n6, n7, n8, n9, n10, n11, n12, n13, m
        Dim tot, reg1, reg2, reg3, reg4, reg5, reg6, org
        m = CInt(Mid(regnot, 10, 1)) + CInt(Mid(regnot, 11, 1)) + CInt(Mid(regnot, 12, 1)) + CInt(Mid(regnot, 13, 1)) + CInt(Mid(regnot, 14, 1)) + CInt(Mid(regnot, 15, 1))
        m = m + CInt(Mid(regnot, 5, 1)) + CInt(Mid(regnot, 6, 1))
        ' Builds org from characters 1–4, a text form of m, characters 7–9 and 16–19. The next
        ' lines read org's first 13 characters as digits.
        org = Mid(regnot, 1, 4) + ("00" + CStr(m)).ToString.Substring("00" & (CStr(m).ToString.Length - 2)) + Mid(regnot, 7, 3) + Mid(regnot, 16, 4)
        n1 = 9 - CInt(Mid(org, 1, 1))
        n2 = 9 - CInt(Mid(org, 2, 1))
        n3 = 9 - CInt(Mid(org, 3, 1))
        n4 = 9 - CInt(Mid(org, 4, 1))
        n5 = 9 - CInt(Mid(org, 5, 1))
        n6 = 9 - CInt(Mid(org, 6, 1))
        n7 = 9 - CInt(Mid(org, 7, 1))
        n8 = 9 - CInt(Mid(org, 8, 1))

        n9 = 9 - CInt(Mid(org, 9, 1))
        ' n10 and n12 subtract from constants below 9, so they can be negative, and a minus sign
        ' can then appear in the result.
        n10 = 1 - CInt(Mid(org, 10, 1))
        n11 = 7 - CInt(Mid(org, 11, 1))
        n12 = 3 - CInt(Mid(org, 12, 1))
        n13 = 9 - CInt(Mid(org, 13, 1))
        ' Each pair rule below works the same way. If both are even, tot is their positive
        ' difference; if both are odd, their sum; if mixed, the first plus twice the second. For
        ' example, n11=4 and n7=6 give tot=2, and n1=3 with n9=4 gives 3+8=11.
        If n11 Mod 2 = 0 And n7 Mod 2 = 0 Then
            If n11 - n7 > 0 Then tot = n11 - n7
            If n11 - n7 < 0 Then tot = -1 * (n11 - n7)
        ElseIf n11 Mod 2 <> 0 And n7 Mod 2 <> 0 Then
            tot = n11 + n7
        Else
            tot = n11 + (2 * n7)
        End If


        reg1 = tot + n13

        If n1 Mod 2 = 0 And n9 Mod 2 = 0 Then
            If n1 - n9 > 0 Then tot = n1 - n9
            If n1 - n9 < 0 Then tot = -1 * (n1 - n9)
        ElseIf n1 Mod 2 <> 0 And n9 Mod 2 <> 0 Then
            tot = n1 + n9
        Else
            tot = n1 + (2 * n9)
        End If


        reg2 = tot + n11

        If n2 Mod 2 = 0 And n6 Mod 2 = 0 Then
            If n2 - n6 > 0 Then tot = n2 - n6
            If n2 - n6 < 0 Then tot = -1 * (n2 - n6)
        ElseIf n2 Mod 2 <> 0 And n6 Mod 2 <> 0 Then
            tot = n2 + n6
        Else
            tot = n2 + (2 * n6)
        End If


        reg3 = tot + n12

        If n8 Mod 2 = 0 And n13 Mod 2 = 0 Then
            If n8 - n13 > 0 Then tot = n8 - n13
            If n8 - n13 < 0 Then tot = -1 * (n8 - n13)
        ElseIf n8 Mod 2 <> 0 And n13 Mod 2 <> 0 Then
            tot = n8 + n13
        Else
            tot = n8 + (2 * n13)
        End If


        reg4 = tot + n13

        If n3 Mod 2 = 0 And n4 Mod 2 = 0 Then
            If n3 - n4 > 0 Then tot = n3 - n4
            If n3 - n4 < 0 Then tot = -1 * (n3 - n4)
        ElseIf n3 Mod 2 <> 0 And n4 Mod 2 <> 0 Then
            tot = n3 + n4
        Else
            tot = n3 + (2 * n4)
        End If


        reg5 = tot + n12

        If n12 Mod 2 = 0 And n5 Mod 2 = 0 Then
            If n12 - n5 > 0 Then tot = n12 - n5
            If n12 - n5 < 0 Then tot = -1 * (n12 - n5)
        ElseIf n12 Mod 2 <> 0 And n5 Mod 2 <> 0 Then
            tot = n12 + n5
        Else
            tot = n12 + (2 * n5)
        End If


        reg6 = tot + n11


        ' Concatenates the six reg values and n10 as text, then strips every '0' and '1'. For
        ' example, reg values 10 and 8 give "108", which becomes "8". The result can be shorter
        ' than seven characters, or empty.
        regnot = (Trim(reg1) & Trim(reg2) & Trim(reg3) & Trim(reg4) & Trim(reg5) & Trim(reg6) & Trim(n10))
        regnot = Strings.Replace(regnot, "0", "")
        regnot = Strings.Replace(regnot, "1", "")
        webAccesscode = regnot
    End Function
    ''' <summary>
    ''' Returns an empty string when the request completes and "Error" when anything throws. mob and
    ''' mesg are concatenated into the query string without encoding.
    ''' </summary>
    Public Function sendsms1(ByVal mob As String, ByVal mesg As String) As String

        Dim result = ""

        Try
            Dim x = My.Settings.alertsPrioritySmsUrl & "/api/web2sms.php?workingkey=YOUR_WORKING_KEY&sender=SYNEVAN&to=" + mob + "&message=" + mesg
            Dim objWebReq As HttpWebRequest = CType(WebRequest.Create(x), HttpWebRequest)
            Dim objResp As HttpWebResponse = CType(objWebReq.GetResponse(), HttpWebResponse)

            Dim objSR As New StreamReader(objResp.GetResponseStream)
            objResp.Close()
        Catch e As Exception
            result = "Error"
        End Try
        Return result
    End Function
End Module
