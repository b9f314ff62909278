' The enrollment screens' globals, moved here from webedit1.UpdateFields.vb so that the screens
' that share them build on their own.

Public Module backl
    Public backD As Date
End Module

Module deposit
    Public axis_v As Integer
    Public OTATr As Integer
    Public SLIPNO1 As Integer
    Public cts_chk As Object
End Module

Module enrollGlob
    Public FOUNDSCH As Object
    Public SCHOLCODE As Object
    Public NEWENR As Object
    Public REG As Object
End Module

Module replmod
    Public rpldv As Integer
    Public revstins As Short
End Module

Module tg
    Public enrdate1 As String
    Public xit As Integer
    Public penr As Integer
End Module

