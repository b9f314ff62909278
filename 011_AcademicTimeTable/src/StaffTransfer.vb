' Moves a staff member to another centre through a Windows form. Proceed looks up the entered
' employee code, shows the name and current centre, and reveals the transfer panel. Transfer asks
' for confirmation. It then writes the new centre and joining date to StaffDetails, and the centre
' alone to StaffDetailsView on a second connection. Proceed must run first, because Transfer
' reuses the connection object, name and old centre it leaves in the shared fields.
Imports System.Data
Imports System.Data.SqlClient

Public Class StaffTransfer
    Dim Str, Str1, CC, EName As String
    Dim x As Integer
    Dim ds As DataSet
    Dim da As SqlDataAdapter
    Dim sqlCon, sqlCon1 As SqlConnection
    Dim cmd, cmd1 As SqlCommand

    Private Sub txtTCC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTCC.KeyPress
        ' Digits, comma (44) and backspace (8) pass and any other key is swallowed, so the target
        ' may hold comma-separated digits.
        If (Asc(e.KeyChar) < 48 And Asc(e.KeyChar) <> 44 And Asc(e.KeyChar) <> 8) Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If
        If (Asc(e.KeyChar) = 8) Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Editing the code again discards the previous lookup, so a transfer cannot use a stale
    ''' centre.
    ''' </summary>
    Private Sub txtEC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEC.GotFocus
        txtTCC.Text = ""
        lblCCC.Text = ""
        lblCCC.Visible = False
        Panel2.Visible = False
    End Sub

    Private Sub txtEC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEC.KeyPress
        ' Only digits and backspace pass; other keys are swallowed with a warning.
        If (Asc(e.KeyChar) < 48 And Asc(e.KeyChar) <> 8) Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
            MsgBox("Numbers Only...")
        End If
        If (Asc(e.KeyChar) = 8) Then
            e.Handled = False
        End If
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        If txtEC.Text <> "" Then
            Str = "select EName,CCentre from staffdetails where ecode=@ECode"
            sqlCon = New SqlConnection
            sqlCon.ConnectionString = CN2
            sqlCon.Open()
            ds = New DataSet
            da = New SqlDataAdapter(Str, sqlCon)
            da.SelectCommand.Parameters.AddWithValue("@ECode", txtEC.Text)
            da.Fill(ds, "staffdetails")
            ' Fill has already buffered the rows. The closed connection object stays in sqlCon for
            ' cmdTransfer_Click to reopen.
            sqlCon.Close()
            If ds.Tables(0).Rows.Count > 0 Then
                ' Only the first matching row is used. EName and CC are kept for the confirmation
                ' and success messages.
                EName = ds.Tables(0).Rows(0).Item(0)
                CC = ds.Tables(0).Rows(0).Item(1)
                lblCCC.Text = "Currently the Employee Mr/Ms. " & EName & " - (" & txtEC.Text & ") is in " & CC & " centre(s)."
                lblCCC.Visible = True
                Panel2.Visible = True
            Else
                MsgBox("Please check your Employee Code.")
                txtEC.Focus()
                lblCCC.Visible = False
                Panel2.Visible = False
            End If
        Else
            MsgBox("Please enter an Employee Code to be transferred.")
        End If
    End Sub

    Private Sub StaffTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel2.Visible = False
        lblCCC.Visible = False
    End Sub

    Private Sub cmdTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click
        If txtEC.Text <> "" And txtTCC.Text <> "" Then
            Dim msg As String
            msg = MsgBox("Do you really want to transfer Mr/Ms " & EName & " - (" & txtEC.Text & ") to " & txtTCC.Text & " Centre.", MsgBoxStyle.YesNo)
            If msg = vbYes Then
                ' Any error after this point jumps to TransferFailed.
                On Error GoTo TransferFailed
                sqlCon.Open()

                Str = "Update StaffDetails set CCentre=@CCentre,DOJC=@DOJC Where ECode=@ECode"
                cmd = New SqlCommand(Str, sqlCon)
                cmd.Parameters.AddWithValue("@CCentre", txtTCC.Text)
                ' The date is sent as text with a 24-hour clock, e.g. 2:30 PM becomes "14:30:00".
                cmd.Parameters.AddWithValue("@DOJC", Format(Calendar1.Value, "yyyy-MM-dd HH:mm:ss"))
                cmd.Parameters.AddWithValue("@ECode", txtEC.Text)
                cmd.ExecuteNonQuery()

                ' The second update runs on a separate connection with no shared transaction. A
                ' failure here leaves the StaffDetails change in place.
                sqlCon1 = New SqlConnection
                sqlCon1.ConnectionString = CN6
                sqlCon1.Open()
                Str1 = "Update StaffDetailsView set CCentre=@CCentre Where ECode=@ECode"
                cmd1 = New SqlCommand(Str1, sqlCon1)
                cmd1.Parameters.AddWithValue("@CCentre", txtTCC.Text)
                cmd1.Parameters.AddWithValue("@ECode", txtEC.Text)
                cmd1.ExecuteNonQuery()
                sqlCon1.Close()
                MsgBox("The Employee Mr/Ms " & EName & " - (" & txtEC.Text & ") has successfully been transferred from " & CC & " to " & txtTCC.Text & " centre(s).")
                txtEC.Text = ""
                txtTCC.Text = ""
                lblCCC.Visible = False
            End If
            ' Also reached when the user answers No.
            sqlCon.Close()
        Else
            MsgBox("Please Check your Employee Code / Centre Code.")
            Exit Sub
        End If
        ' Keeps the normal path from falling into the error handler.
        Exit Sub
TransferFailed:
        MsgBox("The transfer could not be completed: " & Err.Description)
        sqlCon.Close()
        ' sqlCon1 stays Nothing until a transfer has reached the second update.
        If sqlCon1 IsNot Nothing Then sqlCon1.Close()
    End Sub
End Class
