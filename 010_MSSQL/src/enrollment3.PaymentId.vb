' Handles payment records for the enrollment number held in eno. One routine checks the CN3
' connection, then runs the stored procedure sp_updatepaymentsid with eno. The other sums
' insamount for that enrollment's payments that have no receipt number, and reads the total from
' dsMaster2.
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    Private Sub updatepaymentid()
        Dim cmddwn As SqlClient.SqlCommand
        Dim condwn As SqlClient.SqlConnection
        Dim pm As Object
        Dim con As New SqlClient.SqlConnection(CN3)
        ' The test open and close stops early with a short message before the command is built.
        Try
            con.Open()
            con.Close()
        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            Exit Sub
        End Try
        condwn = New SqlClient.SqlConnection(CN3)
        cmddwn = New SqlClient.SqlCommand
        With cmddwn
            .CommandType = CommandType.StoredProcedure

            .Parameters.Clear()
            .CommandText = "sp_updatepaymentsid"
            pm = New SqlClient.SqlParameter("@eno", SqlDbType.VarChar)
            .Parameters.Add(pm)
            pm.Value = eno
        End With
        Try
            cmddwn.Connection = condwn

            condwn.Open()
            cmddwn.ExecuteNonQuery()
            condwn.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)

            ' The close happens only if the failure left the connection open.
            If condwn.State = ConnectionState.Open Then
                condwn.Close()
            End If
        End Try
    End Sub
    Private Function checkvalidity4()
        ' Doubling quotes keeps eno inside the SQL literal, and isnull lets null receipt numbers
        ' count as unreceipted.
        tempsql("Select sum(insamount) from payments where enrollmentno='" & Replace(eno, "'", "''") & "' and isnull(receiptno,'')=''", "insid")
        ' The result stays 0 when the table has no rows.
        checkvalidity4 = 0
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            checkvalidity4 = Val(dsMaster2.Tables(0).Rows(0).Item(0).ToString)
        End If
    End Function
End Class
