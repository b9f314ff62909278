' This form records an additional payment against a 13-character enrollment number. Typing the
' number runs an access check through chkrights, blocks the form if the enrollment has payments
' without a receipt number, and then loads the student's details and fills the dropdowns. The
' amount and rate fields split a tax-inclusive amount into a due part and a tax part. Save writes
' a feedues row and then appends a payments row. The SQL helpers fill the shared datasets
' dsMaster, dsMaster1 and dsMaster2, and the code reads each one right after the call that fills
' it, so a later call replaces what an earlier one loaded.
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Imaging
Imports System.Data.OleDb

Public Class additional

    Private Sub insstat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insstat.TextChanged

    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub groupbox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupbox2.Enter

    End Sub
    ''' <summary>
    ''' Grants access in three stages. Characters five and six of the trimmed number are taken as
    ''' the centre code, and the first four as the program code. The first match returns True: the
    ''' centre code, or column 10 or 11 of the enrollment row, equals DEFAULTRCCODE; controlcentres
    ''' contains the centre code or column 11, contains "%", or is "*"; or column 6 contains the
    ''' first five characters of regby. If none match, the user's MCE security row must match the
    ''' centre in column 2 and the program in column 3.
    ''' </summary>
    Function chkrights(ByVal eno As Object) As Object
        Dim staff As Object = "" : Dim teno As Object = "" : Dim ct As Object = 0
        Dim rights As Object = False : Dim pc As Object = False
        mastersql("Select * from enrollments where enrollmentno= '" & Replace(eno, "'", "''") & "'", "enrollments")
        If dsMaster.Tables(0).Rows.Count > 0 Then
            ' Substring(4, 2) needs at least six characters after trimming. The only caller passes
            ' a 13-character number.
            If Trim(eno).Substring(4, 2) = DEFAULTRCCODE Then
                Return True
            ElseIf dsMaster.Tables(0).Rows(0)(10) = DEFAULTRCCODE Then
                Return True
            ElseIf dsMaster.Tables(0).Rows(0)(11) = DEFAULTRCCODE Then
                Return True
            ElseIf InStr(LoginForm1.controlcentres, Trim(eno).Substring(4, 2)) > 0 Then
                Return True
            ElseIf InStr(LoginForm1.controlcentres, dsMaster.Tables(0).Rows(0)(11).ToString) > 0 Then
                Return True
            ElseIf InStr(LoginForm1.controlcentres, "%") > 0 Then
                Return True
            ElseIf LoginForm1.controlcentres = "*" Then
                Return True
            ElseIf InStr(dsMaster.Tables(0).Rows(0)(6), Form1.regby.Text.Substring(0, 5)) > 0 Then
                Return True
            Else
                mastersql1("select * from security where userid='" & Replace(Form1.regby.Text.Substring(0, 5), "'", "''") & "' and rights= 'MCE'", "security")
                If dsMaster1.Tables(0).Rows.Count > 0 Then
                    staff = dsMaster1.Tables(0).Rows(0)(2).ToString
                    ' Trimming trailing commas and then adding one makes each entry end in a
                    ' comma, so the loop also handles the last one. For example, "A1,B*" becomes
                    ' "A1,B*,".
                    staff = staff.ToString.TrimEnd(",")
                    staff = staff & ","
                    If InStr(dsMaster1.Tables(0).Rows(0)(2).ToString, Trim(eno).Substring(4, 2)) > 0 Or dsMaster1.Tables(0).Rows(0)(2).ToString = "*" Then
                        rights = True
                    ElseIf InStr(staff, "*") > 0 Or InStr(staff, ",") > 0 Then
                        ' "*" is turned into the SQL LIKE wildcard, so an entry "B*" matches every
                        ' study centre code starting with B.
                        staff = Replace(staff, "*", "%")
                        Do While InStr(staff, ",") > 0
                            ' teno here is the local variable declared above, not the form's
                            ' enrollment textbox.
                            teno = Mid(staff, 1, InStr(staff, ",") - 1)
                            ' This query replaces the enrollment row held in dsMaster, which is
                            ' not read again after this point.
                            mastersql("select studycentrecode from studycentres where studycentrecode like '" & Replace(teno, "'", "''") & "'", "programs")
                            For ct = 0 To dsMaster.Tables(0).Rows.Count - 1
                                ' InStr tests containment, not equality, so a returned code that
                                ' contains the two centre characters also counts as a match.
                                If InStr(dsMaster.Tables(0).Rows(ct)(0).ToString, Trim(eno).Substring(4, 2)) > 0 Then
                                    rights = True
                                End If
                            Next
                            ' Removes only the first occurrence of the leading entry and its
                            ' comma. For example, "A1,B%," becomes "B%," and then "", which ends
                            ' the loop.
                            staff = Replace(staff, Mid(staff, 1, InStr(staff, ",")), "", 1, 1)
                        Loop
                    End If
                End If
                ' The program check runs only after the centre check passed. It reads column 3 of
                ' the same MCE security row.
                If rights = True Then
                    Dim staff1 As Object = "" : Dim teno1 As Object = ""
                    mastersql1("select * from security where userid='" & Replace(Form1.regby.Text.Substring(0, 5), "'", "''") & "' and rights= 'MCE'", "security")
                    If dsMaster1.Tables(0).Rows.Count > 0 Then
                        staff1 = dsMaster1.Tables(0).Rows(0)(3).ToString
                        staff1 = staff1.ToString.TrimEnd(",")
                        staff1 = staff1 & ","
                        If InStr(dsMaster1.Tables(0).Rows(0)(3).ToString, Trim(eno).Substring(0, 4)) > 0 Or dsMaster1.Tables(0).Rows(0)(3).ToString = "*" Then
                            pc = True
                        ElseIf InStr(staff1, "*") > 0 Or InStr(staff1, ",") > 0 Then
                            staff1 = Replace(staff1, "*", "%")
                            Do While InStr(staff1, ",") > 0
                                MsgBox(staff1)
                                teno = Mid(staff1, 1, InStr(staff1, ",") - 1)
                                mastersql1("select programcode from programs where programcode like '" & Replace(teno, "'", "''") & "'", "programs")
                                For ct = 0 To dsMaster1.Tables(0).Rows.Count - 1
                                    If InStr(dsMaster1.Tables(0).Rows(ct)(0).ToString, Trim(eno).Substring(0, 4)) > 0 Then
                                        pc = True
                                    End If
                                Next
                                staff1 = Replace(staff1, Mid(staff1, 1, InStr(staff1, ",")), "", 1, 1)
                            Loop
                        End If
                    End If
                    ' Access is granted only when both the centre and the program matched.
                    If rights = True And pc = True Then
                        Return True
                    Else : Return False
                    End If
                Else : Return False
                End If
            End If
        Else : MsgBox("Enrollment number not found.") : Return False
        End If
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub instax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles instax.TextChanged

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    Private Sub insdue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insdue.TextChanged

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click

    End Sub

    ''' <summary>
    ''' The amount is treated as including tax at stt percent. For example, 1180 at 18 gives due
    ''' Round(1180 / 1.18) = 1000 and tax Round(0.18 × 1000) = 180. Tax is taken from the rounded
    ''' due, so due plus tax can differ from the amount by one. Math.Round rounds halves to even.
    ''' For Service Tax Settlement the whole amount is tax and the due is 0.
    ''' </summary>
    Private Sub stt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stt.TextChanged
        If pfor.Text = "Service Tax Settlement" Then
            instax.Text = Math.Round(Val(insamt.Text), 0)
            insdue.Text = 0
        Else
            insdue.Text = Math.Round(Val(insamt.Text) * (1 / (1 + Val(stt.Text) / 100)), 0)
            instax.Text = Math.Round((Val(stt.Text) / 100) * Val(insdue.Text), 0)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same formula as stt_TextChanged, so editing either the amount or the rate
    ''' recomputes due and tax.
    ''' </summary>
    Private Sub insamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insamt.TextChanged
        If pfor.Text = "Service Tax Settlement" Then
            instax.Text = Math.Round(Val(insamt.Text), 0)
            insdue.Text = 0
        Else
            insdue.Text = Math.Round(Val(insamt.Text) * (1 / (1 + Val(stt.Text) / 100)), 0)
            instax.Text = Math.Round((Val(stt.Text) / 100) * Val(insdue.Text), 0)
        End If
    End Sub

    Private Sub additional_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' insertdue and savehpay read dated.Text, so this custom format is the text they parse and
        ' store.
        dated.Value = Today : dated.CustomFormat = "dd MMM yyyy" : dated.Format = DateTimePickerFormat.Custom
    End Sub

    ''' <summary>
    ''' Clears accname first so names from an earlier category do not remain. It then loads the
    ''' account names for the chosen category, comparing in upper case on both sides. A blank
    ''' category leaves accname empty.
    ''' </summary>
    Private Sub acccat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles acccat.LostFocus
        accname.Items.Clear()
        If Trim(acccat.Text) <> "" Then
            LoadTableServer("select distinct accnicname from accounts where upper(acccat)='" & UCase(Replace(acccat.Text, "'", "''")) & "'", "accounts", accname)
            accname.Enabled = True
        Else
        End If
    End Sub

    Private Sub acccat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles acccat.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ' Save and Print: the due of the additional payment, then its payment row.
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' insertdue catches its own errors and shows a message, so savehpay still runs when the
        ' due insert fails.
        insertdue()
        savehpay()
    End Sub


    ''' <summary>
    ''' Fills the enrollment's existing payments rows only so the adapter has the table schema. The
    ''' command builder can then generate the INSERT that Update runs for the single new row.
    ''' Columns are assigned by position, so a change in the table's column order would put values
    ''' in the wrong fields. Exceptions reach the click handler, but Finally always disposes the
    ''' adapter and the connection.
    ''' </summary>
    Sub savehpay()
        Dim oCB As OleDbCommandBuilder
        Dim oDB As OleDb.OleDbConnection
        oDB = New OleDb.OleDbConnection
        Dim dMaster As OleDb.OleDbDataAdapter = Nothing
        Try
        oDB.ConnectionString = CN2
        oDB.Open()
        Dim fset As New DataSet
        dMaster = New OleDb.OleDbDataAdapter("select * from payments where enrollmentno='" & Replace(Trim(teno.Text), "'", "''") & "'", oDB)
        dMaster.Fill(fset, "hpayments")
        ' The builder must be attached before Update, or the adapter has no insert command for the
        ' added row.
        oCB = New OleDbCommandBuilder(dMaster)
        Dim datarow As DataRow
        datarow = fset.Tables("hpayments").NewRow
        datarow(0) = insid.Text
        datarow(1) = Trim(teno.Text)
        datarow(2) = receipt.Text
        datarow(3) = insmode.Text
        datarow(4) = insno.Text
        datarow(5) = dated.Text
        datarow(6) = drawn.Text
        ' Val returns 0 for empty or non-numeric text, so blank amount fields are stored as zero.
        datarow(7) = Val(insamt.Text)
        datarow(8) = Val(insdue.Text)
        datarow(9) = Val(instax.Text)
        datarow(10) = clearing.Text
        datarow(11) = acccat.Text
        datarow(12) = accname.Text
        datarow(13) = insstat.Text
        datarow(17) = eby.Text
        datarow(19) = datarow(19) & "-" & pfor.Text
        datarow(21) = tpc.Text
        If TRANSFERM = 1 Then
            datarow(22) = tcc.Text
        Else
            datarow(22) = tcc.Text
        End If
        ' Records when the entry was made, separately from the payment date in column 5.
        datarow(29) = Now()
        fset.Tables("hpayments").Rows.Add(datarow)
        dMaster.Update(fset, "hpayments")
        Finally
            If dMaster IsNot Nothing Then dMaster.Dispose()
            oDB.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the due under fee head 'AD', with a scholarship type of "Additional -" followed by
    ''' the payment head. It uses the tax-exclusive due and the rate; numbers are inlined unquoted
    ''' through Val and text has its quotes doubled. The picker's "dd MMM yyyy" text is converted to
    ''' yyyy-MM-dd. Any failure shows one message and is otherwise swallowed.
    ''' </summary>
    Private Sub insertdue()
        Try
            tempsql("Insert into feedues(eno,scholtype,feehead,amt,st,duedate,mode,feecategory) values('" & Replace(Trim(teno.Text), "'", "''") & "','Additional -" & Replace(pfor.Text, "'", "''") & "','AD'," & Val(Trim(insdue.Text)) & "," & Val(Trim(stt.Text)) & ",'" & Convert.ToDateTime(dated.Text).ToString("yyyy-MM-dd") & "','" & Replace(insmode.Text, "'", "''") & "','" & Replace(acccat.Text, "'", "''") & "')", "bv")
        Catch ex As Exception
            MsgBox("Error in inserting feedues.")
        End Try
    End Sub
    ''' <summary>
    ''' Fires on every keystroke, so the queries run only once the trimmed number reaches 13
    ''' characters. The order matters: rights first, then pending receipts, then the detail load.
    ''' </summary>
    Private Sub teno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teno.TextChanged
        dated.Value = Today
        If Trim(teno.Text).Length = 13 Then
            If chkrights(teno.Text) = False Then
                MsgBox("Sorry! you can not edit this Enrollment number.")
                Exit Sub
            End If
            ' Payments with a null or empty receipt number are collections still open, and an
            ' additional payment is refused until they are finalised.
            tempsql("Select * from payments where enrollmentno='" & Replace(Trim(teno.Text), "'", "''") & "' and (receiptno is null or receiptno='')", "xd")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                MsgBox("Finalise the collection first and then try Additional payment.")
                Exit Sub
            End If
            ' Fills the display fields by column position, skipping nulls so the earlier text
            ' stays. tpc and tcc are later saved into payment columns 21 and 22. If there is no
            ' row, the group box and dropdowns are left unchanged.
            tempsql("Select * from eexportqq where enrollmentno='" & Replace(Trim(teno.Text), "'", "''") & "'", "erq")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(33)) Then tcname.Text = dsMaster2.Tables(0).Rows(0)(33).ToString
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(34)) Then tfname.Text = dsMaster2.Tables(0).Rows(0)(34).ToString
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(21)) Then tadbatch.Text = dsMaster2.Tables(0).Rows(0)(21).ToString
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(22)) Then tstbatch.Text = dsMaster2.Tables(0).Rows(0)(22).ToString
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(10)) Then tpc.Text = dsMaster2.Tables(0).Rows(0)(10).ToString
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(11)) Then tcc.Text = dsMaster2.Tables(0).Rows(0)(11).ToString

                groupbox2.Enabled = True
                ' eby, taken from the main form's regby field, is what savehpay stores in column
                ' 17.
                eby.Text = Form1.regby.Text : cc.Text = Form1.RegCentreCode.Text
                LoadTableServer("Select distinct bankname from banks", "banks", drawn)
                LoadTableServer("Select distinct heads from paymentfor", "pfor", pfor)
                LoadTableServer("Select distinct feecategory from feedetails", "feedet", acccat)
                acccat.Enabled = True
                ' Setting Text does not raise LostFocus, so accname is loaded only when the
                ' category box loses focus.
                If acccat.Items.Count > 0 Then acccat.Text = acccat.Items(0)
            End If
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

    End Sub

    Private Sub acccat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles acccat.TextChanged

    End Sub

    Private Sub additional_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Delegates background painting to formback on every repaint.
        formback(Me, e)
    End Sub

    Private Sub Label57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label57.Click

    End Sub

    Private Sub Button21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Due and tax are never typed by hand. For Service Tax Settlement the rate is fixed at 0,
    ''' which recomputes the split through stt_TextChanged if the text changed, and the category is
    ''' forced to "Course Fee". Otherwise only the rate stays editable.
    ''' </summary>
    Private Sub pfor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pfor.LostFocus
        If pfor.Text = "Service Tax Settlement" Then
            stt.Text = 0
            stt.Enabled = False : insdue.Enabled = False : instax.Enabled = False
            acccat.Text = "Course Fee"
        Else
            stt.Enabled = True
            insdue.Enabled = False : instax.Enabled = False
        End If
    End Sub

    Private Sub pfor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pfor.SelectedIndexChanged

    End Sub

    Private Sub accname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles accname.SelectedIndexChanged

    End Sub

    Private Sub drawn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles drawn.SelectedIndexChanged

    End Sub

    Private Sub TextBox45_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox45.TextChanged

    End Sub
End Class
