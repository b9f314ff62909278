Partial Class StaffDetailsEdit
    Inherits System.Windows.Forms.Form

End Class
