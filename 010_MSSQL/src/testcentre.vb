' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>The test-centre registration entry whose registration printscr prints: the registration number (regno, rno) and the fields of the hall ticket.</summary>
Public Class testcentre
    Inherits System.Windows.Forms.Form

    Public regno As String = ""
    Public rno As String = ""
    Friend WithEvents cmbprog As New System.Windows.Forms.ComboBox
    Friend WithEvents cmbtcn As New System.Windows.Forms.ComboBox
    Friend WithEvents cmbtd As New System.Windows.Forms.ComboBox
    Friend WithEvents tcd As New System.Windows.Forms.TextBox
    Friend WithEvents tcontrol As New System.Windows.Forms.TextBox
    Friend WithEvents tpc As New System.Windows.Forms.TextBox
    Friend WithEvents tsched As New System.Windows.Forms.TextBox
    Friend WithEvents tsrno As New System.Windows.Forms.TextBox
    Friend WithEvents tst As New System.Windows.Forms.TextBox
    Friend WithEvents ttcc As New System.Windows.Forms.TextBox
    Friend WithEvents ttf As New System.Windows.Forms.TextBox
    Friend WithEvents ttype As New System.Windows.Forms.TextBox
End Class
