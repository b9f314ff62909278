Partial Public Class RegEditN

    ''' <summary>Save: writes the edited fields of the registration (regno) through saver.</summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        saver()
    End Sub

    ''' <summary>Unlocks the entry groups again (Refresh).</summary>
    Private Sub enable()
        For Each g As Control In New Control() {GroupBox1, GroupBox2, GroupBox3, GroupBox4, GroupBox5, GroupBox6, GroupBox7, GroupBox8, GroupBox9, GroupBox10}
            g.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Loads the lists the screen picks from: states (the four address blocks), banks and boards.
    ''' </summary>
    Private Sub pload()
        For Each c As ComboBox In New ComboBox() {state, pstate, lstate, sstate}
            LoadTableServer("Select statename from states order by statename", "states", c)
        Next
        LoadTableServer("Select bankname from banks order by bankname", "banks", cbank)
        LoadTableServer("Select board from boards", "boards", cboard)
    End Sub

    ''' <summary>The registration number typed in prno is the one the screen edits, reprints and mails.</summary>
    Private Sub prno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prno.TextChanged
        regno = Trim(prno.Text)
    End Sub
End Class
