' Saves edits to a school record. Button1 reads the school id from Label6 and the field values
' from the text boxes, passes them to the stored procedure sp_updtschool, and runs it through a
' data adapter. OpenConnection supplies the connection, and newreg.CloseConnection releases it
' afterward. Button2 closes the form without saving.
Imports System.Data.SqlClient
Public Class editschool
    Dim CN3 As String = My.Settings.sovereignConnectionString
    ''' <summary>
    ''' Any exception from Open is caught, so the caller receives the connection even when it did
    ''' not open.
    ''' </summary>
    Function OpenConnection() As SqlConnection
        Dim CN As New SqlConnection(CN3)
        Try
            CN.Open()
        Catch ex As Exception

        End Try
        Return CN
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The update runs only when Label6 holds an id, meaning it is neither empty nor ".".
        If Label6.Text <> "." And Label6.Text <> "" Then
            Dim dt As New DataTable, cmd As Object, da As Object
            Dim pin As Object, name As Object, add As Object, city As Object, board As Object

            cmd = New SqlCommand("sp_updtschool") : cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Clear()

            Dim pid As Object = New SqlParameter("@schid", SqlDbType.BigInt)
            ' Val reads the leading number from the label, so "12" becomes 12, and text with no
            ' leading digits gives 0.
            pid.Direction = ParameterDirection.Input : pid.Value = Val(Label6.Text) : cmd.Parameters.Add(pid)

            name = New SqlParameter("@schname", SqlDbType.NVarChar, 500)
            ' ProperCase capitalises each word, so "st mary school" is stored as "St Mary School".
            ' The pin and board values are only trimmed.
            name.Direction = ParameterDirection.Input : name.Value = StrConv(tsname.Text.ToString, VbStrConv.ProperCase) : cmd.Parameters.Add(name)
            add = New SqlParameter("@schadd", SqlDbType.NVarChar, 500)
            add.Direction = ParameterDirection.Input : add.Value = StrConv(tsadd.Text.ToString, VbStrConv.ProperCase) : cmd.Parameters.Add(add)
            city = New SqlParameter("@schcity", SqlDbType.NVarChar, 100)
            city.Direction = ParameterDirection.Input : city.Value = StrConv(tscity.Text.ToString, VbStrConv.ProperCase) : cmd.Parameters.Add(city)
            pin = New SqlParameter("@schpin", SqlDbType.NVarChar, 10)
            pin.Direction = ParameterDirection.Input : pin.Value = Trim(tspin.Text) : cmd.Parameters.Add(pin)
            board = New SqlParameter("@schboard", SqlDbType.NVarChar, 100)
            board.Direction = ParameterDirection.Input : board.Value = Trim(tsboard.Text) : cmd.Parameters.Add(board)


            ' The adapter keeps the command itself, so setting the connection after the adapter is
            ' built still applies when Fill runs.
            da = New SqlDataAdapter(cmd) : cmd.Connection = OpenConnection()

            ' The connection is closed whether Fill succeeded or failed; the form closes only on success.
            Try : da.Fill(dt) : Catch ex As Exception : dt.Columns.Add("desc", Type.GetType("System.String")) : dt.Rows.Add("Error " & ex.ToString) : newreg.CloseConnection(cmd.Connection) : MsgBox("Error " & ex.Message) : Exit Sub : End Try : newreg.CloseConnection(cmd.Connection) : Me.Close()

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub
End Class
