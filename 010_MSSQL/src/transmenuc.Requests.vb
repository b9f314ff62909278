' Handles a student's transfer requests (centre, program, fee plan or batch) against the
' ptransfers table. Button8 checks the choices against the old values in the labels, rejects a
' second open request, and otherwise inserts a waiting row and reports the change type. Button12
' lets the staff member who raised a waiting request cancel it along with its dues. The combo box
' events load fee plans and batches for the chosen program, and Button6 and Button8 pass the
' choices to the feechange form. Program codes are always the last four characters of cmbprog's
' text.
Imports System.Data.OleDb
Partial Public Class transmenuc
    Inherits System.Windows.Forms.Form

    Dim already
    ''' <summary>
    ''' This field is untyped, so it holds an Object. Button10_Click compares it with False to
    ''' decide whether the book transfer screen may open.
    ''' </summary>
    Dim allow
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If allow = False Then
            MsgBox("Sorry. Permission for Transfer is Waitlisted or denied.")
        Else
            ' transferfeecat and TRANSBUT are set before transpay is shown, and the enrolment
            ' number is then copied onto that form.
            transferfeecat = "Transfer PDC Books"
            TRANSBUT = 1
            transpay.Show() 'book transfer
            transpay.teno.Text = teno.Text
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If teno.Text <> "" Then
            ' Apostrophes are doubled so that the enrolment number stays inside the SQL string
            ' literal. The check below reads the result from dsMaster1.
            mastersql1("select * from ptransfers where enrollmentno='" & Replace(Trim(teno.Text), "'", "''") & "' and status='W' and valid<>7 and finalised=0", "tcheck")
            ' Column 13 is where a new request stores Form1.regby, so only the staff member who
            ' raised it gets past this check. If the query returns no waiting row, the check
            ' fails. Finalised transfers are not the waiting request, so they are left out.
            If dsMaster1.Tables(0).Rows.Count > 0 AndAlso dsMaster1.Tables(0).Rows(0)(13) = Form1.regby.Text Then
                If MsgBox("Do you really want to cancel the Transfer request.", MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
                    ' Only the waiting request goes; finalised transfers stay. pfeedues and pfeedues1
                    ' hold the open request's dues by enrolment number alone, so they all go.
                    mastersql("delete from ptransfers where enrollmentno='" & Replace(Trim(teno.Text), "'", "''") & "' and status='W' and valid<>7 and finalised=0", "sample")
                    mastersql("delete from pfeedues where eno='" & Replace(Trim(teno.Text), "'", "''") & "'", "sample")
                    mastersql("delete from pfeedues1 where eno='" & Replace(Trim(teno.Text), "'", "''") & "'", "sample")
                    MsgBox("Successfully Cancelled.")
                Else
                End If
            Else
                MsgBox("Sorry! request was not raised by you.")
            End If
        End If
    End Sub

    Private Sub transmenuc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        Button5.Visible = False
    End Sub

    Private Sub cmbstudy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbstudy.LostFocus
        ' The program combo is enabled only after a study centre is entered, and focus moves to
        ' it, so the user fills the fields in the order centre, then program, then plan.
        If Trim(cmbstudy.Text) <> "" Then
            cmbprog.Enabled = True
            cmbprog.Focus()
        End If
    End Sub

    Private Sub transmenu_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        formback(Me, e)
    End Sub
  
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

  
    Private Sub cmbprog_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbprog.LostFocus
        ' The length check guards the Substring that takes the last four characters. Text shorter
        ' than four characters would throw.
        If cmbstudy.Text <> "" And Len(cmbprog.Text) >= 4 Then
            Cmbplan.Items.Clear()
            ' LIKE '%...%' matches the centre code anywhere inside the centres column, so rows
            ' listing several centres are also found.
            tempsql("select distinct feeplancode from feedetails where centres like '%" & Replace(DEFAULTRCCODE, "'", "''") & "%' and programcode like '%" & Replace(cmbprog.Text.ToString.Substring(cmbprog.Text.ToString.Length - 4), "'", "''") & "%' ", "studys")
            For count As Object = 0 To dsMaster2.Tables(0).Rows.Count - 1
                Cmbplan.Items.Add(dsMaster2.Tables(0).Rows(count)(0))
            Next
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim studybranch As Object = ""
        ' The branch is the first two characters of the four-character program code, so "...XY12"
        ' gives "XY". With text of four characters or fewer it stays empty and fails the
        ' comparison below.
        If cmbprog.Text.Length > 4 Then studybranch = cmbprog.Text.Substring(cmbprog.Text.Length - 4).Substring(0, 2)
        Dim oldstudybranch As Object = Label46.Text.Substring(0, 2)
        If studybranch <> oldstudybranch Then
            MsgBox("Sorry! You can not transfer this student for the new Program.")
            Exit Sub
        End If
        ' The flags mark a change of centre, program, fee plan and batch, in that order.
        Dim valid1 As Object = False
        Dim valid2 As Object = False
        Dim valid4 As Object = False
        Dim valid5 As Object = False
        If cmbstudy.Text.ToString.Substring(cmbstudy.Text.ToString.Length - 2) <> Label45.Text Then valid1 = True
        If cmbprog.Text.ToString.Substring(cmbprog.Text.ToString.Length - 4) <> Label46.Text Then valid2 = True
        If Cmbplan.Text <> loldfeeplan.Text Then valid4 = True
        ' Batch names are compared without case and with outer spaces trimmed.
        If (UCase$(Trim$(cmbbatch.Text)) <> UCase$(Trim$(Label63.Text))) Then valid5 = True
        ' Column 18 holds the request's stage. One open row reports that stage and stops. No rows
        ' leads to a new request. Two or more rows match neither branch, so nothing happens.
        mastersql("Select * from ptransfers where enrollmentno='" & Replace(teno.Text, "'", "''") & "' and finalised=0 ", "pt1")
        ' A stage value outside 1 to 5 falls to the empty Else, and the method ends with no
        ' message.
        If dsMaster.Tables(0).Rows.Count = 1 Then
            If dsMaster.Tables(0).Rows(0)(18) = 1 Then
                MsgBox("Request already exists. Please ask your Centre Head to forward it for approval.")
                Exit Sub
            ElseIf dsMaster.Tables(0).Rows(0)(18) = 2 Then
                MsgBox("Request already forwarded for approval.")
                Exit Sub
            ElseIf dsMaster.Tables(0).Rows(0)(18) = 3 Then
                MsgBox("Request already approved.")
                Exit Sub
            ElseIf dsMaster.Tables(0).Rows(0)(18) = 4 Then
                MsgBox("Request already Denied by Centre Head.")
                Exit Sub
            ElseIf dsMaster.Tables(0).Rows(0)(18) = 5 Then
                MsgBox("Request already Denied by Head Office.")
                Exit Sub
            Else
            End If
        ElseIf dsMaster.Tables(0).Rows.Count = 0 Then
            ' A separate connection is opened with the CN2 string. Finally disposes it even if
            ' Fill or Update throws.
            Dim CN21 As OleDbConnection = New OleDbConnection
            CN21.ConnectionString = CN2

            CN21.Open()
            Try

            Dim ds21 As DataSet = New DataSet
            ' This select returns no rows here, because the check above found none. Its only use
            ' is to give the table schema for NewRow and the command builder.
            Dim da21 As OleDbDataAdapter = New OleDbDataAdapter("select * from ptransfers where enrollmentno='" & Replace(teno.Text, "'", "''") & "' and finalised=0", CN21)
            da21.Fill(ds21, "feedues")

            ' The command builder derives the INSERT that da21.Update runs from the adapter's
            ' select.
            Dim cb21 As OleDbCommandBuilder = New OleDbCommandBuilder(da21)

            ' Add the student's information to the DataSet. 
            Dim newrow1 As DataRow = ds21.Tables("feedues").NewRow
            newrow1(1) = teno.Text
            newrow1(2) = Trim(Label45.Text)
            newrow1(3) = cmbstudy.Text.ToString.Substring(cmbstudy.Text.ToString.Length - 2)
            newrow1(4) = Label46.Text
            newrow1(5) = cmbprog.Text.ToString.Substring(cmbprog.Text.ToString.Length - 4)
            newrow1(6) = loldfeeplan.Text  ''Fee Details Old
            newrow1(7) = Cmbplan.Text  ''Fee Details New
            newrow1(8) = Label63.Text  ''Batch Details Old
            newrow1(9) = cmbbatch.Text  'Batch Details New
            If Trim(treason.Text) <> "" Then newrow1(10) = Trim(treason.Text) 'Reason for Transfer
            If Trim(cmbmode.Text) <> "" Then newrow1(11) = Trim(cmbmode.Text) 'Manual or Online
            ' The timestamp is stored as text to the minute.
            newrow1(12) = Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm")
            ' The requester is stored in column 13, which Button12 compares when it cancels.
            newrow1(13) = Form1.regby.Text
            newrow1(14) = "W"
            ' A program change with the same fee plan goes straight to stage 2, "forwarded for
            ' approval". In all other cases column 18 is not set here.
            If valid4 = False And valid2 = True Then
                newrow1(18) = "2"
            Else
            End If
            ds21.Tables("feedues").Rows.Add(newrow1)
            da21.Update(ds21, "feedues")
            Finally
                CN21.Dispose()
            End Try

            ' The row is already saved at this point. Only the first true flag is reported,
            ' checked in the order centre, fee plan, batch, program.
            If valid1 = True Then
                MsgBox("Request raised for centre change.")
            ElseIf valid4 = True Then  'Fee Plan
                ' A fee plan change goes ahead only when the new centre code equals cccode.
                ' Otherwise the waiting row with valid '1' is deleted again.
                If cmbstudy.Text.ToString.Substring(cmbstudy.Text.ToString.Length - 2) <> cccode Then
                    MsgBox("Sorry! you can not work for this FEEPLAN.")
                    mastersql("Delete from ptransfers where enrollmentno='" & Replace(teno.Text, "'", "''") & "' and status = 'W' and valid = '1' and  finalised=0 ", "pt1")
                    Exit Sub
                Else
                    ' retry is False on this first pass, while Button6 sets it to True. This form
                    ' closes before feechange is shown.
                    feechange.retry = False
                    feechange.Label8.Text = teno.Text
                    feechange.Label2.Text = Cmbplan.Text
                    feechange.Label3.Text = cmbprog.Text.ToString.Substring(cmbprog.Text.ToString.Length - 4)
                    feechange.Label19.Text = cccode
                    Me.Close()
                    feechange.Show()
                End If
            ElseIf valid5 = True Then
                MsgBox("Request raised for batch transfer")
            ElseIf valid4 = False And valid2 = True Then
                MsgBox("Request raised for program transfer")
            Else
                MsgBox("Sorry! No change in Centre/Program/Batch. Can not Proceed.")
                ' With nothing changed, the waiting row with valid '1' is deleted so that no empty
                ' request stays open.
                mastersql("Delete from ptransfers where enrollmentno='" & Replace(teno.Text, "'", "''") & "' and  status = 'W' and valid = '1' and  finalised=0 ", "pt1")
                Exit Sub
            End If
        End If
    End Sub
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Button6 reopens feechange with retry True. It requires an enrolment number, a plan and a
        ' program of at least four characters, and it does not set Label19.
        If teno.Text <> "" And Cmbplan.Text <> "" And Len(cmbprog.Text) >= 4 Then
            feechange.retry = True
            feechange.Label8.Text = teno.Text
            feechange.Label2.Text = Cmbplan.Text
            feechange.Label3.Text = cmbprog.Text.ToString.Substring(cmbprog.Text.ToString.Length - 4)

            feechange.Show()
        End If
    End Sub

   
    Private Sub cmbbatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbatch.Click
        ' The list is cleared on every click. It is refilled only when a program is chosen, and
        ' only with batches from the latest year, which the subquery finds by exact centre and
        ' program match while the outer query uses LIKE.
        cmbbatch.Items.Clear()
        If Trim(cmbprog.Text) <> "" And Len(cmbprog.Text) >= 4 Then
            LoadTableServer("select distinct batchname from adminbatches where centrecode like '%" & Replace(cccode, "'", "''") & "%' and programcode like '%" & Replace(cmbprog.Text.ToString.Substring(cmbprog.Text.ToString.Length - 4), "'", "''") & "%' and years in (Select distinct Max(years) from adminbatches where centrecode = '" & Replace(cccode, "'", "''") & "' and programcode = '" & Replace(cmbprog.Text.ToString.Substring(cmbprog.Text.ToString.Length - 4), "'", "''") & "')", "studys", cmbbatch)
        Else

        End If
    End Sub

End Class
