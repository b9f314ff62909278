''' <summary>
''' The entry screens take numbers (PIN, mobile, programme, test centre, date ...) one digit a box,
''' the boxes of one number named alike and numbered (ap1..ap6, mob1..mob10): a filled box hands
''' the focus on to the next box of its number.
''' </summary>
Module digitbox

    Sub NextDigit(ByVal sender As Object)
        Dim box As TextBox = CType(sender, TextBox)
        ' The designer sets texts before the boxes sit on their form: nothing to hand on then.
        If Trim(box.Text).Length = 0 OrElse box.FindForm() Is Nothing Then Exit Sub
        Dim stem As String = box.Name.TrimEnd("0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c)
        Dim n As Integer = CInt(box.Name.Substring(stem.Length)) + 1
        Dim found() As Control = box.FindForm().Controls.Find(stem & n, True)
        If found.Length > 0 Then found(0).Focus()
    End Sub
End Module
