' Runs a parameterized SQL query on a reopened connection and shows the result read-only in the
' grid passed in. It also reports the row count in a status label and formats time and date
' columns by their header text.
Partial Public Class ttc1
    Inherits System.Windows.Forms.Form

    Sub viewTable(ByVal sqlst As Object, ByVal tn As Object, ByVal dg As Object, ByVal ParamArray p() As Object)

        Dim com1
        Dim ds11 As DataSet
        Dim s

        Try
            ' ADO.NET refuses a ConnectionString change while the connection is open, so it is
            ' closed first.
            If conedit.State = ConnectionState.Open Then conedit.Close()
            conedit.ConnectionString = CON1
            conedit.Open()
        Catch ex As Exception
            MessageBox.Show("Error connecting to the Central Server. ", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        com1 = New SqlClient.SqlCommand(sqlst, conedit)
        For i As Integer = 0 To UBound(p)
            com1.Parameters.AddWithValue("@p" & i, p(i))
        Next
        ' The adapter shared on the form is rebuilt on every call.
        daedit.Dispose()
        daedit = New SqlClient.SqlDataAdapter

        daedit.SelectCommand = com1
        ds11 = New DataSet
        ds11.Clear()

        Try
            daedit.Fill(ds11, tn)
        Catch ex As Exception
            MessageBox.Show("Error retrieving data from the Central Server. " & ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure the grid keeps its earlier binding and count.
            Exit Sub
        End Try
        dg.DataSource = ds11
        dg.DataMember = tn
        dg.readonly = True
        dg.allowusertoaddrows = False
        dg.allowusertodeleterows = False
        ' The count excludes the new-row placeholder because adding rows was just disabled.
        controltable1.S4.Text = "Displaying " & dg.Rows.Count & " record(s)"

        For s = 0 To dg.ColumnCount - 1
            ' The header match ignores case but must be the whole header.
            If UCase(dg.Columns(s).headertext) = UCase("Start At") Or UCase(dg.Columns(s).headertext) = UCase("End At") Then
                dg.Columns(s).DefaultCellStyle.Format = "HH:mm"
            End If
            ' This runs after the time check and overrides it; a date column whose header contains
            ' "on", in any case, gets the date format.
            If InStr(dg.Columns(s).headertext, "Start Date") > 0 Or InStr(dg.Columns(s).headertext, "End Date") > 0 Or (InStr(LCase(dg.Columns(s).headertext), "on") > 0 And dg.Columns(s).ValueType Is GetType(Date)) Then
                dg.Columns(s).DefaultCellStyle.Format = "dd-MMM-yyyy"
            End If
        Next
    End Sub
End Class
