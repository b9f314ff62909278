''' <summary>
''' The state Insupdate.RunTimer hands to its Threading.Timer: the tick count the timer task
''' increments, the flag that tells the task to stop, and the timer itself so the task can dispose it.
''' </summary>
Public Class StateObjClass
    ' A field, not a property, because Interlocked.Increment takes it by reference.
    Public SomeValue As Integer
    Public TimerReference As System.Threading.Timer
    Public TimerCanceled As Boolean
End Class
