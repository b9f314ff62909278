''' <summary>
''' On form load, reads the current time from the database server and sets the local clock to it
''' through SetLocalTime, showing a message box if either step fails.
''' </summary>
Public Class cschedule2
    ''' <summary>
    ''' Field order and Short widths follow the Win32 SYSTEMTIME layout that SetLocalTime reads, so
    ''' reordering fields breaks the call.
    ''' </summary>
    Private Structure SYSTEMTIME
        Public year As Short
        Public month As Short
        Public dayOfWeek As Short
        Public day As Short
        Public hour As Short
        Public minute As Short
        Public second As Short
        Public milliseconds As Short
    End Structure

    Private Declare Function SetLocalTime Lib "kernel32.dll" (ByRef time As SYSTEMTIME) As Boolean


    Public Function SetDeviceTime(ByVal p_NewDate As Date)
        Dim NewTime As SYSTEMTIME

        With p_NewDate
            NewTime.year = .Year
            NewTime.month = .Month
            ' The DayOfWeek enum numbers Sunday as 0, which matches the Win32 numbering.
            NewTime.dayOfWeek = .DayOfWeek
            NewTime.day = .Day
            NewTime.hour = .Hour
            NewTime.minute = .Minute
            NewTime.second = .Second
            NewTime.milliseconds = .Millisecond
        End With

        If Not SetLocalTime(NewTime) Then
            MsgBox("Unable to set the device time. Please check that the application has permission to change the system time.")
        End If

    End Function

    Private Sub cschedule2_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim lstrsql As String
        Dim ldate As Object
        Try

            lstrsql = "select getdate() from accounts"
            ldate = AssignTableServer(lstrsql, "std")
            ' ldate is an Object and is converted to Date here, so a result that is not a date
            ' throws and is caught below.
            SetDeviceTime(ldate)

        Catch ex As Exception
            MsgBox("Error in accessing Server. Please try again")
        End Try
    End Sub
End Class
