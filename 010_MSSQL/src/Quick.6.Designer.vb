Partial Class Quick
    Inherits System.Windows.Forms.Form

End Class
