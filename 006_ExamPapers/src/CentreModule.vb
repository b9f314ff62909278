''' <summary>
''' Whether a screen may work on a centre: 1 when code is one of the logged-in user's centres
''' (Mainfrm.txtCC: a comma list, "*" for all); otherwise 0 (the callers then do nothing).
''' </summary>
Module CentreModule
    Public Function CentreChecking(ByVal code As String) As Integer
        If Trim(Mainfrm.txtCC.Text) = "*" Then Return 1
        For Each cc As String In Split(Mainfrm.txtCC.Text, ",")
            If String.Compare(Trim(cc), Trim(code), True) = 0 Then Return 1
        Next
        Return 0
    End Function
End Module
