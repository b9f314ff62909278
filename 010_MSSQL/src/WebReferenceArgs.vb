' The event arguments of the SID web service's asynchronous calls, whose handlers webedit1.UpdateFields.vb
' declares (the service's generated proxy is not in the checkout).
Namespace WebReference
    ''' <summary>
    ''' Carries only what AsyncCompletedEventArgs holds: the call's exception, whether the call was
    ''' cancelled, and the caller's state object. No result value is exposed.
    ''' </summary>
    Public Class assignsidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' Passes all three arguments straight to the base class; a non-null exception is what
        ''' marks the call as failed.
        ''' </summary>
        Public Sub New(ByVal e As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(e, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as the assignsid arguments, so a handler reads only Error, Cancelled and
    ''' UserState.
    ''' </summary>
    Public Class constringsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Public Sub New(ByVal e As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(e, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Identical to the classes around it; only the type name tells the completed calls apart.
    ''' </summary>
    Public Class copysidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Public Sub New(ByVal e As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(e, cancelled, userState)
        End Sub
    End Class

    Public Class enosearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Public Sub New(ByVal e As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(e, cancelled, userState)
        End Sub
    End Class

    Public Class regnosearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Public Sub New(ByVal e As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(e, cancelled, userState)
        End Sub
    End Class
End Namespace
