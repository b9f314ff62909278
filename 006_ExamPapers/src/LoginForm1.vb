Imports System.Data.SqlClient
''' <summary>
''' The start form, built from 011's Login: checks the user in passpass (sovereign), then hands
''' Mainfrm the user and the user's centres. 004 starts exampapers.exe with the user and the
''' password as its two arguments, which log in at once.
''' </summary>
Public Class LoginForm1

    Private Sub LoginForm1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Index 0 of GetCommandLineArgs is the program's own path, so a count above 2 means a
        ' login and a password were both passed; further arguments are ignored. PerformClick runs
        ' the same checks as a manual click.
        If Environment.GetCommandLineArgs.Length > 2 Then
            txtLogin.Text = Environment.GetCommandLineArgs(1)
            txtPass.Text = Environment.GetCommandLineArgs(2)
            cmdLogin.PerformClick()
        End If
    End Sub

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        If txtLogin.Text <> "" And txtPass.Text <> "" Then
            Const CheckStr As String = "select distinct centres from passpass where username=@username and Password=@password"
            ' The first query has no Active filter, so an empty result means wrong credentials,
            ' and an inactive account is reported separately below.
            If Users(CheckStr).Rows.Count = 0 Then
                MsgBox("Please Check your Username And password")
                txtLogin.Focus()
            Else
                ' The same text gains an Active filter. Users binds both parameters again, so each
                ' call is its own round trip.
                Dim centres As DataTable = Users(CheckStr & " and Active='1'")
                If centres.Rows.Count = 0 Then
                    MsgBox("Sorry, You are not yet Activated. Please Contact our Administrator.")
                    txtLogin.Focus()
                Else
                    Mainfrm.txtLogby.Text = txtLogin.Text
                    ' Each row overwrites txtCC, so with several distinct centres values only the
                    ' last row read remains.
                    For Each row As DataRow In centres.Rows
                        Mainfrm.txtCC.Text = row(0).ToString()
                    Next
                    ' The form is hidden, not closed, because closing the start form ends the
                    ' program. Mainfrm closes it when Mainfrm itself closes.
                    Me.Hide()
                    Mainfrm.Show()
                    ' txtCC is locked only once Mainfrm is shown, so the centres list that
                    ' CentreChecking reads can't be edited afterwards.
                    Mainfrm.txtCC.Enabled = False
                End If
            End If
        Else
            MsgBox("Username And password are Mandatory.")
            txtLogin.Focus()
        End If
    End Sub

    Private Function Users(ByVal sql As String) As DataTable
        Dim da As New SqlDataAdapter(sql, My.Settings.Sovereign)
        da.SelectCommand.Parameters.AddWithValue("@username", txtLogin.Text)
        da.SelectCommand.Parameters.AddWithValue("@password", txtPass.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab stop, wrapping around. It does not submit the login.
    ''' </summary>
    Private Sub txtLogin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLogin.KeyPress, txtPass.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
End Class
