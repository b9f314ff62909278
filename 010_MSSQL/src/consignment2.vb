' A screen the code opens (consignment2.Show()) whose form is not in the checkout: the plainest form.
Public Class consignment2
    Inherits System.Windows.Forms.Form
End Class
