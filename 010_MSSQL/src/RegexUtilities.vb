Imports System.Text.RegularExpressions

''' <summary>The e-mail check of the registration and school screens.</summary>
Public Class RegexUtilities
    ''' <summary>Whether the text is one address: name@domain.tld, without spaces.</summary>
    Public Shared Function IsValidEmail(ByVal strIn As String) As Boolean
        If String.IsNullOrEmpty(strIn) Then Return False
        Return Regex.IsMatch(strIn, "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function
End Class
