' The screen enrollment3 opens to split the dues held in splitm (da, sa, given) among instruments:
' its form is not in the checkout, so this is the plainest form. It stands in a namespace of its
' own, as a class "split" beside the program's would hide VB's Split function from every file;
' enrollment3 reaches it through My.Forms.
Namespace SplitScreen
    Public Class split
        Inherits System.Windows.Forms.Form
    End Class
End Namespace
