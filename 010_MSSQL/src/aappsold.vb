' A screen the code opens (aappsold.Show()) whose form is not in the checkout: the plainest form.
Public Class aappsold
    Inherits System.Windows.Forms.Form
End Class
