Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
End Class
