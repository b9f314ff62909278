' Part of the tally form: each repaint passes the form and its paint arguments to formback, and
' Button21 closes the form.
Imports System.Data.OleDb


Partial Public Class tally
    Inherits System.Windows.Forms.Form


    Private Sub tally_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
   
End Class
