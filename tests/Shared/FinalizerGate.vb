Imports System.Threading

' Holds the finalizer thread while a job's screens run, so what they leave (their fonts) is finalized
' after the job, while no screen draws: Mono's libgdiplus frees a font on the finalizer thread unsafely
' beside a drawing thread (a double free mid-run, after which the test host hung in Mono's crash report).
' Linked into each test project whose UI helper runs screens.
Friend Class FinalizerGate
    Private Shared ReadOnly Held As New ManualResetEvent(False), Open As New ManualResetEvent(False)

    ' Returns once the finalizer thread waits in a gate's finalizer.
    Friend Shared Sub Hold()
        Held.Reset()
        Open.Reset()
        Dim gate As New Thread(Sub() GC.KeepAlive(New FinalizerGate()))
        gate.Start()
        gate.Join()
        Do : GC.Collect() : Loop Until Held.WaitOne(100)
    End Sub

    ' Lets the finalizer thread go and finalizes what the job left.
    Friend Shared Sub Release()
        Open.Set()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    Protected Overrides Sub Finalize()
        Held.Set()
        Open.WaitOne()
    End Sub
End Class
