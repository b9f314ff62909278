Imports System.Data.OleDb
Partial Public Class regedit

    ''' <summary>
    ''' The number of the online application (eapps.tregno) a registration is made from; blank for
    ''' a walk-in registration.
    ''' </summary>
    Public ein As String
    Public mydate As Date

    ''' <summary>Next / Back: the wizard's next or previous tab.</summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectedIndex += 1
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectedIndex -= 1
    End Sub

    ''' <summary>The hall ticket of the registration saved (txtRENO), as editregnew prints it.</summary>
    Private Sub PrintHallticket1_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintHallticket1.PrintPage
        modGlob.printhallticket1("Normal", Trim(txtRENO.Text), sender, ev)
    End Sub

    ''' <summary>Reset All: clears every entry and starts again at the first tab.</summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ClearAll(Me)
        TabControl1.SelectedIndex = 0
    End Sub
End Class
