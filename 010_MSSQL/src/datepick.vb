''' <summary>
''' The calendar buttons of the application forms (regform, offreg): a month calendar whose picked
''' day is written into the form's date digit boxes, one digit a box (ddMMyyyy).
''' </summary>
Module datepick
    Sub PickDate(ByVal owner As Form, ByVal ParamArray boxes() As TextBox)
        Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
        Dim f As New Form With {.Text = "Select date", .FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.CenterParent, .ClientSize = cal.Size}
        f.Controls.Add(cal)
        AddHandler cal.DateSelected, Sub(s, e)
                                         Dim d As String = e.Start.ToString("ddMMyyyy", Globalization.CultureInfo.InvariantCulture)
                                         For i = 0 To Math.Min(boxes.Length, d.Length) - 1
                                             boxes(i).Text = d.Substring(i, 1)
                                         Next
                                         f.Close()
                                     End Sub
        f.Show(owner)
    End Sub

    ''' <summary>
    ''' The date boxes, once each holds a digit, make a date (ddMMyyyy); a date still being typed
    ''' passes here and is checked by the save.
    ''' </summary>
    Function TestDateOk(ByVal ParamArray boxes() As TextBox) As Boolean
        Dim d As String = String.Concat(boxes.Select(Function(b) Trim(b.Text)))
        If d.Length <> boxes.Length OrElse Not d.All(AddressOf Char.IsDigit) Then Return True
        Return Date.TryParseExact(d, "ddMMyyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Nothing)
    End Function
End Module
