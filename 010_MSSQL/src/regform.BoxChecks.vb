' The calendar buttons and the boxes' checks of regform that nothing joined.
Partial Public Class regform

    ''' <summary>Calendar beside the test date: the picked day fills its boxes.</summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        PickDate(Me, d1, d2, m1, m2, y1, y2, y3, y4)
    End Sub

    ''' <summary>Calendar beside the date of birth.</summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        PickDate(Me, b1, b2, b3, b4, b5, b6, b7, b8)
    End Sub

    ''' <summary>An address that is not valid is dropped for the placeholder "email ID" (reguniv's rule).</summary>
    Private Sub email_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles email.LostFocus
        If Trim(email.Text) <> "" And Trim(email.Text) <> "email ID" Then
            If Not RegexUtilities.IsValidEmail(email.Text) Then
                MsgBox("EmailID is not valid")
                email.Text = "email ID"
                email.Focus()
            End If
        End If
    End Sub

    ''' <summary>The board mark is kept as a number: "75%" becomes "75".</summary>
    Private Sub lmark_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles lmark.LostFocus
        lmark.Text = Replace(Replace(lmark.Text, "%", ""), "'", "")
    End Sub

    ''' <summary>The last box of the test date: the eight boxes must make a date (ddMMyyyy).</summary>
    Private Sub y4_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles y4.LostFocus
        If Not TestDateOk(d1, d2, m1, m2, y1, y2, y3, y4) Then
            MsgBox("Please enter a valid Test date (DDMMYYYY).")
            d1.Focus()
        End If
    End Sub

    ''' <summary>The last digit box of the test date hands the focus on to the next field.</summary>
    Private Sub y4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles y4.TextChanged
        If Trim(y4.Text).Length > 0 AndAlso y4.FindForm() IsNot Nothing Then SelectNextControl(y4, True, True, True, True)
    End Sub
End Class
