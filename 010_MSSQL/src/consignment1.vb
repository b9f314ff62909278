''' <summary>
''' A Windows form that calls Change_Resolution on itself when loading, draws its background through
''' formback on every repaint, and opens consignment2 from a menu item.
''' </summary>
Public Class Consignment1

    Private Sub Consignment1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
    End Sub

    Private Sub Consignment1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    Private Sub ToRegisteredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToRegisteredToolStripMenuItem.Click
        ' Show is non-modal, so this form stays usable while consignment2 is open.
        consignment2.Show()
    End Sub
End Class
