Partial Class reg16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shrinks each direct child of obj to two thirds in position, size and font, then resets the
    ''' splitter and panel height tied to obj's name. obj is late-bound, so it must expose Controls
    ''' and Name.
    ''' </summary>
    Private Sub resize2(ByRef obj As Object)
#Region "Resize"
        ' 1 / 1.5 shrinks every measure to two thirds, undoing a 1.5 enlargement; e.g. Left 150
        ' becomes 100. Each result is rounded back into the Integer property, so a repeated call
        ' compounds the rounding.
        Dim cX As Object = 1 / 1.5
        Dim cY As Object = 1 / 1.5
        Dim f As Object = 1 / 1.5
        Dim i As Object
        With obj
            For i = 0 To .Controls.Count - 1
                ' A ComboBox keeps its height; only its position and width are scaled.
                If TypeOf (.Controls(i)) Is ComboBox Then
                    .Controls(i).Left *= cX
                    .Controls(i).Top *= cY
                    .Controls(i).Width *= cX
                ElseIf TypeOf (.Controls(i)) Is Panel Then
                    .Controls(i).Left *= cX
                    .Controls(i).Top *= cY
                    .Controls(i).Width *= cX
                    .Controls(i).Height *= cY
                    Resize_Encapsulations(.Controls(i), cX, cY)
                ElseIf TypeOf (.Controls(i)) Is GroupBox Then
                    .Controls(i).Left *= cX
                    .Controls(i).Top *= cY
                    .Controls(i).Width *= cX
                    .Controls(i).Height *= cY
                    Resize_Encapsulations(.Controls(i), cX, cY)
                Else
                    .Controls(i).Left *= cX
                    .Controls(i).Top *= cY
                    .Controls(i).Width *= cX
                    .Controls(i).Height *= cY
                End If
                ' Every control gets Calibri at two thirds of its current size in regular style, e.g.
                ' 12pt becomes 8pt.
                .Controls(i).Font = New Font("calibri", .Controls(i).Font.Size * f)
            Next
        End With
        ' Each pair of group boxes shares one splitter and one panel; any other name leaves them
        ' unchanged. The splitter goes to half of swidth plus 10, e.g. swidth 800 gives 410.
        Select Case obj.Name.ToString
            Case "GroupBox1"
                SplitContainer1.SplitterDistance = swidth / 2 +
                    10
                ' Panel heights are fixed values, not derived from cY.
                Panel5.Height = 165
                ' Only GroupBox1 also gets a transparent background.
                GroupBox1.BackColor = Color.Transparent
            Case "GroupBox2"
                SplitContainer1.SplitterDistance = swidth / 2 +
                    10
                Panel5.Height = 165
            Case "GroupBox5"
                SplitContainer2.SplitterDistance = swidth / 2 +
                    10
                Panel6.Height = 140
            Case "GroupBox10"
                SplitContainer2.SplitterDistance = swidth / 2 +
                    10
                Panel6.Height = 140
            Case "GroupBox11"
                SplitContainer3.SplitterDistance = swidth / 2 +
                    10
                Panel7.Height = 114
            Case "GroupBox12"
                SplitContainer3.SplitterDistance = swidth / 2 +
                    10
                Panel7.Height = 114
        End Select
#End Region
    End Sub
End Class
