' Submits a fee collection approval request for the displayed enrolment through the feeapprovalreq
' stored procedure, then emails a confirmation to the user who raised it. The remark must be
' non-blank before anything runs. After the procedure succeeds, the code calls tempsql and then
' reads dsMaster2.Tables(0), so it relies on tempsql filling that table. The form closes only
' after a successful submission.
Imports System.Data.SqlClient

Public Class feeapprove

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' A blank or whitespace-only remark stops here with a prompt, and nothing is sent to the
        ' database.
        If Trim(tremark.Text) <> "" Then
            Dim cnn3 As New SqlClient.SqlConnection(CN3)
            Dim cmd3 As New SqlClient.SqlCommand
            ' SqlClient matches stored procedure parameters by name, so the order they are added
            ' does not matter.
            cmd3.CommandType = CommandType.StoredProcedure
            cmd3.Parameters.Clear()
            cmd3.CommandText = "feeapprovalreq"

            Dim params01 As New SqlParameter("@eno", SqlDbType.VarChar)
            cmd3.Parameters.Add(params01)
            params01.Value = Leno.Text
            Dim params05 As New SqlParameter("@centrecode", SqlDbType.VarChar)
            cmd3.Parameters.Add(params05)
            ' The centre code comes from DEFAULTRCCODE, not from a field on the form.
            params05.Value = DEFAULTRCCODE
            Dim params02 As New SqlParameter("@programcode", SqlDbType.VarChar)
            cmd3.Parameters.Add(params02)
            params02.Value = Lprogram.Text
            Dim params03 As New SqlParameter("@feeplancode", SqlDbType.VarChar)
            cmd3.Parameters.Add(params03)
            params03.Value = Lplan.Text
            Dim params06 As New SqlParameter("@raiserremark", SqlDbType.VarChar)
            cmd3.Parameters.Add(params06)
            params06.Value = tremark.Text
            Dim params04 As New SqlParameter("@raisedby", SqlDbType.VarChar)
            cmd3.Parameters.Add(params04)
            params04.Value = Luser.Text

            Try
                cmd3.Connection = cnn3
                ' Allows the procedure up to 500 seconds.
                cmd3.CommandTimeout = 500
                cnn3.Open()
                ' If the procedure throws, control jumps to the outer Catch, so no email is sent
                ' and the form stays open.
                cmd3.ExecuteNonQuery()
                cnn3.Close()

                ' The first five characters of Luser are used as empcode. A shorter value is
                ' used whole.
                tempsql("Select * from passpass where empcode='" & Luser.Text.ToString.Substring(0, Math.Min(5, Luser.Text.Length)).Replace("'", "''") & "'", "tt")
                ' Mail goes out only when a matching row exists. Column 1 is used in the greeting
                ' and column 6 as the recipient.
                If dsMaster2.Tables(0).Rows.Count > 0 Then
                    Dim bod As Object = ""
                    ' Any mail failure is swallowed here, so the request is still reported as
                    ' submitted.
                    Try
                        bod &= "<html><body><p><strong>Dear Mr./Ms. " & dsMaster2.Tables(0).Rows(0).Item(1) & "</strong></p><p><font face='Arial, sans-serif'>Your fee collection request of <font color='#660066'><strong> " & Leno.Text & " has been sent to Approval Authorities. Once Approval/Deinal is given to the request, you will be intimated by mail. </strong></font></font></p>"
                        bod &= "<p><font face='Arial, sans-serif'>Thank you!!!</font></p><p>&nbsp;</p><p><font face='Arial, sans-serif'>Sovereign Admin</font></p></body></html>"
                        LoginForm1.SendEMail("noreply@campus.example", "YOUR_SMTP_PASSWORD", My.Settings.campusSmtpHost, dsMaster2.Tables(0).Rows(0).Item(6), "Fee collection Request for " & Leno.Text & " Submitted.  " & CStr(Now), bod)
                    Catch ex As Exception
                    End Try
                End If
                MsgBox("Request Submitted.")
                Me.Close()

            Catch exp As Exception
                MsgBox(exp.ToString)
                ' Closes the connection when the failure came between Open and Close.
                If cnn3.State = ConnectionState.Open Then cnn3.Close()
            End Try
        Else : MsgBox("Please enter the remark.") : End If


    End Sub

    Private Sub feeapprove_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
