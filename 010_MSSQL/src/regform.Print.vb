' Drives the registration form's payment-mode switching, auto-advancing single-character boxes,
' focus-loss validation of the form number and telephone fields, and receipt printing. A non-cash
' mode enables the n and i boxes and the bank list, and fills that list; "CASH" disables them.
' Button12 prints PrintDocument1 through Form1's shared print dialog. When regno is still blank,
' it first runs club and check, either of which can stop it by setting the shared ecode flag, and
' then confirms the row exists. The sp boxes keep the shared spin field equal to their joined
' text.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel
Imports iTextSharp
Imports itextsharp.text.pdf
Imports itextsharp.text
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class regform
    Inherits System.Windows.Forms.Form

    Private Sub Button11_Click(sender As Object, e As EventArgs)
        schools.Show()

    End Sub
    ''' <summary>
    ''' The mode is compared after Trim and UCase, so " cash " counts as cash. A blank mode only
    ''' shows a warning and leaves every box as it was.
    ''' </summary>
    Private Sub cmode_LostFocus(sender As Object, e As EventArgs) Handles cmode.LostFocus
        If UCase(Trim(cmode.Text)) <> "CASH" And Trim(cmode.Text) <> "" Then
            n1.Enabled = True
            n2.Enabled = True
            n3.Enabled = True
            n4.Enabled = True
            n5.Enabled = True
            n6.Enabled = True
            cbank.Enabled = True
            i1.Enabled = True
            i2.Enabled = True
            i3.Enabled = True
            i4.Enabled = True
            i5.Enabled = True
            i6.Enabled = True
            i7.Enabled = True
            i8.Enabled = True
            ' The bank list is reloaded each time focus leaves a non-cash mode, not only the first
            ' time.
            QuickMod.LoadTableServer("Select distinct bankname from banks", "banks", cbank)
            n1.Focus()
        ElseIf UCase(Trim(cmode.Text)) = "CASH" Then
            n1.Enabled = False
            n2.Enabled = False
            n3.Enabled = False
            n4.Enabled = False
            n5.Enabled = False
            n6.Enabled = False
            cbank.Enabled = False
            i1.Enabled = False
            i2.Enabled = False
            i3.Enabled = False
            i4.Enabled = False
            i5.Enabled = False
            i6.Enabled = False
            i7.Enabled = False
            i8.Enabled = False
        ElseIf UCase(Trim(cmode.Text)) = "" Then
            MsgBox("Mode cannot be blank")
        End If
    End Sub

    ''' <summary>
    ''' Once a box holds non-blank text, focus moves to the next one, so typing runs n1 through n6
    ''' and then i1. A lone space is trimmed away and does not advance.
    ''' </summary>
    Private Sub n1_TextChanged(sender As Object, e As EventArgs) Handles n1.TextChanged
        If Trim(n1.Text).ToString.Length > 0 Then
            n2.Focus()
        End If
    End Sub

    Private Sub n2_TextChanged(sender As Object, e As EventArgs) Handles n2.TextChanged
        If Trim(n2.Text).ToString.Length > 0 Then
            n3.Focus()
        End If
    End Sub

    Private Sub n3_TextChanged(sender As Object, e As EventArgs) Handles n3.TextChanged
        If Trim(n3.Text).ToString.Length > 0 Then
            n4.Focus()
        End If
    End Sub

    Private Sub n4_TextChanged(sender As Object, e As EventArgs) Handles n4.TextChanged
        If Trim(n4.Text).ToString.Length > 0 Then
            n5.Focus()
        End If
    End Sub

    Private Sub n5_TextChanged(sender As Object, e As EventArgs) Handles n5.TextChanged
        If Trim(n5.Text).ToString.Length > 0 Then
            n6.Focus()
        End If
    End Sub

    Private Sub n6_TextChanged(sender As Object, e As EventArgs) Handles n6.TextChanged
        If Trim(n6.Text).ToString.Length > 0 Then
            i1.Focus()
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If famount.Text = "" Then
            MsgBox("Please fill in the amount collected.")
        Else
            ' Records in the shared button field which button started this action.
            button = 12
            ' A blank regno means no registration row is known yet, so the club and check steps
            ' run before anything is printed.
            If Trim(regno) = "" Then
                disable()
                ' ecode is cleared before each step so an earlier failure cannot abort this one.
                ' On a failure it is cleared again and the controls are re-enabled before leaving.
                ecode = False
                club()
                If ecode = True Then
                    ecode = False
                    enable()
                    Exit Sub
                End If
                check()
                If ecode = True Then
                    ecode = False
                    enable()
                    Exit Sub
                End If
                disable()
                ' Single quotes are doubled so that regno stays inside the string literal.
                tempsql("Select * from registration where regno='" & Replace(regno, "'", "''") & "'", "Check")
                ' Exactly one matching row is required. Both zero rows and duplicate rows end in
                ' the message and close the form.
                If dsMaster2.Tables(0).Rows.Count <> 1 Then
                    MsgBox("Registration details not saved. Please contact Ixretor Team")
                    Me.Close()
                    Exit Sub
                Else
                    Form1.PrintDialog1.Document = PrintDocument1
                    If Form1.PrintDialog1.ShowDialog = DialogResult.OK Then
                        ' StandardPrintController sends the job without the progress dialog that
                        ' the default print controller shows.
                        PrintDocument1.PrintController = New Printing.StandardPrintController
                        PrintDocument1.Print()
                    End If
                End If
            Else

                ' An existing regno skips club and check, and the row count is not checked before
                ' printing.
                tempsql("Select * from registration where regno='" & Replace(regno, "'", "''") & "'", "Check")
                Form1.PrintDialog1.Document = PrintDocument1
                If Form1.PrintDialog1.ShowDialog = DialogResult.OK Then
                    PrintDocument1.PrintController = New Printing.StandardPrintController
                    PrintDocument1.Print()
                End If

            End If
        End If
    End Sub

    Private Sub Button11_Click_1(sender As Object, e As EventArgs) Handles Button11.Click
        schools.Show()
    End Sub

    ''' <summary>
    ''' spin is rebuilt from all six boxes so it always matches their current text; for example "4"
    ''' in sp1 and "1" in sp2 give "41". It is updated only when the changed box is non-blank, so
    ''' clearing a box leaves spin as it was.
    ''' </summary>
    Private Sub sp1_TextChanged(sender As Object, e As EventArgs) Handles sp1.TextChanged
        If Trim(sp1.Text).ToString.Length > 0 Then
            spin = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
            sp2.Focus()
        End If
    End Sub

    Private Sub sp2_TextChanged(sender As Object, e As EventArgs) Handles sp2.TextChanged
        If Trim(sp2.Text).ToString.Length > 0 Then
            spin = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
            sp3.Focus()
        End If
    End Sub

    Private Sub sp3_TextChanged(sender As Object, e As EventArgs) Handles sp3.TextChanged
        If Trim(sp3.Text).ToString.Length > 0 Then
            spin = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
            sp4.Focus()
        End If
    End Sub

    Private Sub sp4_TextChanged(sender As Object, e As EventArgs) Handles sp4.TextChanged
        If Trim(sp4.Text).ToString.Length > 0 Then
            spin = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
            sp5.Focus()
        End If
    End Sub

    Private Sub sp5_TextChanged(sender As Object, e As EventArgs) Handles sp5.TextChanged
        If Trim(sp5.Text).ToString.Length > 0 Then
            spin = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
            sp6.Focus()
        End If
    End Sub

    Private Sub sp6_TextChanged(sender As Object, e As EventArgs) Handles sp6.TextChanged
        If Trim(sp6.Text).ToString.Length > 0 Then
            spin = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
            ' The last digit box hands focus on to sname.
            sname.Focus()
        End If
    End Sub

    Private Sub regform_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    ''' <summary>
    ''' "Form #" acts as placeholder text. A blank value or the placeholder itself puts the
    ''' placeholder back and returns focus to tform, so the user moves on to prno only after
    ''' entering a real number.
    ''' </summary>
    Private Sub tform_LostFocus(sender As Object, e As EventArgs) Handles tform.LostFocus
        If Trim(tform.Text) <> "" And Trim(tform.Text) <> "Form #" Then
            prno.Focus()
        Else
            tform.Text = "Form #"
            tform.Focus()
        End If
    End Sub

    Private Sub ttelno_LostFocus(sender As Object, e As EventArgs) Handles ttelno.LostFocus
        If Trim(ttelno.Text) <> "" And Trim(ttelno.Text) <> "Res / Other Tel Nos." Then
            ' Only the digits 0-9 are accepted; any other character is rejected.
            If Not (Trim(ttelno.Text) Like "*[!0-9]*") Then

            Else
                MsgBox("Enter valid telephone number (no space or other characters except number) or leave it blank")
                ttelno.Focus()
            End If
        Else
            ' A blank value restores the placeholder text without any warning, so the field may be
            ' left empty.
            ttelno.Text = "Res / Other Tel Nos."

        End If
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
