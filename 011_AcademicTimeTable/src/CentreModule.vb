Imports System.Data.SqlClient
''' <summary>
''' The centres of the logged-in user. Mainfrm.txtCC holds them as a comma list after the login
''' (Mainfrm.Centres expands "*" into every study centre): CentreCodes puts them into arr for the
''' centre combos, CentreChecking tells whether a screen may work on a centre.
''' </summary>
Module CentreModule
    Public arr() As String

    Public Sub CentreCodes()
        arr = Split(Trim(Mainfrm.txtCC.Text), ",")
        For i As Integer = 0 To UBound(arr)
            arr(i) = Trim(arr(i))
        Next
    End Sub

    ''' <summary>
    ''' 1 when code is one of the user's centres, or empty (all of the user's centres);
    ''' otherwise a message and 0.
    ''' </summary>
    Public Function CentreChecking(ByVal code As String) As Integer
        If Trim(code) = "" Then Return 1
        CentreCodes()
        For i As Integer = 0 To UBound(arr)
            If String.Compare(arr(i), Trim(code), True) = 0 Then Return 1
        Next
        MsgBox("Sorry, you are not authorised for the centre " & code & ".")
        Return 0
    End Function
End Module
