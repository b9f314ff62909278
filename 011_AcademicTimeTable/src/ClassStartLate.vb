' Records how far a timetabled class actually started and ended from its scheduled times. The
' centre combo is filled from a comma-separated list on Mainfrm, and picking a centre reloads the
' open batch codes. Proceed loads the timetable rows for the chosen centre, batch and date into
' the grid. Clicking a row copies its class ID and scheduled times, and Confirm reveals the entry
' panels. Leaving each actual-time box turns hhmm into hh:mm and writes the minutes late or early,
' and Save inserts the result. Every handler shares one connection and closes it if it is open
' before using it again.
Imports System.Data.SqlClient

Public Class ClassStartLate
    ''' <summary>
    ''' Reused by every Proceed click; it is cleared and reset each time so Tables(0) only ever
    ''' holds the latest query's rows.
    ''' </summary>
    Dim ds As New DataSet
    Dim da As New SqlDataAdapter
    ''' <summary>
    ''' Shared by all handlers; only Proceed and the centre-combo handlers assign ConnectionString,
    ''' so Save relies on one of them having run first.
    ''' </summary>
    Dim sqlConn As New SqlClient.SqlConnection
    Dim str As String
    Dim cmd As SqlCommand
    Dim dr As SqlDataReader
    Dim conn As String = CN1
    Private Sub ClassStartLate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        ' Each comma-separated piece becomes one centre item, e.g. "A,B" adds "A" and "B" with any
        ' surrounding spaces kept; empty text leaves the combo empty.
        If Mainfrm.txtCC.Text <> "" Then
            Dim sCentre = Mainfrm.txtCC.Text
            Dim aSplit As String() = sCentre.Split(","c)
            For param As Integer = 0 To UBound(aSplit)
                Me.cmbCC.Items.Add(aSplit(param))
            Next
        End If
        ProgressBar1.Visible = False
        ' The derived fields (class ID, scheduled times, late-by texts) are disabled so they are
        ' only filled by the grid click and the lost-focus handlers.
        txtCID.Enabled = False
        Panel2.Visible = False
        Panel3.Visible = False

        lblNote.Text = "Note:" & vbCrLf & vbCrLf & _
                       "1. The Time Format is 24 Hrs.(hh:mm)" & vbCrLf & _
                        "2. If your Time value is 9.30 A.M. then you can type just 930." & vbCrLf & _
                         "3. If your Time value is 12.30 P.M. then you can type 1230." & vbCrLf & _
                          "4. If your Time value is 6.45 P.M. then you have to type 1845."

        ' The note is shown when either actual-time box gets focus and is hidden again only at the
        ' end of txtATE's lost-focus handling.
        lblNote.Visible = False
        txtLEB.Enabled = False
        txtLSB.Enabled = False
        txtTS.Enabled = False
        txtTE.Enabled = False
        DataGrid1.Visible = False
        lblSelCID.Visible = False
        txtCID.Visible = False
        cmdConfirm.Visible = False

    End Sub
    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim ccResult As Integer
        ccResult = CentreChecking(cmbCC.Text)
        ' Only a result of 1 proceeds; any other value makes the click do nothing here.
        If ccResult = 1 Then
            If cmbCC.Text <> "" And cmbBC.Text <> "" Then
                ' Reset after Clear also drops the old table schema, so Fill below recreates
                ' "TimeTable" as table 0.
                ds.Clear()
                ds.Reset()
                If sqlConn.State = ConnectionState.Open Then
                    sqlConn.Close()
                End If
                sqlConn.ConnectionString = conn
                ' The LIKE with % on both sides matches any CentCode that contains the selected
                ' code, and the date is passed as yyyy-MM-dd text to compare with Dates.
                str = "select ClassID,BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,RearrangedTo,Reason,IfCancelled,Phase,CentCode from timetable" & _
                    " where CentCode LIKE" & _
                    " '%' + @CentCode + '%' AND dates = @Dates and BatchCode=@BatchCode order by ClassId Asc"
                sqlConn.Open()
                da = New SqlDataAdapter(str, sqlConn)
                da.SelectCommand.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                da.SelectCommand.Parameters.AddWithValue("@Dates", Format(Calendar1.Value, "yyyy-MM-dd"))
                da.SelectCommand.Parameters.AddWithValue("@BatchCode", cmbBC.Text)
                da.Fill(ds, "TimeTable")
                sqlConn.Close()
                If ds.Tables(0).Rows.Count > 0 Then
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                    ProgressBar1.Value = 1
                    DataGrid1.Visible = True
                    cmdConfirm.Visible = True
                    ' Confirm appears disabled and is only enabled once a row is clicked in the
                    ' grid.
                    cmdConfirm.Enabled = False
                    DataGrid1.DataSource = ds.Tables(0).DefaultView
                    ' Widths follow the column order of the select above: ClassID, BatchCode,
                    ' TimeStart, TimeEnd, Dates, FacultyID.
                    DataGrid1.Columns.Item(0).Width = 60
                    DataGrid1.Columns.Item(1).Width = 80
                    DataGrid1.Columns.Item(2).Width = 40
                    DataGrid1.Columns.Item(3).Width = 50
                    DataGrid1.Columns.Item(4).Width = 70
                    DataGrid1.Columns.Item(5).Width = 60
                    DataGrid1.AllowDrop = False
                    DataGrid1.AllowUserToAddRows = False
                    DataGrid1.AllowUserToDeleteRows = False
                    DataGrid1.ReadOnly = True
                    lblSelCID.Visible = True
                    txtCID.Visible = True
                    ProgressBar1.PerformStep()
                Else
                    MsgBox("Sorry, No record is found for your input parameters.")
                End If
                ProgressBar1.Visible = False
            Else
                MsgBox("Please check your Centre Code / BatchCode")
            End If

        End If
    End Sub
    Private Sub DataGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        ' With no whole row selected there is no class to confirm.
        If DataGrid1.SelectedRows.Count = 0 Then
            txtCID.Text = ""
            cmdConfirm.Enabled = False
            Panel2.Visible = False
            Panel3.Visible = False
            Exit Sub
        End If
        ' Any error in the assignments below is skipped and the remaining statements still run.
        On Error Resume Next
        ' Cells 0, 2 and 3 are ClassID, TimeStart and TimeEnd from Proceed's select, so the
        ' scheduled times come straight from the timetable row.
        Me.txtCID.Text = DataGrid1.SelectedRows(0).Cells(0).Value
        cmdConfirm.Enabled = True

        Me.txtTS.Text = DataGrid1.SelectedRows(0).Cells(2).Value
        Me.txtTE.Text = DataGrid1.SelectedRows(0).Cells(3).Value

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim TS, TE, ATS, ATE, LSB, LEB As String
        Dim cmd50 As SqlCommand
        cmd50 = New SqlCommand()
        TS = txtTS.Text
        TE = txtTE.Text
        ATS = txtATS.Text
        ATE = txtATE.Text
        LSB = txtLSB.Text
        LEB = txtLEB.Text
        If sqlConn.State = ConnectionState.Open Then
            sqlConn.Close()
        End If

        ' The late-by fields are only filled by the lost-focus handlers, so the user must leave
        ' both actual-time boxes before all four texts are non-empty.
        If Me.txtATS.Text <> "" And Me.txtATE.Text <> "" And Me.txtLSB.Text <> "" And Me.txtLEB.Text <> "" Then
            Try
                sqlConn.Open()

                cmd50.CommandText = "insert into ClassStartLate(ClassID,TimeStart,TimeEnd,ActualTS,ActualTE,LateStartBy,LateEndBy) values (@ClassID,@TimeStart,@TimeEnd,@ActualTS,@ActualTE,@LateStartBy,@LateEndBy)"
                ' Val takes the leading number of the class ID text, e.g. "12" gives 12 stored as
                ' "12", while text with no leading digits becomes "0".
                cmd50.Parameters.AddWithValue("@ClassID", CStr(Val(txtCID.Text)))
                cmd50.Parameters.AddWithValue("@TimeStart", txtTS.Text)
                cmd50.Parameters.AddWithValue("@TimeEnd", txtTE.Text)
                cmd50.Parameters.AddWithValue("@ActualTS", txtATS.Text)
                cmd50.Parameters.AddWithValue("@ActualTE", txtATE.Text)
                cmd50.Parameters.AddWithValue("@LateStartBy", txtLSB.Text)
                cmd50.Parameters.AddWithValue("@LateEndBy", txtLEB.Text)

                cmd50.Connection = sqlConn
                cmd50.ExecuteNonQuery()
                MsgBox("Successfully Submitted", MsgBoxStyle.Information)

            Catch ex As Exception
                MsgBox("Exception Err:" + ex.Message)
            Finally
                ' Runs after both success and failure, so the shared connection is closed before
                ' the next handler checks its state.
                sqlConn.Close()
            End Try
        Else
            MsgBox("Enter the Actual Time Start and Actual Time End", 64)
            txtATS.Focus()
        End If
    End Sub

    Private Sub txtATS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtATS.GotFocus
        lblNote.Visible = True
    End Sub

    Private Sub txtATS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtATS.LostFocus
        Dim i As Integer
        Dim c As String
        Dim strTime As String
        Dim strS As String = txtATS.Text
        ' A three-digit entry is padded to four, e.g. "930" becomes "0930", so the colon lands
        ' after the hour.
        If Len(strS) = 3 Then
            strS = "0" & strS
        End If
        ' Text already containing a colon skips the reformatting and is used as typed.
        If InStr(1, txtATS.Text, ":") <= 0 Then
            If Microsoft.VisualBasic.Len(strS) > 4 Then
                MsgBox("Please enter 4 digits value (hhmm)")
                txtATS.Focus()
                txtATS.Text = ""
                strS = ""
                Exit Sub
            End If
            ' Inserts a colon before the third character: "0930" becomes "09:30" and "1845"
            ' becomes "18:45", while a two-character entry such as "12" gets no colon.
            For i = 1 To Len(strS)
                c = Mid(strS, i, 1)
                If i = 3 Then
                    strTime = strTime & ":"
                    strTime = strTime & c
                Else
                    strTime = strTime & c
                End If
            Next
            txtATS.Text = strTime
        End If

        If txtATS.Text <> "" Then
            ' strS is the padded text, so this catches one- or two-character entries; for typed
            ' colon text it is the raw text, e.g. "9:30" has length 4 and passes.
            If Len(strS) < 3 Then
                MsgBox("Please enter 4 digits value (hhmm)")
                txtATS.Focus()
                Exit Sub
            Else
                Dim dt1, dt2 As DateTime
                Dim df As Long

                Try
                    ' Both texts parse as times on the same day, and DateDiff gives actual minus
                    ' scheduled: scheduled 09:00 and actual 09:15 give 15, "15 Mins late."; actual
                    ' 08:50 gives -10, shown as "10 Mins Early."
                    dt1 = CDate(txtTS.Text)
                    dt2 = CDate(txtATS.Text)
                    df = DateDiff(DateInterval.Minute, dt1, dt2)
                Catch ex As Exception
                    MsgBox("Invalid Actual Time Start: Time part should not exceed 23Hrs and 60 Secs.")
                    txtLSB.Text = ""
                    txtATS.Focus()
                    Exit Sub
                End Try

                If df >= 0 Then
                    txtLSB.Text = df.ToString() & " Mins late."
                Else
                    df = df * -1
                    txtLSB.Text = df.ToString() & " Mins Early."
                End If

                ' Only an exact text match gives "Sheduled Time."; the same time written
                ' differently, e.g. "9:30" against "09:30", shows "0 Mins late." instead.
                If txtATS.Text = txtTS.Text Then
                    txtLSB.Text = "Sheduled Time."
                End If
            End If
        ElseIf txtATS.Text = "" Then
        End If
    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        ' An empty class ID means no grid row was picked, so the entry panels stay hidden.
        If Me.txtCID.Text <> "" Then
            Me.txtCID.Enabled = False
            Me.txtTS.Enabled = False
            Me.txtTE.Enabled = False
            Me.txtLSB.Enabled = False
            Me.txtLEB.Enabled = False
            ' Clearing the previous entry stops a new class from being saved with another class's
            ' actual times.
            txtATS.Text = ""
            txtATE.Text = ""
            txtLSB.Text = ""
            txtLEB.Text = ""
            Panel2.Visible = True
            Panel3.Visible = True
        Else
            MsgBox("Please select a row from the above table view.")
        End If
    End Sub

    Private Sub txtATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtATE.GotFocus
        lblNote.Visible = True
    End Sub

    Private Sub txtATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtATE.LostFocus
        Dim i As Integer
        Dim c As String
        Dim strTime As String
        Dim strS As String = txtATE.Text
        ' Same padding as the start-time handler, but here the too-short check comes before the
        ' colon check.
        If Len(strS) = 3 Then
            strS = "0" & strS
        End If
        ' One or two characters are rejected and focus returns without clearing the text.
        If Len(strS) < 3 And txtATE.Text <> "" Then
            MsgBox("Please enter 4 digits value(hhmm)")
            txtATE.Focus()
        Else
            If InStr(1, txtATE.Text, ":") <= 0 Then
                ' More than four digits clears both the box and strS, so the loop below produces
                ' empty text and the difference step is skipped.
                If Microsoft.VisualBasic.Len(strS) > 4 Then
                    MsgBox("Please enter 4 digits value(hhmm)")
                    txtATE.Focus()
                    txtATE.Text = ""
                    strS = ""
                End If
                For i = 1 To Len(strS)
                    c = Mid(strS, i, 1)
                    If i = 3 Then
                        strTime = strTime & ":"
                        strTime = strTime & c
                    Else
                        strTime = strTime & c
                    End If
                Next
                txtATE.Text = strTime
            End If

            If txtATE.Text <> "" Then
                Dim dt1, dt2 As DateTime
                Dim df As Long
                Try
                    ' Compares against the scheduled end time, with the same late/early sign rule
                    ' as the start time, e.g. scheduled 10:30 and actual 10:20 give "10 Mins
                    ' Early."
                    dt1 = CDate(txtTE.Text)
                    dt2 = CDate(txtATE.Text)
                    df = DateDiff(DateInterval.Minute, dt1, dt2)
                Catch ex As Exception
                    MsgBox("Invalid Actual Time End: Time part should not exceed 23Hrs and 60 Secs.")
                    txtLEB.Text = ""
                    txtATE.Focus()
                    Exit Sub
                End Try
                If df >= 0 Then
                    txtLEB.Text = df.ToString() & " Mins late."
                Else
                    df = df * -1
                    txtLEB.Text = df.ToString() & " Mins Early."
                End If
                If txtATE.Text = txtTE.Text Then
                    txtLEB.Text = "Sheduled Time."
                End If
            ElseIf txtATE.Text = "" Then
            End If
            ' Reached for every entry except the too-short one above, including an over-long entry
            ' that was cleared.
            lblNote.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Repeats the batch reload from the selection handler, so typing a centre and leaving the box
    ''' also refreshes the batches.
    ''' </summary>
    Private Sub cmbCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.LostFocus
        If sqlConn.State = ConnectionState.Open Then
            sqlConn.Close()
        End If
        ' Clearing the batch forces a new batch choice whenever the centre changes, so Proceed
        ' never pairs a batch with the wrong centre.
        cmbBC.Items.Clear()
        cmbBC.Text = ""
        If cmbCC.Text <> "" Then
            sqlConn.ConnectionString = conn
            sqlConn.Open()
            ' EndDat IS NULL limits the list to batches with no end date, and Distinct removes
            ' repeated codes across matching centres.
            str = "select Distinct Batchcode from BatchDetails where CentCode LIKE '%' + @CentCode + '%' AND BatchCode IS NOT NULL AND EndDat IS NULL order by BatchCode Asc"

            cmd = New SqlCommand(str, sqlConn)
            cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            dr = cmd.ExecuteReader()
            ' Each batch code read is added as one combo item in BatchCode order; closing the
            ' connection afterwards also ends the reader.
            While dr.Read()

                cmbBC.Items.Add(dr(0))
            End While
            sqlConn.Close()
        End If
    End Sub

    Private Sub cmbCC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.SelectedIndexChanged
        If sqlConn.State = ConnectionState.Open Then
            sqlConn.Close()
        End If
        cmbBC.Items.Clear()
        cmbBC.Text = ""
        If cmbCC.Text <> "" Then
            sqlConn.ConnectionString = conn
            sqlConn.Open()
            str = "select Distinct Batchcode from BatchDetails where CentCode LIKE '%' + @CentCode + '%' AND BatchCode IS NOT NULL AND EndDat IS NULL order by BatchCode Asc"

            cmd = New SqlCommand(str, sqlConn)
            cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            dr = cmd.ExecuteReader()
            While dr.Read()

                cmbBC.Items.Add(dr(0))
            End While
            sqlConn.Close()
        ElseIf cmbCC.Text = "" Then
            MsgBox("Please select a Centre Code.")
            cmbCC.Focus()
        End If
    End Sub


    Private Sub txtATE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtATE.TextChanged

    End Sub

    Private Sub txtATS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtATS.TextChanged

    End Sub

    Private Sub ClassStartLate_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub
End Class
