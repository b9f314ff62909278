''' <summary>
''' The export screens' shared save dialog: they take exportmailid.SaveFileDialog1 to ask where
''' an exported workbook goes (the form itself is not in the checkout; only this member is used).
''' </summary>
Public Class exportmailid
    Inherits System.Windows.Forms.Form

    Friend WithEvents SaveFileDialog1 As New System.Windows.Forms.SaveFileDialog()
End Class
