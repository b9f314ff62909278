Imports System.Data.SqlClient
Public Class NewUserEntry
    ''' <summary>
    ''' Form-level state: the connection and adapter are replaced on each Create click, and the
    ''' field keeps the latest connection so the closing handler can close it.
    ''' </summary>
    Dim s1, s2 As String
    Dim ds As DataSet
    Dim da As New SqlClient.SqlDataAdapter
    Dim con As New SqlClient.SqlConnection
    Dim conStr As String = CN1

    Private Sub cmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreate.Click
        ' Account creation proceeds only when all six boxes are filled and both password entries
        ' match; otherwise checkAll reports the first failing field and nothing is sent to the
        ' database.
        If txtEmpCode.Text <> "" And txtPass.Text <> "" And txtConPass.Text <> "" And txtName.Text <> "" And txtDept.Text <> "" And txtCC.Text <> "" And txtPass.Text = txtConPass.Text Then
            ' The count query with a parameterised user id decides whether the employee code is
            ' already taken.
            s1 = "Select count(*) as cnt from LoginTimetable where UserId=@UserId"
            ds = New DataSet
            con = New SqlConnection()
            con.ConnectionString = conStr
            da = New SqlDataAdapter(s1, con)
            da.SelectCommand.Parameters.AddWithValue("@UserId", txtEmpCode.Text)
            con.Open()
            da.Fill(ds, "LoginTimetable")
            ' The count comes back as an Object in the first row and column and is compared
            ' numerically, so a result of 1 means the code is already taken: the message is shown
            ' and no insert runs.
            If ds.Tables(0).Rows(0).Item(0) > 0 Then

                MsgBox("Sorry, the employee code:" & txtEmpCode.Text & " already exists.")
                txtEmpCode.Focus()
            Else
                s2 = "INSERT INTO LoginTimeTable(UserID,Pass,eName,Dept,Centre) values(@UserID,@Pass,@eName,@Dept,@Centre)"
                ds = New DataSet
                ' The lookup connection is closed here because a new connection object replaces
                ' the field just below.
                con.Close()
                con = New SqlConnection()
                con.ConnectionString = conStr
                da = New SqlDataAdapter(s2, con)
                da.SelectCommand.Parameters.AddWithValue("@UserID", txtEmpCode.Text)
                da.SelectCommand.Parameters.AddWithValue("@Pass", txtPass.Text)
                da.SelectCommand.Parameters.AddWithValue("@eName", txtName.Text)
                da.SelectCommand.Parameters.AddWithValue("@Dept", txtDept.Text)
                da.SelectCommand.Parameters.AddWithValue("@Centre", txtCC.Text)
                con.Open()
                ' Fill executes the INSERT as the adapter's select command; it returns no rows, so
                ' the dataset stays empty and only the row in the database changes.
                da.Fill(ds, "LoginTimetable")
                MsgBox("Successfully submitted!!!")
                clear()
            End If
            ' Runs after either branch, closing whichever connection is currently held in the
            ' field.
            ds.Clear()
            con.Close()
        Else
            checkAll()
        End If
    End Sub

    Private Sub clear()
        txtEmpCode.Text = ""
        txtPass.Text = ""
        txtConPass.Text = ""
        txtName.Text = ""
        txtDept.Text = ""
        txtCC.Text = ""
        txtEmpCode.Focus()
    End Sub

    ''' <summary>
    ''' Checks run in the form's field order and stop at the first problem, so each click shows at
    ''' most one message and focuses that box; the mismatch test comes last, after every box is
    ''' known to be filled.
    ''' </summary>
    Private Sub checkAll()
        If txtEmpCode.Text = "" Then
            MsgBox("Employee Code can't be empty.")
            txtEmpCode.Focus()
            Exit Sub
        End If
        If txtPass.Text = "" Then
            MsgBox("Password can't be empty.")
            txtPass.Focus()
            Exit Sub
        End If
        If txtConPass.Text = "" Then
            MsgBox("Confirm Password can't be empty.")
            txtConPass.Focus()
            Exit Sub
        End If
        If txtName.Text = "" Then
            MsgBox("Employee Name can't be empty.")
            txtName.Focus()
            Exit Sub
        End If
        If txtDept.Text = "" Then
            MsgBox("Department can't be empty.")
            txtDept.Focus()
            Exit Sub
        End If
        If txtCC.Text = "" Then
            MsgBox("CentreCode can't be empty.")
            txtCC.Focus()
            Exit Sub
        End If
        If txtPass.Text <> txtConPass.Text Then
            MsgBox("Sorry, Your Confirm Password doesn't match with your password")
            txtConPass.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Call clear()
    End Sub

    Private Sub NewUserEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' con is created when the form is built, so this close also runs when Create was never
        ' clicked.
        con.Close()
    End Sub

    Private Sub NewUserEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Change_Resolution(Me, True)
        lblNote.Visible = False
        txtEmpCode.Focus()
    End Sub

    ''' <summary>
    ''' Moving focus back on a mismatch keeps the user in the confirm box until both entries agree.
    ''' </summary>
    Private Sub txtConPass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConPass.LostFocus
        If txtPass.Text <> txtConPass.Text Then
            MsgBox("Sorry, Your Confirm Password doesn't match with your password")
            txtConPass.Focus()
        End If
    End Sub

    Private Sub txtCC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCC.GotFocus
        ' The note is visible only while the centre code box has focus and is hidden again in its
        ' LostFocus handler.
        lblNote.Visible = True
    End Sub

    Private Sub txtCC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCC.KeyPress
        ' Only digits and commas may be typed, plus backspace; typing "A" gives IndexOf -1 and is
        ' not ChrW(8), so Handled is set to True and the key is discarded, while "5" is found and
        ' passes through.
        Dim strAuth As String = "0123456789,"
        If strAuth.IndexOf(e.KeyChar) = -1 Then
            If e.KeyChar = ChrW(8) Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCC.LostFocus
        lblNote.Visible = False
    End Sub

    Private Sub NewUserEntry_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
