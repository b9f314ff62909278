' The service tax 2015 collection screen that hosts str15_1 (the enrolment's details), str15_2
' (collect the demand in one) and str15_each (instrument by instrument): its form is not in the
' checkout, so this is the plainest form holding the members they use: steno (the enrollment
' number typed), SplitContainer1 (str15_1 | str15_2) inside SplitContainer2's right panel
' (str15_each takes its left panel), and clearpanelXY, which closes the screen shown in
' SplitContainerX's panel Y.
Public Class st15collection
    Inherits System.Windows.Forms.Form

    Friend steno As New System.Windows.Forms.TextBox With {.Name = "steno", .Text = "steno", .Dock = System.Windows.Forms.DockStyle.Top}
    Friend WithEvents Button1 As New System.Windows.Forms.Button With {.Name = "Button1", .Text = "Show", .Dock = System.Windows.Forms.DockStyle.Top}
    Friend SplitContainer1 As New System.Windows.Forms.SplitContainer With {.Name = "SplitContainer1", .Dock = System.Windows.Forms.DockStyle.Fill}
    Friend SplitContainer2 As New System.Windows.Forms.SplitContainer With {.Name = "SplitContainer2", .Dock = System.Windows.Forms.DockStyle.Fill}

    Public Sub New()
        Size = New Size(1300, 600)
        Text = "Service Tax 2015 - Collection"
        SplitContainer2.Panel2.Controls.Add(SplitContainer1)
        Controls.Add(SplitContainer2)
        Controls.Add(Button1)
        Controls.Add(steno)
        ' str15_1 and str15_2 are laid out 584 wide: each has its own panel; str15_each's opens when shown.
        SplitContainer2.SplitterDistance = 25
        SplitContainer1.SplitterDistance = 590
    End Sub

    ' Shows the enrolment typed in steno in str15_1.
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ClearPanel(SplitContainer1.Panel1)
        clearpanel12()
        clearpanel21()
        Dim myform As New str15_1 With {.TopLevel = False, .FormBorderStyle = System.Windows.Forms.FormBorderStyle.None, .Dock = System.Windows.Forms.DockStyle.Fill}
        SplitContainer1.Panel1.Controls.Add(myform)
        myform.Show()
    End Sub

    Private Shared Sub ClearPanel(ByVal panel As System.Windows.Forms.Control)
        For Each f In panel.Controls.OfType(Of System.Windows.Forms.Form)().ToList()
            f.Close()
            panel.Controls.Remove(f)
        Next
    End Sub

    Public Sub clearpanel12()
        ClearPanel(SplitContainer1.Panel2)
    End Sub

    Public Sub clearpanel21()
        ClearPanel(SplitContainer2.Panel1)
    End Sub

    Public Sub clearpanel22()
        ClearPanel(SplitContainer2.Panel2)
    End Sub
End Class
