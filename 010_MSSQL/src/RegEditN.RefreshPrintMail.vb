' Event handlers for a registration-editing form that reset the form, print a hall ticket, paint
' the background and queue a hall ticket e-mail request. The handlers share form-level state:
' regno, the nreg flag and the dsMaster2 data set that tempsql fills. The mail handler reads the
' registration row first. It then checks part of the registration number and looks for an existing
' e-mail request. Depending on that lookup, it calls either an edit or an insert stored procedure
' through newreg's connection helpers.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports MSSQL.m1

Partial Public Class RegEditN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form for a new lookup: clears ten group boxes and the flags, then reloads through
    ''' pload. pload runs before regno is emptied, so it still sees the previous registration
    ''' number.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clearing nreg lets Button12 accept a mail request again, because it refuses whenever
        ' nreg is True.
        nreg = False
        enable()
        ClearAll(GroupBox1)
        ClearAll(GroupBox2)
        ClearAll(GroupBox3)
        ClearAll(GroupBox4)
        ClearAll(GroupBox5)
        ClearAll(GroupBox6)
        ClearAll(GroupBox7)
        ClearAll(GroupBox8)
        ClearAll(GroupBox9)
        ClearAll(GroupBox10)
        eapps_found = False

        pload()

        regno = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim outfilename, tempstr As String
        tempstr = System.IO.Path.GetTempPath
        ' For example, a temp path of C:\Temp\ and regno ABC give C:\Temp\ABC.pdf.
        outfilename = tempstr & regno & ".pdf"
        ' Deletes any leftover PDF for this registration before printing.
        If My.Computer.FileSystem.FileExists(outfilename) Then My.Computer.FileSystem.DeleteFile(outfilename)

        tempstr = Replace(tempstr, "file:\", "")
        ' Any exception from printhall becomes one generic message, so no error details reach the
        ' user.
        Try
            Dim hall As hallticket.hallclass = New hallticket.hallclass
            hall.printhall(regno)
        Catch ex As Exception
            MsgBox("Hallticket print Error, Contact Ixretor with Registration Number.")
        End Try

    End Sub

    ''' <summary>
    ''' Each printed page is drawn by printhallticket1 with the "Reprint" label for the current
    ''' regno.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        printhallticket1("Reprint", regno, sender, ev)
    End Sub

    Private Sub RegEditN_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    ''' <summary>
    ''' Queues the hall ticket for e-mailing to the address in the email box. It updates an existing
    ''' request or inserts a new one.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        If nreg Then
            MsgBox("This hallticket can not be mailed.")
            Return
        End If

        ' Single quotes in regno are doubled, so O'N becomes O''N. The payment column keeps CASH
        ' as is and otherwise joins mode and instrument, so DD with 123 gives DD/123.
        tempsql("Select testcentre, studycentre, testdate, candidatename, candidatemobile, candidatemailid, mailingaddress1, mailingaddress2, mailingcity, mailingstate, mailingpin, preference1, dateregd, timeregd, regcentre, testfee, cautiondeposit, amount, regno, sid, strate, regby, field5, case mode when 'CASH' then 'CASH' else mode+'/'+instrumentnumber end Paymentmode, dateofbirth, applicationno from registration where regno='" & Replace(Trim(regno), "'", "''") & "'", "Check")

        ' Exactly one row is required; no match and duplicate registrations both stop here.
        If dsMaster2.Tables(0).Rows.Count <> 1 Then
            MsgBox("Registration details not saved. Please contact Ixretor Team")
            Return
        End If
        ' Column 18 is regno in the select list. Characters five and six must be "04", so
        ' XY1204567 qualifies. This needs at least six characters.
        If dsMaster2.Tables(0).Rows(0).Item(18).ToString.Substring(4, 2) = "04" Then

            ' This query replaces dsMaster2's contents, so the row count below refers to the
            ' e-mail request table.
            tempsql("Select regno from agent.dbo.emailhalltickets  where regno='" & Replace(Trim(regno), "'", "''") & "'", "ehtcheck")

            If dsMaster2.Tables(0).Rows.Count > 0 Then 'edit the email to be sent

                ' An existing request only has its recipient changed, keyed by the trimmed regno.
                Try
                    Dim dsresult As New DataTable
                    Dim cmd As New SqlClient.SqlCommand("sp_editemails")
                    Dim da As SqlClient.SqlDataAdapter
                    cmd.CommandType = CommandType.StoredProcedure
                    'Creating SqlParameter objects  
                    cmd.Parameters.Clear()
                    ' A VB array bound of 1 gives two slots, indices 0 and 1.
                    Dim Parameters(1) As SqlClient.SqlParameter

                    Parameters(0) = New SqlClient.SqlParameter("@regno", SqlDbType.NVarChar, 20)
                    Parameters(0).Direction = ParameterDirection.Input
                    Parameters(0).Value = Trim(regno)

                    Parameters(1) = New SqlClient.SqlParameter("@sendto", SqlDbType.NVarChar, 500)
                    Parameters(1).Direction = ParameterDirection.Input
                    Parameters(1).Value = email.Text                                                    'EMAIL ID

                    cmd.Parameters.Add(Parameters(0))
                    cmd.Parameters.Add(Parameters(1))

                    da = New SqlClient.SqlDataAdapter(cmd)
                    ' The connection is set after the adapter is built; Fill uses whatever
                    ' connection the command holds when it runs.
                    cmd.Connection = newreg.OpenConnection
                    Try
                        ' On failure the connection is closed and staff are told the request was
                        ' not saved.
                        da.Fill(dsresult)
                    Catch ex As Exception
                        dsresult.Columns.Add("desc", System.Type.GetType("System.String"))
                        dsresult.Rows.Add("Error " + ex.ToString())
                        newreg.CloseConnection(cmd.Connection)
                        MsgBox("Mail request not saved. Please contact Ixretor Team")
                        Return
                    End Try

                    ' The connection is closed on success too, so each path opens and closes it
                    ' once.
                    newreg.CloseConnection(cmd.Connection)

                    MsgBox("Data saved. The hallticket will be sent within 24 hrs.")
                Catch ex As Exception
                    MsgBox("Mail request not saved. Please contact Ixretor Team")
                End Try

            Else

                ' No request exists yet, so a new one is inserted with all five parameters.
                Dim dsresult As New DataTable
                Dim cmd As New SqlClient.SqlCommand("sp_insertemails")
                Dim da As SqlClient.SqlDataAdapter
                cmd.CommandType = CommandType.StoredProcedure
                'Creating SqlParameter objects  
                cmd.Parameters.Clear()
                ' A bound of 4 gives five parameter slots, indices 0 to 4.
                Dim Parameters(4) As SqlClient.SqlParameter

                Parameters(0) = New SqlClient.SqlParameter("@regno", SqlDbType.NVarChar, 20)
                Parameters(0).Direction = ParameterDirection.Input
                Parameters(0).Value = Trim(regno)

                Parameters(1) = New SqlClient.SqlParameter("@strno", SqlDbType.NVarChar, 50)
                Parameters(1).Direction = ParameterDirection.Input
                ' @strno depends on DEFAULTRCCODE: "82" and "57" each have their own value, and
                ' any other code gets the last one.
                If DEFAULTRCCODE = "82" Then
                    Parameters(1).Value = "AAACF7370HST001"
                ElseIf DEFAULTRCCODE = "57" Then
                    Parameters(1).Value = "AAACF7993GST001"
                Else
                    Parameters(1).Value = "AAACF2659MST002"
                End If

                Parameters(2) = New SqlClient.SqlParameter("@wac", SqlDbType.NVarChar, 100)
                Parameters(2).Direction = ParameterDirection.Input
                ' webcode receives regno untrimmed, while @regno gets the trimmed value.
                Parameters(2).Value = webcode(regno)

                Parameters(3) = New SqlClient.SqlParameter("@sendto", SqlDbType.NVarChar, 500)
                Parameters(3).Direction = ParameterDirection.Input
                Parameters(3).Value = email.Text                                                    'EMAIL ID

                Parameters(4) = New SqlClient.SqlParameter("@type", SqlDbType.NVarChar, 500)
                Parameters(4).Direction = ParameterDirection.Input
                Parameters(4).Value = "B"

                cmd.Parameters.Add(Parameters(0))
                cmd.Parameters.Add(Parameters(1))
                cmd.Parameters.Add(Parameters(2))
                cmd.Parameters.Add(Parameters(3))
                cmd.Parameters.Add(Parameters(4))

                da = New SqlClient.SqlDataAdapter(cmd)
                ' This branch has no outer Try, so only exceptions raised by Fill are caught here.
                cmd.Connection = newreg.OpenConnection
                Try
                    ' On failure the connection is closed and staff are told the request was not
                    ' saved.
                    da.Fill(dsresult)
                Catch ex As Exception
                    dsresult.Columns.Add("desc", System.Type.GetType("System.String"))
                    dsresult.Rows.Add("Error " + ex.ToString())
                    newreg.CloseConnection(cmd.Connection)
                    MsgBox("Mail request not saved. Please contact Ixretor Team")
                    Return
                End Try

                newreg.CloseConnection(cmd.Connection)
                MsgBox("Data saved. The hallticket will be sent within 24 hrs.")

            End If

        Else
            ' Reached when characters five and six of the registration number are not "04".
            MsgBox("Sorry this option not available for this registration number.")
        End If

    End Sub

    Private Sub s_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s.TextChanged

    End Sub

End Class
