' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>The chooser before the registration wizard (regedit): LorC tells the wizard whether it makes a new registration (N), the default, or another kind (X: with a caution deposit).</summary>
Public Class modifyreg
    Inherits System.Windows.Forms.Form

    Public LorC As String = "N"
End Class
