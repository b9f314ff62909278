Partial Public Class changepass

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the passpass row for the first five characters of Form1.regby.Text into dsMaster51 via
    ''' tempsql51, then checks it against the typed current password before writing; Substring(0, 5)
    ''' throws when that text is shorter than five characters.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        tempsql51("select * from passpass where empcode='" + Form1.regby.Text.Substring(0, 5) + "'", "Pa1")
        ' With no matching row the handler ends silently, showing no message.
        If dsMaster51.Tables(0).Rows.Count > 0 Then
            If dsMaster51.Tables(0).Rows(0).Item("password") = passT.Text Then
                If np1.Text <> "" And np2.Text <> "" Then

                    If np1.Text = np2.Text Then
                        ' The password and its timestamp are written by two separate updates, each
                        ' keyed on the same five-character code.
                        tempsql51("Update passpass set password='" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(np1.Text) + "' where  empcode='" + Form1.regby.Text.Substring(0, 5) + "'", "pa2")
                        ' The timestamp is stored as text at minute precision in yyyy-MM-dd HH:mm
                        ' form.
                        tempsql51("Update passpass set lastpass='" + Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") + "' where  empcode='" + Form1.regby.Text.Substring(0, 5) + "'", "pa2")
                        MsgBox("Password changed successfully.")
                        Me.Close()

                    Else
                        MsgBox("Sorry! New passwords are not matching!!")

                    End If
                Else
                    MsgBox("Password can not be empty!")
                End If
            Else
                MsgBox("Sorry! Current Password entered is wrong!!")
            End If

        Else
        End If
    End Sub
End Class
