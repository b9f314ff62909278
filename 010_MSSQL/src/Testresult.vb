' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>The test result of a registration, from which an enrolment starts: checkOAC hands it the online-profile choice (oac 1: hold the enrolment, 2: enrol without the profile).</summary>
Public Class Testresult
    Inherits System.Windows.Forms.Form

    Public enrollment_date As String = ""
    Public oac As Integer

    Public Sub doenr(ByVal oac As Integer)
        Me.oac = oac
    End Sub
End Class
