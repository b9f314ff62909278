''' <summary>
''' Module-wide shared fields: arrays of 101 and 101×6 elements, integer counters and one untyped
''' field.
''' </summary>
Module splitm
    Public len1 As Integer
    Public sa(100) As Integer
    Public da(100, 5) As String
    Public sal As Integer
    Public given As Integer
    Public amtbefore
    Public amtbefore_tax As Integer
    Public mixedmode As Integer
    Public Optionalfeeplan As Integer
End Module
