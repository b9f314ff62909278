Partial Public Class axis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The row of dsMaster11.Tables(0) (the applications that matched ListBox4) shown in the text
    ''' boxes; rcnt, set by ListBox4, is the number of rows.
    ''' </summary>
    Dim arec

    ''' <summary>Shows the axis bank search (GroupBox4) in place of the applications search.</summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        GroupBox5.Visible = False
        GroupBox4.Visible = True
        TextBox1.Text = ""
        ListBox1.Items.Clear()
        ListBox1.Visible = False
    End Sub

    ''' <summary>Shows the applications search (GroupBox5) in place of the axis bank search.</summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        GroupBox4.Visible = False
        GroupBox5.Visible = True
        TextBox9.Text = ""
        ListBox4.Items.Clear()
        ListBox4.Visible = False
    End Sub

    ''' <summary>
    ''' First of the axis bank rows that matched ListBox1 (Button15 previous, Button14 next, Button13
    ''' last).
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' Next (Button14) from before the first row shows the first.
        crec = -1
        Button14_Click(sender, e)
    End Sub

    ''' <summary>Next of the applications that matched ListBox4 (Button2 first, Button3 previous).</summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If arec < (rcnt - 1) Then
            arec = arec + 1
            showapp()
        End If
    End Sub

    ''' <summary>Last of the applications that matched ListBox4.</summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        arec = rcnt - 1
        showapp()
    End Sub

    ''' <summary>
    ''' Shows application arec in the boxes ListBox4 fills for a single match, by the same
    ''' positions of aapps.
    ''' </summary>
    Private Sub showapp()
        Dim r As DataRow = dsMaster11.Tables(0).Rows(arec)
        tcname.Text = "" : tfather.Text = "" : tdob.Text = "" : tmob.Text = "" : tmail.Text = "" : treg.Text = "" : tdtr.Text = ""
        If Not IsDBNull(r.Item(4)) Then tcname.Text = StrConv(Trim(r.Item(4).ToString), VbStrConv.ProperCase)
        If Not IsDBNull(r.Item(5)) Then tfather.Text = StrConv(Trim(r.Item(5).ToString), VbStrConv.ProperCase)
        If Not IsDBNull(r.Item(6)) Then tdob.Text = Convert.ToDateTime(r.Item(6)).ToString("dd-MMM-yyyy")
        If Not IsDBNull(r.Item(10)) Then tmob.Text = r.Item(10)
        If Not IsDBNull(r.Item(11)) Then tmail.Text = r.Item(11)
        If Not IsDBNull(r.Item(74)) Then treg.Text = r.Item(74)
        If Not IsDBNull(r.Item(75)) Then tdtr.Text = Convert.ToDateTime(r.Item(75)).ToString("dd-MMM-yyyy")
    End Sub
End Class
