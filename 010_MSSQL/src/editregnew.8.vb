Partial Public Class editregnew

    ''' <summary>
    ''' The number of the online application (eapps.tregno) this screen turns into a registration:
    ''' saveeapps marks that application taken (centdown) and reads its mirror row by it.
    ''' </summary>
    Public ein As String
End Class
