''' <summary>
''' Records a student's leave application in the LeaveApps table. Load fills the centre list from
''' comma-separated text on Mainfrm and fills the fixed applicant and approver lists. Leaving the
''' enrollment box looks the student up in StudentData for the chosen centre, and the result enables
''' or disables the submit button. Leaving either time box rewrites a bare three- or four-digit
''' entry as hh:mm. Submit runs a parameterised insert and then clears the per-application fields.
''' All handlers share one connection and command field, so each handler resets the connection
''' string before it opens the connection.
''' </summary>
Public Class LeaveApplication
    ''' <summary>
    ''' This one connection serves both the lookup and the insert, and a SqlConnection accepts a new
    ''' ConnectionString only while it is closed.
    ''' </summary>
    Dim sqlConn As New SqlClient.SqlConnection
    Dim cmd As SqlClient.SqlCommand
    Dim dr As SqlClient.SqlDataReader
    Dim conn As String = CN1
    Dim conn1 As String = CN2

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        sqlConn.ConnectionString = conn
        Dim sql As String
        Dim chek As Integer
        ' The insert runs only when CentreChecking returns 1. Any other result leaves the form as
        ' it is and shows no message.
        chek = CentreChecking(cmbCC.Text)
        If chek = 1 Then
            If cmbCC.Text <> "" And txtENo.Text <> "" Then
                sql = "Insert into LeaveApps(ENo,DatF,TimeF,DatT,TimeT,ApplyBy,OnGrOf,ApproveBy,ApprName,CentCode) values(@ENo,@DatF,@TimeF,@DatT,@TimeT,@ApplyBy,@OnGrOf,@ApproveBy,@ApprName,@CentCode)"
                cmd = New SqlClient.SqlCommand(sql, sqlConn)
                cmd.Parameters.AddWithValue("@ENo", txtENo.Text)
                ' The dates are sent as year-month-day text strings, not as date values.
                cmd.Parameters.AddWithValue("@DatF", Format(DF.Value, "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("@TimeF", txtTF.Text)
                cmd.Parameters.AddWithValue("@DatT", Format(DT.Value, "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("@TimeT", txtTT.Text)
                cmd.Parameters.AddWithValue("@ApplyBy", cmbApplyBy.Text)
                cmd.Parameters.AddWithValue("@OnGrOf", txtGround.Text)
                cmd.Parameters.AddWithValue("@ApproveBy", cmbApproveBy.Text)
                cmd.Parameters.AddWithValue("@ApprName", txtApproveName.Text)
                cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                ' Finally closes the connection even when the insert throws. The exception then
                ' propagates past the success message and the clearing steps, so the user's
                ' entries stay in place.
                Try
                    sqlConn.Open()
                    cmd.ExecuteNonQuery()
                Finally
                    sqlConn.Close()
                End Try
                MsgBox("Successfully Submitted")
                ' The centre and the two date values are not reset, so another application for the
                ' same centre can follow straight away.
                txtENo.Text = ""
                txtTF.Text = ""
                txtTT.Text = ""
                ' Nothing, not "", also drops the picked item (Mono kept it, so picking it again changed nothing).
                cmbApplyBy.Text = Nothing
                cmbApproveBy.Text = Nothing
                txtGround.Text = ""
                txtApproveName.Text = ""
            Else
                MsgBox("Please Check your CentreCode/EnrollmentNo", MsgBoxStyle.Information)
                txtENo.Focus()
            End If
        End If
    End Sub

    Private Sub txtENo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtENo.LostFocus
        If cmbCC.Text <> "" And txtENo.Text <> "" Then
            Dim x As String
            ' Closing first lets the connection string be reassigned. Closing a connection that is
            ' already closed does nothing.
            sqlConn.Close()
            sqlConn.ConnectionString = conn
            x = "Select * from StudentData where enrollmentno=@ENo AND cstudycentre=@CC"
            cmd = New SqlClient.SqlCommand(x, sqlConn)
            cmd.Parameters.AddWithValue("@ENo", txtENo.Text)
            cmd.Parameters.AddWithValue("@CC", cmbCC.Text)
            sqlConn.Open()
            ' The reader stays open until the sqlConn.Close below, which also closes it. Only
            ' HasRows is consulted.
            dr = cmd.ExecuteReader
            If dr.HasRows = False Then
                MsgBox("Sorry. The EnrollmentNo:" + txtENo.Text + " does not exist in " + cmbCC.Text + " centre.")
                cmbCC.Focus()
                ' Submit stays disabled until a later lookup finds a matching row, so an insert is
                ' reachable only after a successful check.
                cmdSubmit.Enabled = False
            Else
                cmdSubmit.Enabled = True
            End If
            sqlConn.Close()
        Else
            ' This branch runs whenever the box is left while either field is blank, including
            ' tabbing past an empty enrollment box.
            MsgBox("Please check your Centre Code/Enrollment No.")
            cmbCC.Focus()
        End If
    End Sub

    Private Sub txtTF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTF.GotFocus
        lblTime.Visible = True
    End Sub
    Private Sub txtTF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTF.LostFocus
        lblTime.Visible = False
        If txtTF.Text <> "" Then
            Dim timest, i, x As String
            timest = txtTF.Text
            x = ""
            lblTime.Visible = False
            ' Three accepted shapes: three digits, four digits, or five characters containing a
            ' colon. A five-character entry with a colon is kept exactly as typed.
            If Len(timest) = 3 Or Len(timest) = 4 Or (Len(timest) = 5 And timest.Contains(":")) Then
                If Len(timest) = 3 Then
                    ' Padding makes a three-digit entry read as hhmm, so "930" becomes "0930".
                    timest = "0" + timest
                End If
                If txtTF.Text.Contains(":") = False And Len(timest) = 4 Then
                    ' The first two digits are the hour and the last two the minutes.
                    If Val(timest) >= 0.0 And Val(timest.Substring(0, 2)) <= 23 And Val(timest.Substring(2, 2)) <= 59 Then
                        ' The loop copies the string one character at a time and inserts ':'
                        ' before the third character, so "0930" becomes "09:30" and "2359" becomes
                        ' "23:59".
                        For j As Integer = 1 To Len(timest)
                            i = Mid(timest, j, 1)
                            If j = 3 Then
                                x = x + ":" + i
                            Else
                                x = x + i
                            End If
                        Next
                        txtTF.Text = x
                    Else
                        MsgBox("Please enter a valid TimeFrom")
                        ' Focus goes back to the box, so leaving it again runs this check a second
                        ' time.
                        txtTF.Focus()
                    End If
                End If
            Else
                MsgBox("Time From Should be in the Format of hh:mm")
                txtTF.Focus()
            End If
        Else
            MsgBox("Enter a value for TimeFrom")
            txtTF.Focus()
        End If
    End Sub

    Private Sub txtTT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTT.GotFocus
        lblTime.Visible = True
    End Sub
    ''' <summary>
    ''' Follows txtTF_LostFocus step for step, but works on the end-time box.
    ''' </summary>
    Private Sub txtTT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTT.LostFocus
        lblTime.Visible = False
        If txtTT.Text <> "" Then
            Dim timest, i, x As String
            timest = txtTT.Text
            x = ""
            lblTime.Visible = False
            If Len(timest) = 3 Or Len(timest) = 4 Or (Len(timest) = 5 And timest.Contains(":")) Then
                If Len(timest) = 3 Then
                    timest = "0" + timest
                End If
                If txtTT.Text.Contains(":") = False And Len(timest) = 4 Then
                    ' The same hour and minute limits as the start time apply here, so "2400" and
                    ' "1260" are both rejected.
                    If Val(timest) >= 0.0 And Val(timest.Substring(0, 2)) <= 23 And Val(timest.Substring(2, 2)) <= 59 Then
                        For j As Integer = 1 To Len(timest)
                            i = Mid(timest, j, 1)
                            If j = 3 Then
                                x = x + ":" + i
                            Else
                                x = x + i
                            End If
                        Next
                        txtTT.Text = x
                    Else
                        MsgBox("Please enter a valid TimeFrom")
                        txtTT.Focus()
                    End If
                End If
            Else
                MsgBox("Time From Should be in the Format of hh:mm")
                txtTT.Focus()
            End If
        Else
            MsgBox("Enter a value for TimeTo")
            txtTT.Focus()
        End If
    End Sub
    Private Sub LeaveApplication_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        ' Split keeps every piece, so "C01,C02" adds two items and "C01,,C02" adds an empty item
        ' between them. Blank text adds no centres.
        If Mainfrm.txtCC.Text <> "" Then
            Dim str As String = Mainfrm.txtCC.Text
            Dim ar() As String
            Dim i As Integer
            ar = str.Split(","c)
            For i = 0 To UBound(ar)
                cmbCC.Items.Add(ar(i))
            Next
        End If
        lblTime.Visible = False
        ' The entries are added in Load without clearing first, so each load of the form builds
        ' the lists from scratch only if the combos start empty.
        cmbApplyBy.Items.Add("Student")
        cmbApplyBy.Items.Add("Father")
        cmbApplyBy.Items.Add("Mother")
        cmbApplyBy.Items.Add("Local Guardian")
        cmbApplyBy.Items.Add("Guardian")
        cmbApplyBy.Items.Add("Others")
        cmbApproveBy.Items.Add("Center Head")
        cmbApproveBy.Items.Add("Course Co-Ordinator")
        cmbApproveBy.Items.Add("Principal")
        cmbApproveBy.Items.Add("Academic Co-Ordinator")
        cmbApproveBy.Items.Add("Faculty")
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub txtTF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTF.TextChanged

    End Sub

    Private Sub LeaveApplication_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Runs on every repaint, so whatever formback draws is redrawn each time the form is
        ' invalidated.
        Call formback(Me, e)
    End Sub
End Class
