''' <summary>
''' Records one cash credit entry. Button1 checks the date, the company code and the amount, then
''' gets a transaction id from a stored procedure on one connection. It then inserts the row into
''' AxisBCash on a second connection and closes the form on success. Button2 closes the form without
''' saving. A failed check or connection error shows a message and leaves the form open.
''' </summary>
Public Class cashMIS1

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim [cdate] As DateTime
        Try
            ' Only eight digits in day-month-year order pass. The box is then rewritten in dashed
            ' form, and that dashed text is what gets saved as @tdate.
            [cdate] = DateTime.ParseExact(tdate.Text, "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
            tdate.Text = Convert.ToDateTime([cdate]).ToString("dd-MM-yyyy")
        Catch ex As Exception
            MsgBox("Date format Error. Please enter instrument date in ddMMyyyy format.")
            Exit Sub
        End Try
        ' Company code is the only required text field. Centre, remarks and entered-by are saved
        ' as they are, even if empty.
        If Ccode.Text = "" Then
            MsgBox("Please select company code")
            Exit Sub
        End If
        Dim tid
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Dim cdt = tdate.Text
        Dim c = cc.Text
        Dim r = Trim(trem.Text)
        ' The amount must parse as a number; group separators are accepted and any other
        ' text is rejected before saving.
        Dim a As Decimal
        If Not Decimal.TryParse(tamount.Text, a) Then
            MsgBox("Please enter a valid amount.")
            Exit Sub
        End If
        Dim e1 = eby.Text
        Dim cc1 = Ccode.Text
        ' The id lookup uses its own connection, which the Finally block closes before the insert
        ' opens a second one.
        Dim cn1 As New SqlClient.SqlConnection(My.Settings.solrenor_comConnectionString)
        Try
            cn1.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            Exit Sub
        End Try
        Dim cm As New SqlClient.SqlCommand
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.Clear()
        cm.CommandText = "readtransid"
        cm.Connection = cn1
        Try
            ' ExecuteScalar returns the first column of the first row, which becomes tran_id in
            ' the insert below.
            tid = cm.ExecuteScalar
        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            Exit Sub
        Finally
            cn1.Close()
        End Try
        Dim cn As New SqlClient.SqlConnection(My.Settings.solrenor_comConnectionString)
        dt = New DataTable
        da = New SqlClient.SqlDataAdapter
        Try
            cn.Open()
            ' The row is saved with type 'A', the server's current time as the insert time and
            ' isfinalised 0. The amount goes into crtran_amt.
            da = New SqlClient.SqlDataAdapter("Insert into AxisBCash(tran_id,tran_type,tran_date,crtran_amt,Fremarks,cocode,mappedcentrecode,insertdt,insertby,isfinalised) values('" & tid & "','A',@tdate,@amt,@rem,@cocode,@centre,getdate(),@eby,0)", cn)
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.Parameters.AddWithValue("@tdate", Trim(cdt))
            da.SelectCommand.Parameters.AddWithValue("@amt", a)
            da.SelectCommand.Parameters.AddWithValue("@rem", Trim(r))
            da.SelectCommand.Parameters.AddWithValue("@cocode", Trim(cc1))
            da.SelectCommand.Parameters.AddWithValue("@centre", Trim(c))
            da.SelectCommand.Parameters.AddWithValue("@eby", e1)
            ' Fill runs the insert, which returns no rows, so dt stays empty and only the lack of
            ' an exception means the save worked.
            da.Fill(dt)
            MsgBox("Updated")
            Me.Close()
        Catch ex As Exception
            MsgBox("Error while saving: " & ex.Message)
        Finally
            ' The command and connection are released whether or not the insert succeeded.
            If da.SelectCommand IsNot Nothing Then da.SelectCommand.Dispose()
            da.Dispose()
            cn.Close()
            cn.Dispose()
        End Try
    End Sub
End Class
