''' <summary>
''' Form that collects a meeting's date, start time, class, duration, type and details, and inserts
''' one row into the WebConTT table for each valid submit. Choosing a calendar date fills the date
''' box, the start-time box is normalised to hh:mm when it loses focus, and the duration box accepts
''' only digits. Submit builds the SQL text with quotes doubled by SqlText and then empties the
''' inputs. If any field is blank, Check reports the first blank field instead.
''' </summary>
Public Class ScheduleOLWMeet

    ''' <summary>
    ''' Holds the INSERT statement built in cmdSubmit_Click and passed to mastersql.
    ''' </summary>
    Dim st As String
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim Logby As String = Mainfrm.txtLogby.Text
        ' The "hh:mm" test rejects the start-time placeholder as if it were empty.
        If Not txtSchedDat.Text = "" And Not txtTS.Text = "" And Not txtClass.Text = "" And Not txtDurHr.Text = "" And Not cmbMeetType.Text = "" And Not txtDet.Text = "" And Not txtTS.Text = "hh:mm" Then
            ' The stored date comes from Calendar1.Value in yyyy-MM-dd, not from the dd-MMM-yyyy
            ' text shown in txtSchedDat. DatOfLog is the current time.
            st = "Insert Into WebConTT(SchedDat,TS,Class,DurHr,DatOfLog,Logby,MeetType,Details) values('" & Format(Calendar1.Value, "yyyy-MM-dd") & "','" & SqlText(txtTS.Text) & "','" & SqlText(txtClass.Text) & "','" & SqlText(txtDurHr.Text) & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "','" & SqlText(Logby) & "','" & SqlText(cmbMeetType.Text) & "','" & SqlText(txtDet.Text) & "')"
            mastersql(st, "WebConTT")
            MsgBox("Web Conference on the Date:" & txtSchedDat.Text & " is now ready to be registered.")
            ' Clearing happens after the message, because the message reads txtSchedDat.Text.
            txtSchedDat.Text = ""
            txtTS.Text = ""
            txtClass.Text = ""
            txtDurHr.Text = ""
            cmbMeetType.Text = ""
            txtDet.Text = ""

        Else
            Check()
        End If
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text stays inside its SQL literal, e.g. it's becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Tests fields in the same order as the submit condition and stops at the first failure, so
    ''' only one message is shown and focus moves to that field.
    ''' </summary>
    Private Sub Check()
        If txtSchedDat.Text = "" Then
            MsgBox("Schedule date can't be empty")
            txtSchedDat.Focus()
        ElseIf txtTS.Text = "" Or txtTS.Text = "hh:mm" Then
            MsgBox("Please enter a valid Start Time.")
            txtTS.Focus()
        ElseIf txtClass.Text = "" Then
            MsgBox("Class can't be empty")
            txtClass.Focus()
        ElseIf txtDurHr.Text = "" Then
            MsgBox("Duration date can't be empty")
            txtDurHr.Focus()
        ElseIf cmbMeetType.Text = "" Then
            MsgBox("Select a Meeting Type")
            cmbMeetType.Focus()
        ElseIf txtDet.Text = "" Then
            MsgBox("Please enter any details about the meeting")
            txtDet.Focus()
        End If
    End Sub
    Private Sub DF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' Only this handler fills txtSchedDat. After a submit clears it, it stays empty until the
        ' calendar value changes again.
        txtSchedDat.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub
    Private Sub txtTS_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTS.GotFocus
        If txtTS.Text = "hh:mm" Then
            txtTS.Text = ""
        End If
        lblTime.Visible = True
    End Sub
    Private Sub txtTS_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTS.LostFocus
        lblTime.Visible = False
        Dim Strng As String = txtTS.Text
        Dim Chr As String
        Dim I As Integer
        Dim Rslt As String = ""
        'Check Length Validation First.
        If Len(Strng) = 3 Or Len(Strng) = 4 Or Len(Strng) = 5 And Strng.Contains(":") Then
            '6:40
            '06:40
            '0640
            '06:40
            If Len(Strng) = 3 Then Strng = 0 & Strng
            ' Tests the original text for a colon, so 640 (padded to 0640) gets a colon inserted,
            ' while 6:40 skips this block.
            If txtTS.Text.Contains(":") = False And Len(Strng) = 4 Then
                ' Rejects only values above 2459, so 1275 passes here as 12:75 and is then caught
                ' by the minute check.
                If Val(Strng) >= 0 And Val(Strng) <= 2459 Then
                    For I = 1 To Len(Strng)
                        Chr = Mid(Strng, I, 1)
                        ' Puts a colon before the third digit, e.g. 0640 becomes 06:40.
                        If I = 3 Then
                            Rslt += ":" & Chr
                        Else
                            Rslt += Chr
                        End If
                    Next
                    txtTS.Text = Rslt
                Else
                    MsgBox("Please enter a valid StartTime")
                    lblTime.Visible = True
                    txtTS.Focus()
                End If
            End If
            ' A colon in second place means a one-digit hour, so 6:40 becomes 06:40 and the hour
            ' and minute sit at fixed positions.
            If InStr(txtTS.Text, ":") = 2 Then txtTS.Text = "0" & txtTS.Text 'h:mm -> hh:mm
            ' Characters 1–2 are read as the hour and must not exceed 23.
            If CDbl(Mid(txtTS.Text, 1, 2)) > 23 Then
                MsgBox("Sorry, HOUR part is not valid.")
                txtTS.Focus()
            End If
            ' Characters 4–5 are read as the minutes and must not exceed 59.
            If CDbl(Mid(txtTS.Text, 4, 2)) > 59 Then
                MsgBox("Sorry, MINUTE part is not valid.")
                txtTS.Focus()
            End If
        Else
            MsgBox("Start Time Should be in the Format of hh:mm")
            txtTS.Focus()

        End If
        lblTime.Visible = False
    End Sub
    Private Sub txtDurHr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDurHr.KeyPress
        On Error Resume Next
        ' Setting Handled discards every key except digits and backspace, so the duration can only
        ' be a whole number.
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    Private Sub ScheduleOLWMeet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adds the two meeting types offered in the combo box and hides the hint labels until
        ' their fields get focus.
        Change_Resolution(Me, True)
        cmbMeetType.Items.Add("Web Meeting")
        cmbMeetType.Items.Add("Personal Meeting")
        lblAll.Visible = False
        lblTime.Visible = False
    End Sub
    Private Sub txtClass_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClass.GotFocus
        ' Shows the lblAll hint only while the class box has focus.
        lblAll.Visible = True
    End Sub
    Private Sub txtClass_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClass.LostFocus
        lblAll.Visible = False
    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtSchedDat.Text = ""
        txtTS.Text = ""
        txtClass.Text = ""
        txtDurHr.Text = ""
        cmbMeetType.Text = ""
        txtDet.Text = ""
    End Sub

    Private Sub ScheduleOLWMeet_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
