' Enlarges a container's direct child controls by a fixed factor of 1.5. It then adjusts the
' layout according to which group box was enlarged, by moving a split container's splitter and
' setting a panel's height to 300. Panels and group boxes among the children are also passed to
' Resize_Encapsulations with the same factors.
Partial Public Class reg16
    Inherits Form

    Private Sub resize1(ByRef obj As Object)
        Dim i, nca, nns, osw
        Dim ctlname As Object

        ' nca scales Left and Width, nns scales Top and Height, and osw scales font size. For
        ' example, a control at Left 40 with Width 100 becomes Left 60 with Width 150.
        nca = 1.5
        nns = 1.5
        osw = 1.5
        For i = 0 To obj.Controls.Count - 1
            ' Combo boxes keep their height, and only their position and width grow.
            If TypeOf (obj.Controls(i)) Is ComboBox Then
                obj.Controls(i).Left = obj.Controls(i).Left * nca
                obj.Controls(i).Top = obj.Controls(i).Top * nns
                obj.Controls(i).Width = obj.Controls(i).Width * nca
            ElseIf TypeOf (obj.Controls(i)) Is Panel Then
                obj.Controls(i).Left = obj.Controls(i).Left * nca
                obj.Controls(i).Top = obj.Controls(i).Top * nns
                obj.Controls(i).Width = obj.Controls(i).Width * nca
                obj.Controls(i).Height = obj.Controls(i).Height * nns
                Resize_Encapsulations(obj.Controls(i), nca, nns) ''enable this for sub control resizing
            ElseIf TypeOf (obj.Controls(i)) Is GroupBox Then
                obj.Controls(i).Left = obj.Controls(i).Left * nca
                obj.Controls(i).Top = obj.Controls(i).Top * nns
                obj.Controls(i).Width = obj.Controls(i).Width * nca
                obj.Controls(i).Height = obj.Controls(i).Height * nns
                Resize_Encapsulations(obj.Controls(i), nca, nns) ''enable this for sub control resizing
            Else
                obj.Controls(i).Left = obj.Controls(i).Left * nca
                obj.Controls(i).Top = obj.Controls(i).Top * nns
                obj.Controls(i).Width = obj.Controls(i).Width * nca
                obj.Controls(i).Height = obj.Controls(i).Height * nns
            End If
            ' Each child gets a new Calibri font at 1.5 times its old size, so 10 points becomes
            ' 15, and its previous font family is dropped.
            obj.Controls(i).Font = New System.Drawing.Font("calibri", obj.Controls(i).Font.Size * osw)
        Next

        ctlname = obj.name
        Dim qry As String
        qry = obj.Name.ToString
        ' Matching uses the container's Name, so containers with any other name get no splitter or
        ' panel change.
        If qry = "GroupBox1" Then
            ' A larger SplitterDistance widens the split container's first pane.
            SplitContainer1.SplitterDistance = swidth - 150
            Panel5.Height = 300
            GroupBox1.BackColor = Color.White
        ElseIf qry = "GroupBox2" Then
            SplitContainer1.SplitterDistance = 150
            Panel5.Height = 300
        ElseIf qry = "GroupBox5" Then
            SplitContainer2.SplitterDistance = swidth - 250
            Panel6.Height = 300
        ElseIf qry = "GroupBox10" Then
            SplitContainer2.SplitterDistance = 250
            Panel6.Height = 300
        ElseIf qry = "GroupBox11" Then
            SplitContainer3.SplitterDistance = swidth - 150
            Panel7.Height = 300
        ElseIf qry = "GroupBox12" Then
            SplitContainer3.SplitterDistance = 150
            Panel7.Height = 300
        End If
    End Sub
End Class
