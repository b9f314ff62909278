''' <summary>
''' The session's current study centre: the time-table screens read it from sccode. Callers show
''' and hide this form to run its Load, which takes the first of the user's centres.
''' </summary>
Public Class Main
    Inherits System.Windows.Forms.Form
    Friend WithEvents sccode As New System.Windows.Forms.TextBox

    Public Sub New()
        Me.Text = "Study Centre"
        Me.ShowInTaskbar = False
        Me.Controls.Add(sccode)
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If sccode.Text = "" Then
            sccode.Text = Trim(Split(Mainfrm.txtCC.Text, ",")(0))
        End If
    End Sub
End Class
