' Fills Form27's list with the distinct batch codes read from batchassociation over con4, then
' shows Form27 with a "Select BatchLot" caption. A second handler simply opens Form53.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	Public Sub fb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fb.Click
		Form27.Command3.Visible = False 
		Form27.Command2.Visible = True 
		
		Form27.Label1.Text = "Select BatchLot"
		
		Dim rsbase As New ADOR.Recordset
		
		rsbase.Open("Select distinct batchcode from batchassociation order by batchcode", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
		
		' An empty table only raises a warning; the list is still cleared and Form27 still opens,
		' with nothing to pick.
		If rsbase.EOF = True Then
			MsgBox("Batch Association Table is Empty.")
		End If
		Form27.Text1.Items.Clear()
		
		Do Until rsbase.EOF = True
			' Null batch codes are skipped, so the list holds only the non-null distinct codes, in
			' ascending order.
			If Not IsDBNull(rsbase.Fields(0).Value) Then
				Form27.Text1.Items.Add(rsbase.Fields(0).Value)
			End If 
			rsbase.MoveNext()
		Loop 
		rsbase.Close()
		
		Form27.Show()
	End Sub
	
	Public Sub fel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fel.Click
		Form53.Show()
		
	End Sub
End Class
