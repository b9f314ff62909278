' The warning schedules1 shows when candidates of a test date are left unseated (Label3 the date,
' Label4 the test, Label5 the user's mobile, Label6 the user): its form is not in the checkout, so
' this is the plainest form holding those labels.
Public Class warn
    Inherits System.Windows.Forms.Form

    Friend Label3 As New System.Windows.Forms.Label With {.Name = "Label3", .Top = 0}
    Friend Label4 As New System.Windows.Forms.Label With {.Name = "Label4", .Top = 25}
    Friend Label5 As New System.Windows.Forms.Label With {.Name = "Label5", .Top = 50}
    Friend Label6 As New System.Windows.Forms.Label With {.Name = "Label6", .Top = 75}

    Public Sub New()
        Text = "Candidates not seated"
        Controls.AddRange(New System.Windows.Forms.Control() {Label3, Label4, Label5, Label6})
    End Sub
End Class
