Partial Public Class regform
    Inherits System.Windows.Forms.Form

End Class
