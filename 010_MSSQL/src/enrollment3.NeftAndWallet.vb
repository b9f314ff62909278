' Wraps stored-procedure calls for NEFT lookups, NEFT updates and wallet transactions, plus a sum
' over a grid column on this form. Each data method builds a command with typed parameters and
' hands it to a data adapter. It then attaches a freshly opened connection, fills a local
' DataTable and closes the connection afterwards. If Fill throws, the exception is swallowed and
' the table gets a "desc" column holding one row of "Error " plus the exception text, so callers
' must inspect the returned rows rather than catch anything. The wallet call also reads the form's
' Label6 and Form1.regby, so those must be filled in before it runs.
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

#Region "NEFT OPERATIONS"
    Private Function NEFT_findregno(ByVal eno1 As String) As String
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlCommand
        Dim sd As Object
        cmd = New SqlClient.SqlCommand("sp_NEFTgetregno")
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.Parameters.Clear()
        Dim parameter As New SqlClient.SqlParameter("@eno", System.Data.SqlDbType.NVarChar, 50)
        parameter.Direction = Data.ParameterDirection.Input
        parameter.Value = eno1
        cmd.Parameters.Add(parameter)
        sd = New SqlClient.SqlDataAdapter(cmd)
        ' The adapter keeps a reference to cmd, so a connection attached after the adapter is
        ' built is still the one Fill uses.
        cmd.Connection = OpenConnection()
        Try
            sd.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        ' Closing sits after the Try block, so it runs both when Fill succeeds and when its
        ' exception has been caught and turned into an error row.
        CloseConnection(cmd.Connection)
        ' The first cell of the first row is returned. On a failed query this is the "Error ..."
        ' text, and an empty result set gives Nothing.
        If dt.Rows.Count = 0 Then
            Return Nothing
        End If
        Return dt.Rows(0)(0).ToString
    End Function
    Private Function NEFT_findmahindra(ByVal accno As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlCommand
        Dim sd As Object
        cmd = New SqlClient.SqlCommand("sp_checkNEFTmahindra")
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.Parameters.Clear()
        Dim parameter As New SqlClient.SqlParameter("@applid", System.Data.SqlDbType.NVarChar, 50)
        parameter.Direction = Data.ParameterDirection.Input
        parameter.Value = accno
        cmd.Parameters.Add(parameter)
        sd = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        Try
            sd.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        CloseConnection(cmd.Connection)
        Return dt
    End Function
    ''' <summary>
    ''' Runs the procedure only for its effect on the database; the filled table, including any
    ''' error row, stays local and is not handed back.
    ''' </summary>
    Private Sub NEFT_updatefindmahindra(ByVal accno As String, ByVal eno As String)
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlCommand
        Dim sd As Object
        cmd = New SqlClient.SqlCommand("sp_checkNEFTmahindraU")
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.Parameters.Clear()
        Dim parameter As New SqlClient.SqlParameter("@applid", System.Data.SqlDbType.NVarChar, 50)
        parameter.Direction = Data.ParameterDirection.Input
        parameter.Value = accno
        cmd.Parameters.Add(parameter)
        Dim param As New SqlClient.SqlParameter("@eno", System.Data.SqlDbType.NVarChar, 50)
        param.Direction = Data.ParameterDirection.Input
        param.Value = eno
        cmd.Parameters.Add(param)
        sd = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        Try
            sd.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        CloseConnection(cmd.Connection)
    End Sub
    ''' <summary>
    ''' Sends a wallet code and an amount to the update procedure and returns whatever rows it
    ''' yields, or the error table.
    ''' </summary>
    Private Function updatewallet(ByVal wid As String, ByVal wamt As Decimal) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlCommand
        Dim sd As Object
        cmd = New SqlClient.SqlCommand("sp_updatewallet")
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.Parameters.Clear()
        Dim param1 As New SqlClient.SqlParameter("@wcode", System.Data.SqlDbType.NVarChar, 50)
        param1.Direction = Data.ParameterDirection.Input
        param1.Value = wid
        cmd.Parameters.Add(param1)
        Dim param2 As New SqlClient.SqlParameter("@amt", System.Data.SqlDbType.BigInt)
        param2.Direction = Data.ParameterDirection.Input
        ' Int rounds down to the whole number below, so 150.75 is sent as 150 and -2.5 as -3,
        ' matching the BigInt parameter.
        param2.Value = Int(wamt)
        cmd.Parameters.Add(param2)
        sd = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        Try
            sd.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        CloseConnection(cmd.Connection)
        Return dt
    End Function
    ''' <summary>
    ''' Records an enrollment wallet transaction for the given code, amount and transaction date,
    ''' tagged with the current user and the number shown in Label6.
    ''' </summary>
    Private Function getwallet(ByVal wcode As String, ByVal amt As String, ByVal tdate As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlCommand
        Dim sd As Object
        cmd = New SqlClient.SqlCommand("sp_getwallet")
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.Parameters.Clear()

        ' wcode and amt arrive as strings but are bound to BigInt parameters, so they are
        ' converted when Fill executes; text that is not a whole number makes Fill throw and
        ' produces the error row.
        Dim param1 As New SqlClient.SqlParameter("@wcode", System.Data.SqlDbType.BigInt)
        param1.Direction = Data.ParameterDirection.Input
        param1.Value = wcode
        cmd.Parameters.Add(param1)

        Dim param2 As New SqlClient.SqlParameter("@amt", System.Data.SqlDbType.BigInt)
        param2.Direction = Data.ParameterDirection.Input
        param2.Value = amt
        cmd.Parameters.Add(param2)


        Dim param As New SqlClient.SqlParameter("@trantype", System.Data.SqlDbType.NVarChar, 50)
        param.Direction = Data.ParameterDirection.Input
        ' The transaction type is fixed, so every call from here is recorded as an enrollment.
        param.Value = "Enrollment"
        cmd.Parameters.Add(param)

        Dim paramu As New SqlClient.SqlParameter("@user", System.Data.SqlDbType.NVarChar, 50)
        paramu.Direction = Data.ParameterDirection.Input
        ' Split always yields at least one element, so the user is the text before the first
        ' hyphen, or the whole text if there is none; "ab-12" gives "ab".
        Dim chars() As String = Form1.regby.Text().Split("-")
        If chars.Length > 0 Then
            paramu.Value = chars(0)
        End If

        cmd.Parameters.Add(paramu)

        Dim param4 As New SqlClient.SqlParameter("@rno", System.Data.SqlDbType.NVarChar, 50)
        param4.Direction = Data.ParameterDirection.Input
        param4.Value = Me.Label6.Text
        cmd.Parameters.Add(param4)

        ' The parameter size is 10, so a longer input string is cut to its first 10 characters
        ' when sent.
        Dim param5 As New SqlClient.SqlParameter("@tdate", System.Data.SqlDbType.NVarChar, 10)
        param5.Direction = Data.ParameterDirection.Input
        param5.Value = tdate
        cmd.Parameters.Add(param5)

        sd = New SqlClient.SqlDataAdapter(cmd)
        ' This call opens its connection with OpenConnection1 instead of OpenConnection, but it is
        ' released through the same CloseConnection.
        cmd.Connection = OpenConnection1()
        Try
            sd.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        CloseConnection(cmd.Connection)
        Return dt
    End Function
    ''' <summary>
    ''' Queries payment details for a registration number and fav value, always with the
    ''' single-character flag "R".
    ''' </summary>
    Private Function NEFT_findpayment(ByVal regno As String, ByVal fav1 As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlCommand
        Dim sd As Object
        cmd = New SqlClient.SqlCommand("sp_checkNEFTdisplay5")
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.Parameters.Clear()
        Dim param As New SqlClient.SqlParameter("@regno", System.Data.SqlDbType.NVarChar, 50)
        param.Direction = Data.ParameterDirection.Input
        param.Value = regno
        cmd.Parameters.Add(param)
        Dim param2 As New SqlClient.SqlParameter("@flag", System.Data.SqlDbType.NVarChar, 1)
        param2.Direction = Data.ParameterDirection.Input
        param2.Value = "R"
        cmd.Parameters.Add(param2)
        Dim param3 As New SqlClient.SqlParameter("@fav", System.Data.SqlDbType.NVarChar, 50)
        param3.Direction = Data.ParameterDirection.Input
        param3.Value = fav1
        cmd.Parameters.Add(param3)
        sd = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        Try
            sd.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        CloseConnection(cmd.Connection)
        Return dt
    End Function
    ''' <summary>
    ''' Passes registration number, fav, amount and insid to the NEFT account update; the Integer
    ''' amount is widened to BigInt, and fav and insid allow up to 500 characters.
    ''' </summary>
    Private Function NEFT_Update(ByVal regno As String, ByVal fav As String, ByVal amt As Integer, ByVal insid As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As SqlClient.SqlCommand
        Dim sd As Object
        cmd = New SqlClient.SqlCommand("sp_updateNEFTAcno")
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.Parameters.Clear()
        Dim param As New SqlClient.SqlParameter("@regno", System.Data.SqlDbType.NVarChar, 50)
        param.Direction = Data.ParameterDirection.Input
        param.Value = regno
        cmd.Parameters.Add(param)
        Dim param2 As New SqlClient.SqlParameter("@fav", System.Data.SqlDbType.NVarChar, 500)
        param2.Direction = Data.ParameterDirection.Input
        param2.Value = fav
        cmd.Parameters.Add(param2)
        Dim param3 As New SqlClient.SqlParameter("@amt", System.Data.SqlDbType.BigInt)
        param3.Direction = Data.ParameterDirection.Input
        param3.Value = amt
        cmd.Parameters.Add(param3)
        Dim param4 As New SqlClient.SqlParameter("@insid", System.Data.SqlDbType.NVarChar, 500)
        param4.Direction = Data.ParameterDirection.Input
        param4.Value = insid
        cmd.Parameters.Add(param4)
        sd = New SqlClient.SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        Try
            sd.Fill(dt)
        Catch ex As Exception
            dt.Columns.Add("desc", System.Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        CloseConnection(cmd.Connection)
        Return dt
    End Function

#End Region
    ''' <summary>
    ''' Adds up column 5 (the sixth column) of dgdetails1, skipping empty and non-numeric cells.
    ''' With cells 100, "250", "abc" and Nothing the sum is 350. The function has no declared return
    ''' type and the sum is late-bound on an Object, so numeric text is converted during the
    ''' addition and the result comes back as an Object.
    ''' </summary>
    Private Function findcollected()
        Dim i As Integer
        Dim calamt As Object = 0
        For i = 0 To Me.dgdetails1.RowCount - 1
            If (Not IsNothing(Me.dgdetails1.Item(5, i).Value)) Then
                If IsNumeric(Me.dgdetails1.Item(5, i).Value) = True Then
                    calamt += Me.dgdetails1.Item(5, i).Value
                End If
            End If
        Next
        Return calamt
    End Function
    ''' <summary>
    ''' These handlers are wired with Handles but have empty bodies, so these events currently do
    ''' nothing.
    ''' </summary>
    Private Sub dgdetails1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgdetails1.CellContentClick

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub dgdetails_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgdetails.CellContentClick

    End Sub

End Class
