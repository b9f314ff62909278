''' <summary>
''' Steps a user through pending student change requests and applies them to the batch association
''' table. On load it checks the user's security rights, builds centre filters, and loads into
''' dsMaster16 the newstuddata rows of the default centre whose status is still null. The field x is
''' the index of the row shown. Each navigation button clears the group box, ticks every checkbox
''' and calls mover, which fills the current values through display and the requested values through
''' display1. Button7 archives the open association, writes the ticked batch and centre values back
''' and marks the request as processed.
''' </summary>
Public Class webedit2
    ''' <summary>
    ''' Authorisation flag for the load: set True before the checks, and either check may turn it
    ''' False. It is declared without a type, so it holds an Object.
    ''' </summary>
    Dim rights

    ''' <summary>
    ''' Turns a comma-separated centre list into an SQL condition and, as a side effect, sets the
    ''' shared PASSCENTRES to a matching pattern filter. For "A1,B2" the result is "rc = 'A1' or  rc
    ''' = 'B2'" and PASSCENTRES is "centres like '%A1%' or centres like '%B2%'". Empty input or any
    ''' exception gives "NO"; "*" gives an empty string.
    ''' </summary>
    Public Function controlcents(ByVal t) As Object
        Dim our As Object = ""
        Try
            If t <> "" Then
                If t = "*" Then
                    our = ""
                    Return our
                End If
                ' The tilde marks that no centre has been appended yet, so the first term gets no
                ' leading "or".
                our = "~"

                ' InStr is 1-based, so InStr minus one is the length of the text before the comma,
                ' and Substring(InStr) starts just after the comma.
                While InStr(t, ",") > 0
                    If our = "~" Then
                        our = "rc = '" & t.ToString.Substring(0, (InStr(t, ",") - 1)) & "'"
                        PASSCENTRES = "centres like '%" & t.ToString.Substring(0, (InStr(t, ",") - 1)) & "%'"
                        t = t.ToString.Substring(InStr(t, ","))
                    Else
                        our = our & " or rc = '" & t.ToString.Substring(0, (InStr(t, ",") - 1)) & "'"
                        PASSCENTRES = PASSCENTRES & " or centres like '%" & t.ToString.Substring(0, (InStr(t, ",") - 1)) & "%'"
                        t = t.ToString.Substring(InStr(t, ","))
                    End If
                End While
               
                ' Handles the last or only item, which has no trailing comma; a single item "C3"
                ' yields "rc = 'C3'".
                If our = "~" Then
                    our = "rc = '" & t & "'"
                    PASSCENTRES = " centres like '%" & t & "%'"
                Else
                    our = our & " or  rc = '" & t & "'"
                    PASSCENTRES = PASSCENTRES & " or centres like '%" & t & "%'"
                End If
                Return our
            Else
                Return "NO"
            End If
        Catch ex As Exception
            Return "NO"
        End Try
    End Function

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal.
    ''' </summary>
    Private Function sqlText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Looks up the first five characters of the registering user's id in security with the UCD
    ''' right; no rows clears rights. The lookup fills dsMaster1, which is read straight after the
    ''' call. Text shorter than five characters makes Substring throw.
    ''' </summary>
    Private Sub xcentrecheck()
        mastersql1("Select * from security where userid='" & sqlText(Form1.regby.Text.ToString.Substring(0, 5)) & "' and rights='UCD'", "scentre")
        If dsMaster1.Tables(0).Rows.Count <= 0 Then
            rights = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the same security query as xcentrecheck, so a failure in either one leaves rights
    ''' False.
    ''' </summary>
    Private Sub xprogcheck()
        mastersql1("Select * from security where userid='" & sqlText(Form1.regby.Text.ToString.Substring(0, 5)) & "' and rights='UCD'", "scentre")
        If dsMaster1.Tables(0).Rows.Count <= 0 Then
            rights = False
        End If
    End Sub

    Private Sub webedit2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' Rights start True so that the two checks can only revoke them; closing the form and
        ' exiting stops the rest of the load.
        rights = True
        xcentrecheck()
        xprogcheck()
        If rights = False Then
            MsgBox("Sorry you are not Authorised.")
            Me.Close()
            Exit Sub
        End If
        MREC = -2
        Dim r
        Dim z As Object = ""
        ' Reads the user's applicable centre list for the AORU right; "No" or an empty reply stops
        ' the load before any request rows are read.
        r = AssignTableServer("Select applicablecent from security where userid='" & sqlText(Form1.regby.Text.ToString.Substring(0, 5)) & "' and rights='AORU' ", "PassPass1")
        If r = "No" Or r = "" Then
            MsgBox("Error in obtaining control centres. Can not Proceed.")
            Exit Sub
        End If
        z = controlcents(r)
        If z = "NO" Then
            MsgBox("Error in obtaining control centres. Can not Proceed.")
            Exit Sub
        End If
        If z = "" Then
            z = " regcentre like '%' "
        End If
        Dim b As Object = Replace(z, "regcentre like", "")
        b = Replace(b, "rc =", "")
        b = "substring(rno,7,2) like " & b
        b = Replace(b, "or", " or substring(rno,7,2) like ")
        ' Only requests of the default centre whose status is still null are listed. Button7 fills
        ' status, so a saved request drops out the next time the form loads. The controls disabled
        ' below keep navigation from indexing an empty table.
        mastersql16("select * from newstuddata where cstudy='" & DEFAULTRCCODE & "' and status is null", "updts1")
        ltot.Text = "Total Record(s) Found - " & dsMaster16.Tables(0).Rows.Count
        x = 0
        If dsMaster16.Tables(0).Rows.Count <= 0 Then
            GroupBox1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
        End If
    End Sub
    Dim ndob As Date
    ''' <summary>
    ''' Zero-based index of the request row in dsMaster16 that the form shows; each navigation
    ''' button sets it before calling mover, and Button7 saves that row.
    ''' </summary>
    Dim x = 0
    ''' <summary>
    ''' Jumps to the first request.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        lsid.Text = ""
        ClearAll(GroupBox1)
        checksall()
        x = 0
        lrec.Text = "You are in Record - " & (x + 1.ToString)
        mover()
    End Sub
    ''' <summary>
    ''' Resets all eight boxes to ticked so each record starts with every change selected.
    ''' </summary>
    Private Sub checksall()
        CheckBox1.CheckState = CheckState.Checked
        CheckBox2.CheckState = CheckState.Checked
        CheckBox3.CheckState = CheckState.Checked
        CheckBox4.CheckState = CheckState.Checked
        CheckBox5.CheckState = CheckState.Checked
        CheckBox6.CheckState = CheckState.Checked
        CheckBox7.CheckState = CheckState.Checked
        CheckBox8.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' Shows the request at index x. Only a 13-character enrolment number is looked up, and its
    ''' open association rows (no end date) go into dsMaster15, which display reads.
    ''' </summary>
    Private Sub mover()
        Label13.Text = ""
      
        If Trim(dsMaster16.Tables(0).Rows(x).Item(0).ToString.Length) = 13 Then
            Label17.Text = "Enrollment Number"
            mastersql15("select * from batchassociation where eno='" & sqlText(dsMaster16.Tables(0).Rows(x).Item(0).ToString) & "' and enddate is null", "studset")
            Label13.Text = dsMaster16.Tables(0).Rows(x).Item(0).ToString
          
        Else
            MsgBox(" Error in Enrl Number or OLD Enrl Number - " & dsMaster16.Tables(0).Rows(x).Item(0).ToString)
            Exit Sub
        End If

        ' With an open association both sides are shown. Without one the user may still view the
        ' requested values, but display is skipped, so the current-value fields stay empty.
        If dsMaster15.Tables(0).Rows.Count > 0 Then
            display()
            display1()
        Else
            Dim a As Object = MsgBox("Sorry no details available for - " & dsMaster16.Tables(0).Rows(x).Item(0).ToString & ". Do you want to insert now?", MsgBoxStyle.YesNo)
            If a = MsgBoxResult.Yes Then
                display1()
            Else
                ClearAll(GroupBox1)
                Exit Sub
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills the current-value fields. Enrolment, batch and centre come from row RECD of the
    ''' association rows; name, programme, e-mail, mobile and landline come from the first studbatch
    ''' row loaded into dsMaster2. RECD is set to 0 by display1, which mover calls after this
    ''' method, so here it holds the value left by earlier calls.
    ''' </summary>
    Private Sub display()
        tempsql("Select * from studbatch where enrollmentno='" & sqlText(dsMaster16.Tables(0).Rows(x).Item(0).ToString) & "'", "se1")

        If dsMaster2.Tables(0).Rows.Count > 0 Then
            teno.Text = dsMaster15.Tables(0).Rows(RECD).Item(0).ToString
            tsname.Text = dsMaster2.Tables(0).Rows(0).Item(2).ToString
            tprog.Text = dsMaster2.Tables(0).Rows(0).Item(4).ToString
            tbcode.Text = dsMaster15.Tables(0).Rows(RECD).Item(1).ToString
            tstudy.Text = dsMaster15.Tables(0).Rows(RECD).Item(3).ToString
            tmail.Text = dsMaster2.Tables(0).Rows(0).Item(5).ToString
            tmob.Text = dsMaster2.Tables(0).Rows(0).Item(6).ToString
            tland.Text = dsMaster2.Tables(0).Rows(0).Item(7).ToString
        Else
            MsgBox("No student data details available. Kindly do update contact details first for " & teno.Text)
        End If
    End Sub
    ''' <summary>
    ''' Fills the requested-value fields from newstuddata through a separate parameterised
    ''' connection. Columns 0 to 7 are read by position, so their order in the table must match the
    ''' fields. The row is expected to exist because x indexes rows read from the same table at
    ''' load.
    ''' </summary>
    Private Sub display1()
        Dim CN As New OleDb.OleDbConnection
        Dim DbAdapter1 As OleDb.OleDbDataAdapter
        CN.ConnectionString = CN8
        CN.Open()
        Dim DSnews As New DataSet


        DbAdapter1 = New OleDb.OleDbDataAdapter("select * from newstuddata where eno=?", CN)
        DbAdapter1.SelectCommand.Parameters.AddWithValue("eno", dsMaster16.Tables(0).Rows(x).Item(0).ToString)
        DbAdapter1.Fill(DSnews, "studentr")
        CN.Close()

        RECD = 0
        nteno.Text = DSnews.Tables(0).Rows(RECD).Item(0).ToString
        ntsname.Text = DSnews.Tables(0).Rows(RECD).Item(1).ToString
        ntbcode.Text = DSnews.Tables(0).Rows(RECD).Item(2).ToString
        ntstudy.Text = DSnews.Tables(0).Rows(RECD).Item(3).ToString
        ntprog.Text = DSnews.Tables(0).Rows(RECD).Item(4).ToString
        ntmail.Text = DSnews.Tables(0).Rows(RECD).Item(5).ToString
        ntmob.Text = DSnews.Tables(0).Rows(RECD).Item(6).ToString
        ntland.Text = DSnews.Tables(0).Rows(RECD).Item(7).ToString

    End Sub
    ''' <summary>
    ''' Steps back one request; nothing happens at the first.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If x > 0 Then
            lsid.Text = ""
            ClearAll(GroupBox1)
            checksall()
            x = x - 1
            lrec.Text = "You are in Record - " & (x + 1.ToString)
            mover()
        End If
    End Sub
    ''' <summary>
    ''' Steps forward; the bound keeps x inside dsMaster16.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If x < dsMaster16.Tables(0).Rows.Count - 1 Then
            lsid.Text = ""
            ClearAll(GroupBox1)
            checksall()
            x = x + 1
            lrec.Text = "You are in Record - " & (x + 1).ToString
            mover()
        End If
    End Sub
    ''' <summary>
    ''' Jumps to the last request.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        lsid.Text = ""
        ClearAll(GroupBox1)
        checksall()
        x = dsMaster16.Tables(0).Rows.Count - 1
        lrec.Text = "You are in Record - " & (x + 1.ToString)
        mover()
    End Sub

    ''' <summary>
    ''' Saves the shown request. The open association is read first; if none exists, nothing is
    ''' written. Otherwise the steps run in order: copy the open rows into batchassociationchanged,
    ''' stamp them, update the live association, then mark the request. Each command commits on its
    ''' own, so a failure partway leaves the earlier steps applied and shows the generic error.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim CN As New OleDb.OleDbConnection
        Try
            Dim DA As OleDb.OleDbDataAdapter

            CN.ConnectionString = CN8
            CN.Open()
            Dim dsMasterU1 As New DataSet

            DA = New OleDb.OleDbDataAdapter("select * from batchassociation where eno=? and enddate is null", CN)
            DA.SelectCommand.Parameters.AddWithValue("eno", dsMaster16.Tables(0).Rows(x).Item(0).ToString)
            DA.Fill(dsMasterU1, "student")

            Dim cbuilder As OleDb.OleDbCommandBuilder
            If dsMasterU1.Tables(0).Rows.Count > 0 Then
                Dim enoValue As String = dsMaster16.Tables(0).Rows(x).Item(0).ToString
                Using insCmd As New OleDb.OleDbCommand("insert into batchassociationchanged(eno,batchcode,enddate,reason,cstudy) select eno,batchcode,enddate,reason,cstudy from batchassociation where eno=? and enddate is null", CN)
                    insCmd.Parameters.AddWithValue("eno", enoValue)
                    insCmd.ExecuteNonQuery()
                End Using
                ' Stamps every archive row of this enrolment that is not yet stamped, including
                ' the rows just copied, with "/user/yyyy-MM-dd HH:mm".
                Using chgCmd As New OleDb.OleDbCommand("update batchassociationchanged set changed=? where eno=? and changed is null", CN)
                    chgCmd.Parameters.AddWithValue("changed", "/" & Form1.regby.Text & "/" & Format(Now, "yyyy-MM-dd HH:mm"))
                    chgCmd.Parameters.AddWithValue("eno", enoValue)
                    chgCmd.ExecuteNonQuery()
                End Using

                ' 011's BatchAssociation has no key column for a command builder: the open
                ' association of the enrolment is updated by eno below.
                Dim newRow As DataRow = dsMasterU1.Tables(0).Rows(0)
                ' Only batch and centre (CheckBox3 and 4) are written, by name into 011's
                ' BatchAssociation (eno, batchcode, enddate, reason, cstudy), which keeps no
                ' programme: CheckBox5 and the other boxes do not affect the save.
                If CheckBox3.Checked = True Then
                    newRow("batchcode") = Trim(ntbcode.Text)
                End If
                If CheckBox4.Checked = True Then
                    newRow("cstudy") = Trim(ntstudy.Text)
                End If
                ' The row still holds the values read from the database, so an unticked box writes
                ' the stored value back unchanged. Every open row of the enrolment gets the first
                ' row's values. With only CheckBox3 ticked, for example, batchcode takes ntbcode
                ' and cstudy keeps its stored value.
                Using upCmd As New OleDb.OleDbCommand("update batchassociation set batchcode=?, cstudy=? where eno=? and enddate is null", CN)
                    upCmd.Parameters.AddWithValue("batchcode", newRow("batchcode"))
                    upCmd.Parameters.AddWithValue("cstudy", newRow("cstudy"))
                    upCmd.Parameters.AddWithValue("eno", enoValue)
                    upCmd.ExecuteNonQuery()
                End Using
                newRow.AcceptChanges()


                ' A non-null status removes the request from the load query, though the row stays
                ' in dsMaster16 until the form is reopened.
                Using stCmd As New OleDb.OleDbCommand("update newstuddata set status=? where eno=?", CN)
                    stCmd.Parameters.AddWithValue("status", "UPDATED ON " & Now.ToString & " " & Form1.regby.Text)
                    stCmd.Parameters.AddWithValue("eno", enoValue)
                    stCmd.ExecuteNonQuery()
                End Using
                MsgBox("Updated Successfully.")
            Else
                MsgBox("Error in Retrieving the Batch Details.")
                Exit Sub
            End If

        Catch
            MsgBox("Error in saving the data.")
        Finally
            ' Runs on success, on the early exit and after an error, closing the connection opened
            ' above.
            CN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws the form background through the shared formback routine on every repaint.
    ''' </summary>
    Private Sub webedit2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
