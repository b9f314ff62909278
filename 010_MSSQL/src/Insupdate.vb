' Part of a Windows form whose close button stops the thread that handles the click.
Imports System.Data.SqlClient
Imports System.Threading

Partial Public Class Insupdate
    Inherits System.Windows.Forms.Form

    Private Sub closebtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closebtn.Click
        ' Abort raises ThreadAbortException on the UI thread running this handler.
        Thread.CurrentThread.Abort()
    End Sub
End Class
