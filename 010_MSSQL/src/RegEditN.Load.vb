' On load, the form hides itself, adjusts its resolution, fills the user and date fields, clears
' SIDOLD and calls pload; Button1 closes it.
Partial Public Class RegEditN
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub RegEditN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()
        Change_Resolution(Me, True)
        trby.Text = Form1.regby.Text
        ttoday.Text = Convert.ToDateTime(Today).ToString("dd-MMM-yyyy")
        ' SIDOLD is emptied before pload runs, so no value from an earlier load of this form is
        ' left in it.
        SIDOLD = ""
        pload()
        tform.Focus()
    End Sub
End Class
