Partial Class ttblack
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Ld1 As System.Windows.Forms.Label
    Friend WithEvents dgslot1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgbatch1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgfac1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgfac2 As System.Windows.Forms.DataGridView
    Friend WithEvents dgbatch2 As System.Windows.Forms.DataGridView
    Friend WithEvents dgslot2 As System.Windows.Forms.DataGridView
    Friend WithEvents Ld2 As System.Windows.Forms.Label
    Friend WithEvents dgfac3 As System.Windows.Forms.DataGridView
    Friend WithEvents dgbatch3 As System.Windows.Forms.DataGridView
    Friend WithEvents dgslot3 As System.Windows.Forms.DataGridView
    Friend WithEvents Ld3 As System.Windows.Forms.Label
    Friend WithEvents dgfac4 As System.Windows.Forms.DataGridView
    Friend WithEvents dgbatch4 As System.Windows.Forms.DataGridView
    Friend WithEvents dgslot4 As System.Windows.Forms.DataGridView
    Friend WithEvents Ld4 As System.Windows.Forms.Label
    Friend WithEvents dgfac5 As System.Windows.Forms.DataGridView
    Friend WithEvents dgbatch5 As System.Windows.Forms.DataGridView
    Friend WithEvents dgslot5 As System.Windows.Forms.DataGridView
    Friend WithEvents Ld5 As System.Windows.Forms.Label
    Friend WithEvents dgfac6 As System.Windows.Forms.DataGridView
End Class
