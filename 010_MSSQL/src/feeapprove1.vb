' Lets a user page through fee approval requests that have no approval date yet, approve or deny
' the one shown, and email the person who raised it. The handlers share two fields: the DataTable
' dt, which Button6 fills through load_requests, and the zero-based row index ccount. The four
' navigation buttons move ccount and copy that row's columns into the labels and radio buttons by
' position. Button1 sends the shown row's key, the chosen status, the approver and the remark to a
' stored procedure, then looks up the raiser and mails them. Nothing is shown until Button6 has
' loaded rows.
Imports System.Data.SqlClient

Public Class feeapprove1
    ''' <summary>
    ''' ccount is the zero-based index of the row on screen, and dt holds the pending requests. Both
    ''' are declared as Object, so arithmetic and member calls on them are late-bound and resolved
    ''' at run time.
    ''' </summary>
    Dim ccount As Object, dt As Object = New Data.DataTable
    ''' <summary>
    ''' Reloads dt from the database and shows its first row. Labels are reset to "." first, so a
    ''' reload that finds no rows leaves no stale values on screen.
    ''' </summary>
    Private Sub load_requests()

        ccount = 0
        Leno.Text = "."
        Lplan.Text = "."
        Lcentre.Text = "."
        Lprogram.Text = "."
        Lremark.Text = "."
        Lraisedon.Text = "."
        tremark.Text = "."
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        ' Clearing dt before Fill stops rows from an earlier load from piling up beside the new
        ' ones.
        dt.clear()

        Dim sqstr, sqda
        Dim sqcmd As SqlCommand
        Dim CN3S As SqlConnection
        ' Only rows whose approvedon is null are loaded.
        sqstr = ("select * from fee_approval where approvedon is null ")
        sqcmd = New SqlCommand
        CN3S = New SqlConnection(CN3)
        CN3S.Open()
        sqda = New SqlDataAdapter(sqstr, CN3S)
        sqda.selectcommand.commandtype = CommandType.Text
        sqda.Fill(dt)
        CN3S.Close()

        If dt.Rows.Count > 0 Then

            ccount = 0
            ' Columns are read by position from select *. Columns 1 to 7 feed the labels, 10 feeds
            ' the radio buttons and 0 is the key. Changing the table's column order would shift
            ' every field.
            Leno.Text = dt.Rows(ccount).Item(1).ToString
          
            Lcentre.Text = dt.Rows(ccount).Item(2).ToString
            Lprogram.Text = dt.Rows(ccount).Item(3).ToString
           
            Lplan.Text = dt.Rows(ccount).Item(4).ToString
            Lremark.Text = dt.Rows(ccount).Item(5).ToString
            Luser.Text = dt.Rows(ccount).Item(6).ToString
            Lraisedon.Text = dt.Rows(ccount).Item(7).ToString

         
            ' A value of 1 in column 10 selects RadioButton1, which Button1 sends as status 1. Any
            ' other value selects RadioButton2.
            If dt.Rows(ccount).Item(10) = 1 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False
              
            Else
                RadioButton1.Checked = False
                RadioButton2.Checked = True
                
            End If

        Else
            ' With no rows the method returns early, leaving every label at ".".
            Label2.Text = "Details not found."
            Exit Sub

        End If

        sqda.Dispose()
		
    End Sub

    Private Sub feeapprove1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Moves to the first row and shows its position.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Leno.Text = "."
        Lplan.Text = "."
        Lcentre.Text = "."
        Lprogram.Text = "."
        Lremark.Text = "."
        Lraisedon.Text = "."
        tremark.Text = "."
        RadioButton1.Checked = False
        RadioButton2.Checked = False

        If dt.Rows.Count > 0 Then
            ccount = 0
            Leno.Text = dt.Rows(ccount).Item(1).ToString
            Lcentre.Text = dt.Rows(ccount).Item(2).ToString
            Lprogram.Text = dt.Rows(ccount).Item(3).ToString
            Lplan.Text = dt.Rows(ccount).Item(4).ToString
            Lremark.Text = dt.Rows(ccount).Item(5).ToString
            Luser.Text = dt.Rows(ccount).Item(6).ToString
            Lraisedon.Text = dt.Rows(ccount).Item(7).ToString


            If dt.Rows(ccount).Item(10) = 1 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False

            Else
                RadioButton1.Checked = False
                RadioButton2.Checked = True

            End If

            ' ccount is zero-based and the total is not, so one is added to show the first of three
            ' rows as "record 1 / 3" and the last as "record 3 / 3".
            Lstatus.Text = "You are in  record " & ccount + 1 & " / " & dt.rows.count

        End If

    End Sub

    ''' <summary>
    ''' Moves back one row. The ccount &gt; 0 test stops the index at the first row, so it never
    ''' becomes -1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Leno.Text = "."
        Lplan.Text = "."
        Lcentre.Text = "."
        Lprogram.Text = "."
        Lremark.Text = "."
        Lraisedon.Text = "."
        tremark.Text = "."
        RadioButton1.Checked = False
        RadioButton2.Checked = False

        If dt.Rows.Count > 0 And ccount > 0 Then
            ccount = ccount - 1

            Leno.Text = dt.Rows(ccount).Item(1).ToString
            Lcentre.Text = dt.Rows(ccount).Item(2).ToString
            Lprogram.Text = dt.Rows(ccount).Item(3).ToString
            Lplan.Text = dt.Rows(ccount).Item(4).ToString
            Lremark.Text = dt.Rows(ccount).Item(5).ToString
            Luser.Text = dt.Rows(ccount).Item(6).ToString
            Lraisedon.Text = dt.Rows(ccount).Item(7).ToString

            If dt.Rows(ccount).Item(10) = 1 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False

            Else
                RadioButton1.Checked = False
                RadioButton2.Checked = True

            End If

            Lstatus.Text = "You are in  record " & ccount + 1 & " / " & dt.rows.count
        End If
    End Sub

    ''' <summary>
    ''' Moves forward one row. With three rows, ccount 2 fails the test 2 &lt; 2, so the index never
    ''' passes the last row.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Leno.Text = "."
        Lplan.Text = "."
        Lcentre.Text = "."
        Lprogram.Text = "."
        Lremark.Text = "."
        Lraisedon.Text = "."
        tremark.Text = "."
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        If dt.Rows.Count > 0 And ccount < dt.rows.count - 1 Then
            ccount = ccount + 1

            Leno.Text = dt.Rows(ccount).Item(1).ToString
            Lcentre.Text = dt.Rows(ccount).Item(2).ToString
            Lprogram.Text = dt.Rows(ccount).Item(3).ToString
            Lplan.Text = dt.Rows(ccount).Item(4).ToString
            Lremark.Text = dt.Rows(ccount).Item(5).ToString
            Luser.Text = dt.Rows(ccount).Item(6).ToString
            Lraisedon.Text = dt.Rows(ccount).Item(7).ToString

            If dt.Rows(ccount).Item(10) = 1 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False

            Else
                RadioButton1.Checked = False
                RadioButton2.Checked = True

            End If

            Lstatus.Text = "You are in  record " & ccount + 1 & " / " & dt.rows.count
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the last row. With three rows, ccount becomes 2 and the status reads record 3 / 3.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Leno.Text = "."
        Lplan.Text = "."
        Lcentre.Text = "."
        Lprogram.Text = "."
        Lremark.Text = "."
        Lraisedon.Text = "."
        tremark.Text = "."
        RadioButton1.Checked = False
        RadioButton2.Checked = False

        If dt.Rows.Count > 0 Then


            ccount = dt.rows.count - 1

            Leno.Text = dt.Rows(ccount).Item(1).ToString
            Lcentre.Text = dt.Rows(ccount).Item(2).ToString
            Lprogram.Text = dt.Rows(ccount).Item(3).ToString
            Lplan.Text = dt.Rows(ccount).Item(4).ToString
            Lremark.Text = dt.Rows(ccount).Item(5).ToString
            Luser.Text = dt.Rows(ccount).Item(6).ToString
            Lraisedon.Text = dt.Rows(ccount).Item(7).ToString

            If dt.Rows(ccount).Item(10) = 1 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False

            Else
                RadioButton1.Checked = False
                RadioButton2.Checked = True

            End If

            Lstatus.Text = "You are in  record " & ccount + 1 & " / " & dt.rows.count
        End If
    End Sub

    ''' <summary>
    ''' Records the decision for the row at ccount. Both checks below must pass before anything
    ''' reaches the database.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked = False And RadioButton2.Checked = False Then
            MsgBox("Please Approve / Deny Request.")
            Exit Sub
        End If

        ' The "." placeholder set by the navigation code counts as an empty remark, just as a
        ' blank one does.
        If Trim(tremark.Text) = "." Or Trim(tremark.Text) = "" Then
            MsgBox("Please fill the remark.")
            Exit Sub
        End If

        If dt.rows.count > 0 Then

            Dim CN3S As New SqlConnection(CN3)
            Dim cmdsql As New SqlCommand
            cmdsql.CommandType = CommandType.StoredProcedure
            cmdsql.Parameters.Clear()
            cmdsql.CommandText = "feeapprovalupdt"

            Dim sno As New SqlParameter("@sno", SqlDbType.VarChar)
            cmdsql.Parameters.Add(sno)
            ' Column 0 of the current row identifies the request to the stored procedure.
            sno.Value = dt.rows(ccount).Item(0)


            Dim sts As New SqlParameter("@status", SqlDbType.VarChar)
            cmdsql.Parameters.Add(sts)

            Dim status As String = ""

            If RadioButton1.Checked = True Then
                sts.Value = 1
            ElseIf RadioButton2.Checked = True Then
                sts.Value = 2
            Else

            End If

            ' The status word only feeds the email text. With RadioButton2 chosen, sts is 2 and
            ' the text becomes Denied.
            If sts.Value = 1 Then
                status = "Approved."
            Else
                status = "Denied."
            End If

            Dim appby As New SqlParameter("@appby", SqlDbType.VarChar)
            cmdsql.Parameters.Add(appby)
            ' The approver name is read from regby on Form1, so that form must already hold it
            ' when this runs.
            appby.Value = Form1.regby.Text

            Dim appre As New SqlParameter("@appremark", SqlDbType.VarChar)
            cmdsql.Parameters.Add(appre)
            appre.Value = tremark.Text

            Try
                cmdsql.Connection = CN3S
                cmdsql.CommandTimeout = 500
                CN3S.Open()

                cmdsql.ExecuteNonQuery()
                CN3S.Close()
                ' The first five characters of the raiser label are used as the employee code. A
                ' shorter value is used whole.
                tempsql("Select * from passpass where empcode='" & Replace(Luser.Text.ToString.Substring(0, Math.Min(5, Luser.Text.Length)), "'", "''") & "'", "tt")
                ' The lookup result is read from dsMaster2. Column 1 of its first row supplies the
                ' name in the greeting, and column 6 supplies the recipient of the mail.
                If dsMaster2.Tables(0).Rows.Count > 0 Then
                    Dim message As String = ""
                    ' Any failure while building or sending the mail is swallowed, so Status
                    ' Updated still appears once the procedure has run.
                    Try
                        message = message & "<html><body><p><strong>Dear Mr./Ms. " & dsMaster2.Tables(0).Rows(0).Item(1) & "</strong></p><p><font face='Arial, sans-serif'>Your partial fee collection request of <font color='#660066'><strong> " & Leno.Text & " has been scruitinised  by " & Form1.regby.Text & "  and " & status & " </strong></font></font></p>"
                        message = message & "<p><font face='Arial, sans-serif'>Kindly look into it by login to Sovereign.</font></p>"
                        message = message & "<p><font face='Arial, sans-serif'>Thank you!!!</font></p><p>&nbsp;</p><p><font face='Arial, sans-serif'>Sovereign Admin</font></p></body></html>"

                        LoginForm1.SendEMail("admin@campus.example", "YOUR_SMTP_PASSWORD", My.Settings.campusSmtpHost, dsMaster2.Tables(0).Rows(0).Item(6), "Partial fee collection Request Status Updated for " & Leno.Text & " - " & Now, message)
                    Catch ex As Exception
                    End Try
                End If
                MsgBox("Status Updated.")
            Catch ex As Exception
                ' An error from the procedure call or the lookup shows the full exception text.
                ' The connection is closed only if it is still open at that point.
                MsgBox(ex.ToString)

                If CN3S.State = ConnectionState.Open Then
                    CN3S.Close()
                End If
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Loads the pending requests and sets the status text to the count. The record position text
    ''' is written only by the navigation buttons.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        load_requests()
        Lstatus.Text = dt.rows.count & " requests found."
    End Sub
End Class
