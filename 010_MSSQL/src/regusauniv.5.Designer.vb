Partial Class regusauniv
    Inherits System.Windows.Forms.Form

End Class
