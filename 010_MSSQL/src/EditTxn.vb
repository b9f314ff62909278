' Lets a user reset one axisbtxn row, whose id is read from Label1, and then rerun matching
' against payments and deposit slips, or pass the row to a stored procedure instead. Button1 acts
' on one of three checkboxes. Options 1 and 2 clear the row's match fields with an inline update
' and then run the same two bulk match updates. Option 1 also stores an instrument id of six
' characters first. Option 3 calls AxisbTxn_Forceible through OpenConnection and shows the first
' cell it returns. TextBox1 is enabled only while checkbox1 is ticked, which the load handler and
' the checkbox1 handler keep in step.
Imports System.Data.SqlClient
Public Class EditTxn
    ''' <summary>
    ''' Connection string shared by the whole form; each option builds its own SqlConnection from
    ''' it.
    ''' </summary>
    Dim CN = My.Settings.solrenor_comConnectionString
    Private Sub EditTxn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Enabled = False
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only the first ticked box, in the order 1, 2, 3, is acted on, so ticking several boxes
        ' still runs just one option.
        If (checkbox1.Checked = False And checkbox2.Checked = False And checkbox3.Checked = False) Then
            MsgBox("Please select any one option, to proceed.")
        Else
            If (checkbox1.Checked = True) Then
                ' After trimming, the id must be exactly six characters long: "" fails, and "
                ' AB1234 " trims to six characters and passes. The trimmed text is what gets
                ' stored.
                If (Trim(TextBox1.Text) = "" Or Not (Len(Trim(TextBox1.Text)) = 6)) Then
                    MsgBox("Please enter valid instrument id.")
                Else
                    Dim Con As New SqlConnection(CN)
                    Dim dt As New DataTable
                    Dim adp As New SqlDataAdapter
                    Dim sQuery As String
                    Try
                        Con.Open()
                        ' Clearing Dataflag and processdatetimestamp returns the row to the state
                        ' the two match updates below look for, since both require
                        ' processDateTimeStamp to be null or empty. Val turns Label1's text into a
                        ' number, and non-numeric text gives 0.
                        sQuery = "Update axisbtxn set Dataflag=null,autoremarks=null,processdatetimestamp=null,insadditionalinformation1=@InstrumentId where axisbtxnid=" & Val(Label1.Text) & ""
                        adp = New SqlDataAdapter(sQuery, Con)
                        adp.SelectCommand.CommandType = CommandType.Text
                        adp.SelectCommand.Parameters.AddWithValue("@InstrumentId", Trim(TextBox1.Text))
                        ' Fill runs the update statement as the adapter's select command; the
                        ' table receives no rows and only serves as a target for Fill.
                        adp.Fill(dt)
                        MsgBox("Updated")
                        ' Marks 'Col' rows that have a Realdate as RecoMatch when all of these
                        ' hold: the digits in INSADDITIONALINFORMATION1 equal a deposit slip's
                        ' dbssequence, the instrument numbers match numerically, and the payment
                        ' amount minus the instrument amount is within -10 to 10. For example,
                        ' 5000 against 4995 gives 5 and matches. Style 113 cut to 17 characters
                        ' keeps the date and time to the minute.
                        adp = New SqlDataAdapter("Update axisbtxn set Mappedinstrumentid = payments.instrumentid, Dataflag ='RecoMatch',processDateTimeStamp= convert(varchar(17), getdate(),113) from [sovereign].[dbo].payments, [sovereign].[dbo].DBSdepositslip where  payments.instrumentid =  DBSdepositslip.instrumentid and dbo.udf_GetNumeric(AxisBTxn.INSADDITIONALINFORMATION1)=convert(int,DBSdepositslip.dbssequence) and AxisBTxn.txnType='Col' and isnull(AxisBTxn.Realdate,'') !='' and cast(dbo.udf_GetNumeric(AxisBTxn.InstNo) as int) = cast(dbo.udf_GetNumeric(payments.instrumentno) as int) and ((payments.insamount - convert(int, cast( AxisBTxn.INSTRUMENTAMOUNT as money))) between -10 and 10) and payments.[status] in ('DEPOSITEDST','ACCOUNTED','TRANSFERRED','DEPOSITED') and isnull(AxisBTxn.processDateTimeStamp,'')=''  and len(payments.instrumentno)<8", Con)
                        adp.SelectCommand.CommandType = CommandType.Text
                        adp.Fill(dt)
                        ' Returns ('RTN') are matched on the sum of the amounts instead of the
                        ' difference, so a stored amount of -5000 against a payment of 5000 gives
                        ' 0 and matches. Only return codes with represent=0 qualify.
                        adp = New SqlDataAdapter("Update axisbtxn set Mappedinstrumentid = payments.instrumentid, Dataflag ='RTNMatch',processDateTimeStamp= convert(varchar(17), getdate(),113) from [sovereign].[dbo].payments, [sovereign].[dbo].DBSdepositslip where  payments.instrumentid =  DBSdepositslip.instrumentid and dbo.udf_GetNumeric(AxisBTxn.INSADDITIONALINFORMATION1)=convert(int,DBSdepositslip.dbssequence) and AxisBTxn.txnType='RTN' and isnull(AxisBTxn.RTNdate,'')!='' and  cast(dbo.udf_GetNumeric(payments.instrumentno) as int) = cast (dbo.udf_GetNumeric(AxisBTxn.InstNo) as int) and ((payments.insamount + convert(int, cast( AxisBTxn.INSTRUMENTAMOUNT as money))) between -10 and 10) and payments.[status] in ('DEPOSITEDST','ACCOUNTED','TRANSFERRED','DEPOSITED') and RTN in(select rtncode from rtncodes where represent=0) and isnull(processDateTimeStamp,'')='' and len(payments.instrumentno)<8", Con)
                        adp.SelectCommand.CommandType = CommandType.Text
                        adp.Fill(dt)
                        ' The form closes only after all three updates succeed; on any exception
                        ' it stays open after the message.
                        Me.Close()
                    Catch ex As Exception
                        MsgBox("Error in connection. Please check the network connection or try again.")
                        Exit Sub
                    End Try
                End If
            ElseIf (checkbox2.Checked = True) Then
                Dim Con As New SqlConnection(CN)
                Dim dt As New DataTable
                Dim adp As New SqlDataAdapter
                Dim sQuery As String
                Con.Open()
                ' Same reset as option 1, but insadditionalinformation1 is left untouched, so
                ' matching uses the sequence the row already holds.
                sQuery = "Update axisbtxn set Dataflag=null,autoremarks=null,processdatetimestamp=null where axisbtxnid=" & Val(Label1.Text) & ""
                adp = New SqlDataAdapter(sQuery, Con)
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(dt)
                MsgBox("Updated")
                ' Same statement as the RecoMatch update in option 1, and the same holds for the
                ' RTNMatch update below; change both copies together so the two options keep
                ' matching alike.
                adp = New SqlDataAdapter("Update axisbtxn set Mappedinstrumentid = payments.instrumentid, Dataflag ='RecoMatch',processDateTimeStamp= convert(varchar(17), getdate(),113) from [sovereign].[dbo].payments, [sovereign].[dbo].DBSdepositslip where  payments.instrumentid =  DBSdepositslip.instrumentid and dbo.udf_GetNumeric(AxisBTxn.INSADDITIONALINFORMATION1)=convert(int,DBSdepositslip.dbssequence) and AxisBTxn.txnType='Col' and isnull(AxisBTxn.Realdate,'') !='' and cast(dbo.udf_GetNumeric(AxisBTxn.InstNo) as int) = cast(dbo.udf_GetNumeric(payments.instrumentno) as int) and ((payments.insamount - convert(int, cast( AxisBTxn.INSTRUMENTAMOUNT as money))) between -10 and 10) and payments.[status] in ('DEPOSITEDST','ACCOUNTED','TRANSFERRED','DEPOSITED') and isnull(AxisBTxn.processDateTimeStamp,'')=''  and len(payments.instrumentno)<8", Con)
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(dt)
                adp = New SqlDataAdapter("Update axisbtxn set Mappedinstrumentid = payments.instrumentid, Dataflag ='RTNMatch',processDateTimeStamp= convert(varchar(17), getdate(),113) from [sovereign].[dbo].payments, [sovereign].[dbo].DBSdepositslip where  payments.instrumentid =  DBSdepositslip.instrumentid and dbo.udf_GetNumeric(AxisBTxn.INSADDITIONALINFORMATION1)=convert(int,DBSdepositslip.dbssequence) and AxisBTxn.txnType='RTN' and isnull(AxisBTxn.RTNdate,'')!='' and  cast(dbo.udf_GetNumeric(payments.instrumentno) as int) = cast (dbo.udf_GetNumeric(AxisBTxn.InstNo) as int) and ((payments.insamount + convert(int, cast( AxisBTxn.INSTRUMENTAMOUNT as money))) between -10 and 10) and payments.[status] in ('DEPOSITEDST','ACCOUNTED','TRANSFERRED','DEPOSITED') and RTN in(select rtncode from rtncodes where represent=0) and isnull(processDateTimeStamp,'')='' and len(payments.instrumentno)<8", Con)
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(dt)
                Me.Close()
            ElseIf (checkbox3.Checked = True) Then
                Try
                    Dim dt As New DataTable()
                    ' Option 3 leaves all the work to this stored procedure; no reset or match
                    ' update runs from this form.
                    Dim cmd As New SqlCommand("AxisbTxn_Forceible")
                    Dim ParadOp(0) As SqlParameter
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Clear()
                    ParadOp(0) = New SqlParameter("@AxisbTxnId", SqlDbType.VarChar, 50)
                    ParadOp(0).Direction = ParameterDirection.Input
                    ' Label1's text is passed as it stands, as a varchar of up to 50 characters,
                    ' whereas options 1 and 2 pass it through Val.
                    ParadOp(0).Value = Label1.Text
                    cmd.Parameters.Add(ParadOp(0))
                    Dim adp As Object = New SqlDataAdapter(cmd)
                    cmd.Connection = OpenConnection()
                    adp.Fill(dt)
                    ' Only the first column of the first returned row is shown, as the procedure's
                    ' message; an empty result shows nothing.
                    If dt.Rows.Count > 0 Then
                        MsgBox(dt.Rows(0)(0).ToString())
                    End If
                    CloseConnection(cmd.Connection)
                    Me.Close()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    Exit Sub
                End Try
            Else
                MsgBox("Please select any one option, to proceed.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns a new connection built from CN. If Open throws, the error is dropped and the
    ''' unopened connection is still returned, so a caller sees any failure only when its command
    ''' runs.
    ''' </summary>
    Private Function OpenConnection() As SqlConnection

        Dim conn = New SqlConnection(CN)
        Try
            conn.Open()
        Catch ex As Exception

        End Try

        Return conn

    End Function
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keeps TextBox1 usable only while option 1, the only option that reads it, is ticked.
    ''' </summary>
    Private Sub checkbox1_CheckedChanged_1(sender As Object, e As EventArgs) Handles checkbox1.CheckedChanged
        If (checkbox1.Checked = True) Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If
    End Sub
End Class
