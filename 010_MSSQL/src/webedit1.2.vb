Partial Class webedit1
    Inherits System.Windows.Forms.Form

End Class
