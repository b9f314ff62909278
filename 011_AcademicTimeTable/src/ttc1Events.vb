Imports System.Data.SqlClient

''' <summary>
''' More handlers that ttc1's designer names: Load, "Help me to
''' Add" (the phase plan code helper beside "Import to Add"), Calculate of the Batch Lot tab's
''' Phase Plan Code table, and Proceed/Close of the calendar's
''' batch lot activity panel (GroupBox43, opened by Button29).
''' </summary>
Partial Public Class ttc1

    Private Sub ttc1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Change_Resolution(Me, True)
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        GroupBox46.Visible = True
        GroupBox47.Visible = False
    End Sub

    ''' <summary>
    ''' Calculate, shown for the Phase Plan Code table: each row being edited gets its phase plan lot
    ''' and phase plan code from its topic lot and phase name, as "Help me to Add" builds them (the
    ''' second character of the topic lot; phase name and topic lot). Save writes them.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        If Not dsedit.Tables.Contains(edittablename) Then Exit Sub
        For Each r As DataRow In dsedit.Tables(edittablename).Rows
            If r.RowState <> DataRowState.Deleted AndAlso Len(r("topic lot").ToString) > 1 Then
                r("phase plan lot") = Mid(r("topic lot").ToString, 2, 1)
                r("phase plan code") = r("phase name").ToString & r("topic lot").ToString
            End If
        Next
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        GroupBox43.Visible = False
    End Sub

    ''' <summary>
    ''' Plans the chosen activity of the batch lot from the start date for the number of days; with
    ''' "Shift Further Days" the later planned activities of the lot move by as many days.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If cblot.Text = "" Or InStr(actname.Text, "-") = 0 Or Val(TextBox8.Text) <= 0 Then
            MsgBox("Please select the batch lot, the activity and the number of days.")
            Exit Sub
        End If
        Dim activity As String = Mid(actname.Text, InStr(actname.Text, "-") + 1)
        Dim startDate As Date = DateTimePicker1.Value.Date
        Dim endDate As Date = startDate.AddDays(Val(TextBox8.Text) - 1)
        Try
            Using con As New SqlConnection(CStr(CON1))
                con.Open()
                Dim where As String = " where [study centre code]=@sc and [batch lot]=@lot"
                Dim cmd As New SqlCommand("Select [end date planned] from batchcontrolsv" & where & " and [activity]=@act", con)
                cmd.Parameters.AddWithValue("@sc", Trim(sccode.Text))
                cmd.Parameters.AddWithValue("@lot", cblot.Text)
                cmd.Parameters.AddWithValue("@act", activity)
                Dim oldEnd As Object = cmd.ExecuteScalar()
                If oldEnd Is Nothing Then
                    MsgBox("The activity is not in the calendar of this batch lot.")
                    Exit Sub
                End If
                If RadioButton1.Checked And Not IsDBNull(oldEnd) Then
                    cmd.CommandText = "Update batchcontrolsv set [start date planned]=DATEADD(day,@d,[start date planned]), [end date planned]=DATEADD(day,@d,[end date planned])" & where & " and [start date planned]>@old"
                    cmd.Parameters.AddWithValue("@d", DateDiff(DateInterval.Day, CDate(oldEnd), endDate))
                    cmd.Parameters.AddWithValue("@old", CDate(oldEnd))
                    cmd.ExecuteNonQuery()
                End If
                cmd.CommandText = "Update batchcontrolsv set [start date planned]=@sd, [end date planned]=@ed" & where & " and [activity]=@act"
                cmd.Parameters.AddWithValue("@sd", startDate)
                cmd.Parameters.AddWithValue("@ed", endDate)
                cmd.ExecuteNonQuery()
            End Using
            MsgBox("Successfully saved")
        Catch ex As Exception
            errormessages(ex)
        End Try
    End Sub
End Class
