' A screen the code opens (Schedulereport.Show()) whose form is not in the checkout: the plainest form.
Public Class Schedulereport
    Inherits System.Windows.Forms.Form
End Class
