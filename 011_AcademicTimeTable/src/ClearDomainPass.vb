''' <summary>
''' Clears the stored student and parent passwords for one enrollment number. The click handler
''' rejects an empty box and looks the number up through mastersql1. Only when a row exists does
''' mastersql2 set spass and ppass to NULL. Every path returns focus to the box.
''' </summary>
Public Class ClearDomainPass

    Private Sub cmbSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubmit.Click
        If txtENo.Text <> "" Then
            Dim Str1 As String = "Select spass,ppass from studentdata where EnrollmentNo='" & txtENo.Text.Replace("'", "''") & "'"
            mastersql1(Str1, "studentdata")
            If dsMaster1.Tables(0).Rows.Count > 0 Then
                Dim str2 As String = "Update StudentData set ppass=NULL, spass=NULL WHERE EnrollmentNo='" & txtENo.Text.Replace("'", "''") & "'"
                mastersql2(str2, "studentdata")
                MsgBox("Successfully Cleared your Student and Parent Passwords.")
                ' The box is emptied after success so the next number can be typed.
                txtENo.Text = ""
                txtENo.Focus()
            Else
                MsgBox("Sorry, your enrollment no: " & txtENo.Text & " does not exist in the Student Data.")
                txtENo.Focus()
            End If
        Else
            MsgBox("Enrollment Number should not be Empty.")
            txtENo.Focus()
        End If
    End Sub

    Private Sub ClearDomainPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
    End Sub

    Private Sub ClearDomainPass_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call formback(Me, e)
    End Sub
End Class
