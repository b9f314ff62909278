''' <summary>
''' The paper allotment proforma that ExampaperInsert and FilterOn open (Allot): the form is not in
''' the checkout, so it stands here as a plain window with its caption.
''' </summary>
Public Class PaperAllot
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "PaperAllotmentProformaRep"
    End Sub
End Class
