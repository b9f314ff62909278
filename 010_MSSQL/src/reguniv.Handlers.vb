' Event handlers for the reguniv registration form: they print a hall ticket, open related forms,
' reset the form, and check fields when the user leaves them. The print handler reads the shared
' regno, and the reset button clears regno along with sid and eapps_found, so a print after a
' reset gets an empty number. Reset calls enable, then clears each of the ten group boxes, then
' calls pload. The LostFocus checks show a message box and put focus back in the field; they never
' block the rest of the form.
Imports System.Drawing.Printing

Partial Public Class reguniv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a type, so it holds an Object; the reset button sets it to an empty string.
    ''' </summary>
    Dim sid

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lmark2 As System.Windows.Forms.TextBox
    Friend WithEvents lmark1 As System.Windows.Forms.TextBox
    Friend WithEvents lclass2 As System.Windows.Forms.TextBox
    Friend WithEvents lclass1 As System.Windows.Forms.TextBox
    Friend WithEvents lmark As System.Windows.Forms.TextBox
    Friend WithEvents lclass As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tmmail As System.Windows.Forms.TextBox
    Friend WithEvents tfmail As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ts1 As System.Windows.Forms.TextBox

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Prints in "Normal" mode using whatever regno holds when the page is rendered; the sender
        ' and page arguments are passed on so the called routine draws onto this print page.
        printhallticket1("Normal", regno, sender, ev) 'called from modglob.vb

    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        programs.Show()
    End Sub

    
   
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        studycentres.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        testcents.Show()
    End Sub

   
    ''' <summary>
    ''' Resets the form for a new entry: enable runs first, then the group boxes are cleared in
    ''' order, then pload runs, and finally the form-level state is reset.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        enable()
        MSSQL.m1.ClearAll(GroupBox1)
        MSSQL.m1.ClearAll(GroupBox2)
        MSSQL.m1.ClearAll(GroupBox3)
        MSSQL.m1.ClearAll(GroupBox4)
        MSSQL.m1.ClearAll(GroupBox5)

        MSSQL.m1.ClearAll(GroupBox6)

        MSSQL.m1.ClearAll(GroupBox7)
        MSSQL.m1.ClearAll(GroupBox8)
        MSSQL.m1.ClearAll(GroupBox9)
        MSSQL.m1.ClearAll(GroupBox10)
        pload()

        ' Clearing these values after pload means any values pload might set here are overwritten
        ' with empty or False.
        sid = ""
        eapps_found = False
        regno = ""

    End Sub

    Private Sub schPO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles schPO.SelectedIndexChanged


    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub szonename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles szonename.TextChanged

    End Sub

    Private Sub lclass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Len counts characters, not digits, so "ab" passes while "7" or an empty field shows the
        ' message.
        If Len(lclass.Text) <> 2 Then
            MsgBox("Enter 2 digit number.")
            ' Focus goes back to the field, so the message appears again each time the user leaves
            ' it with a wrong length.
            lclass.Focus()

        End If
    End Sub

    Private Sub lclass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lclass1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Len(lclass1.Text) <> 2 Then
            MsgBox("Enter 2 digit number.")
            lclass1.Focus()

        End If
    End Sub

    Private Sub lclass2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Len(lclass2.Text) <> 2 Then
            MsgBox("Enter 2 digit number.")
            lclass2.Focus()

        End If
    End Sub

    Private Sub lmark_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The inner Replace strips percent signs and the outer one strips apostrophes, so "85%"
        ' becomes "85".
        lmark.Text = Replace(Replace(lmark.Text, "%", ""), "'", "")
    End Sub

    Private Sub lmark_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lmark1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        lmark1.Text = Replace(Replace(lmark1.Text, "%", ""), "'", "")
    End Sub

    Private Sub lmark2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        lmark2.Text = Replace(Replace(lmark2.Text, "%", ""), "'", "")
    End Sub

    Private Sub cstream_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ts1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Text of the wrong length or non-numeric text is rejected. "199" and "abcd" are flagged,
        ' but an empty field or the placeholder "YYYY" (not saved) passes.
        If Trim(ts1.Text) <> "" And Trim(ts1.Text) <> "YYYY" And (Len(Trim(ts1.Text)) <> 4 Or IsNumeric(ts1.Text) = False) Then
            MsgBox("Enter 4 digit year.")
            ts1.Focus()
        End If
    End Sub

    Private Sub ts1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tfmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Empty text and the "email ID" placeholder are skipped, so only real input is checked.
        If Trim(tfmail.Text) <> "" And Trim(tfmail.Text) <> "email ID" Then
            If RegexUtilities.IsValidEmail(tfmail.Text) = True Then
            Else
                MsgBox("EmailID is not valid")
                ' Putting the placeholder back means the invalid address is discarded, and the
                ' next LostFocus skips the check; for example, "abc@" gives the message and
                ' becomes "email ID".
                tfmail.Text = "email ID"
                tfmail.Focus()
            End If
        End If
    End Sub

    Private Sub tfmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tmmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Uses the same rules as tfmail, with the same placeholder text.
        If Trim(tmmail.Text) <> "" And Trim(tmmail.Text) <> "email ID" Then
            If RegexUtilities.IsValidEmail(tmmail.Text) = True Then
            Else
                MsgBox("EmailID is not valid")
                tmmail.Text = "email ID"
                tmmail.Focus()
            End If


        End If
    End Sub

    Private Sub tmmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
