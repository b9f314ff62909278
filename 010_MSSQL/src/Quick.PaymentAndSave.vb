' Handles the fee and registration-number step of a test registration form, and reprints of
' hall-ticket images. Entering TabPage4 turns the chosen program, test centre and study centre
' names into codes. It checks the PC date against SERVERDATE1 and then fills the fee, deposit and
' schedule details, from the server or, after confirmation, from the local schedule. save_Click
' relies on the form fields pc, tcc, td, td1 and rc that this tab sets, so the tab must be entered
' first. It then bumps the schedule's sequence inside a SQL transaction to build the number in
' txtRENO. Button4_Click and Button3_Click stamp a translucent label onto a saved ticket image and
' print the stamped copy through GraphicPrint.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports mshtml
Imports System.Environment
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class Quick
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves codes, checks dates, then loads schedule values into the tab's fields; if any check
    ''' fails, the fields keep their previous contents.
    ''' </summary>
    Private Sub TabPage4_Enter(sender As Object, e As EventArgs) Handles TabPage4.Enter
        Dim ss As DateTime
        Dim r As Object
        ' Names are looked up by their visible text, and single quotes are doubled so a name
        ' containing an apostrophe cannot end the SQL string literal early.
        pc = AssignTableServer("select ProgramCode from Programs where ProgramName= '" & Replace(Trim(CmbProgram.Text), "'", "''") & "'", "Programsf")
        tcc = AssignTableServer("Select testcentrecode from TestCentres where TestCentreName='" & Replace(Trim(CmbTestCentre.Text), "'", "''") & "'", "TestCentres")
        scc = AssignTableServer("Select studycentrecode from StudyCentres where StudyCentreName='" & Replace(Trim(CmbStudyCentre.Text), "'", "''") & "'", "StudyCentres")
        ' With no test date chosen, today is used for the comparisons below, but td is left with
        ' whatever value it already had.
        If Trim(CmbTestDate.Text) <> "" Then
            ss = Convert.ToDateTime(CmbTestDate.Text)
            ' In ToString, "/" is the culture's date separator, so a culture using "-" yields
            ' dd-MM-yyyy; the Replace below turns that back into dd/MM/yyyy, which is the text SQL
            ' style 103 produces for the testdate comparisons.
            r = ss.ToString("dd/MM/yyyy")
            td = Convert.ToDateTime(CmbTestDate.Text)
        Else
            ss = Now()
            r = ss.ToString("dd/MM/yyyy")
        End If
        td1 = Replace(r, "-", "/")
        ' rc starts as the default registration centre and is changed only on the server path; it
        ' becomes part of the registration number built in save_Click.
        rc = DEFAULTRCCODE
        ' Dates are compared as dd/MM/yyyy text, so any day difference between this PC and the
        ' server blocks the whole tab.
        If Format(Today, "dd/MM/yyyy") <> Format(SERVERDATE1, "dd/MM/yyyy") Then
            MsgBox("Please check your system date.")
        Else
            ' Only the date parts are compared, so a test on the server's current day is still
            ' allowed; only earlier days are refused.
            If CDate(SERVERDATE1).Date > ss.Date Then
                MsgBox("Sorry,You can not register for a test which is already over.")
            Else
                ' The code treats a result of "NO" as meaning the server schedule is not
                ' available, and switches to local lookups only after the user agrees.
                cd = AssignTableServer("Select cautiondep from schedules where ProgramCode='" + pc + "' and TestCentreCode='" & tcc & "' and convert(varchar(10),testdate,103) = '" & td1.ToString + "'", "Schedules")
                If UCase(cd) = "NO" Then
                    MsgBox("Schedule may not be available in Server or the Connection could not be establised to the central server")
                    ' The default answer is "NO"; only YES or Y, in any case and with spaces
                    ' trimmed, lets registration continue locally.
                    Dim decision = InputBox("Do you want to continue with Local Registration", "Continue Local Registration", "NO")
                    If UCase(Trim(decision)) <> "YES" And UCase(Trim(decision)) <> "Y" Then
                        Exit Sub
                    End If
                    ' On this path cd still holds "NO", so Val gives 0 and the caution control is
                    ' always disabled here.
                    cd = Val(cd)
                    If cd = 0 Then
                        caution.Enabled = False
                    End If

                    ' Local lookups also filter on RegistrationCentre = DEFAULTRCCODE, whereas the
                    ' server queries below match on program, centre and date only.
                    tf = Val(AssignTableClient("Select testfee from schedules where ProgramCode='" + pc + "' and TestCentreCode='" + tcc + "' and RegistrationCentre = '" & DEFAULTRCCODE & "' and convert(varchar(10),testdate,103) = '" & td1.ToString + "'", "Schedules"))
                    ac = AssignTableClient("Select acname from schedules where ProgramCode='" + pc + "' and TestCentreCode='" + tcc + "' and RegistrationCentre = '" & DEFAULTRCCODE & "' and convert(varchar(10),testdate,103) = '" & td1 & "'", "Schedules")
                    plan = AssignTableClient("Select plancode from schedules where ProgramCode='" + pc + "' and TestCentreCode='" + tcc + "' and RegistrationCentre = '" & DEFAULTRCCODE & "' and convert(varchar(10),testdate,103) = '" & td1 & "'", "Schedules")
                    testtype = AssignTableClient("Select typeoftest from schedules where ProgramCode='" + pc + "' and TestCentreCode='" + tcc + "' and RegistrationCentre = '" & DEFAULTRCCODE & "' and convert(varchar(10),testdate,103) = '" & td1 & "'", "Schedules")
                Else
                    cd = Val(cd)
                    If cd = 0 Then
                        caution.Enabled = False
                    End If
                    ' Server path: the same four values come from the central schedule, rc is
                    ' fixed to "04", and the registering user is copied from Form1.
                    tf = Val(AssignTableServer("Select testfee from schedules where ProgramCode='" + pc + "' and TestCentreCode='" + tcc + "' and convert(varchar(10),testdate,103) = '" & td1 & "'", "Schedules"))
                    ac = AssignTableServer("Select acname from schedules where ProgramCode='" + pc + "' and TestCentreCode='" + tcc + "' and convert(varchar(10),testdate,103) = '" & td1 & "'", "Schedules")
                    plan = AssignTableServer("Select plancode from schedules where ProgramCode='" + pc + "' and TestCentreCode='" + tcc + "' and convert(varchar(10),testdate,103) = '" & td1 & "'", "Schedules")
                    testtype = AssignTableServer("Select typeoftest from schedules where ProgramCode='" + pc + "' and TestCentreCode='" + tcc + "' and convert(varchar(10),testdate,103) = '" & td1 & "'", "Schedules")
                    rc = "04"
                    txtREGBY.Text = Form1.regby.Text
                End If
                ' If checkingtabs(4) fails, the lookups above have already run and updated the
                ' shared fields, but nothing is shown.
                If checkingtabs(4) = False Then Exit Sub
                txtFee.Text = tf
                txtCD.Text = cd
                txtRD.Text = Format(Now, "dd-MMM-yy HH:mm").ToString
                txtACN.Text = ac
                txtTP.Text = plan
                txtTYPE.Text = testtype
                ' Expected amount is fee plus deposit, for example tf 500 and cd 100 give " 600",
                ' since Str adds a leading space for positive numbers; save_Click compares these
                ' with Val, which ignores that space.
                txtAmt.Text = Str(tf + cd)
                txtSTR.Text = "10.3"
                txtINSDT.Value = Today()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows help text and the registration centre, then fills the class and board lists only when
    ''' checkingtabs(2) passes.
    ''' </summary>
    Private Sub TabPage1_Enter(sender As Object, e As EventArgs) Handles TabPage1.Enter
        help1.Text = "This is STEP 1, You have to complete atleast STEP 2 and STEP 3 to take HALL TICKET Printout. But We request you to fill as much as possible data."
        RegCentre.Text = Form1.RegCentre.Text
        If checkingtabs(2) = False Then Exit Sub
        LoadTableClient("Select class from Classes", "Class", CmbClass)

        LoadTableClient("Select board from Boards", "Boards", CmbBoard)

        CmbClass.Focus()
    End Sub

    Private Sub TabPage1_GotFocus(sender As Object, e As EventArgs) Handles TabPage1.GotFocus
    End Sub

    ''' <summary>
    ''' Records 99 when leaving the first tab with no test date chosen and 0 otherwise.
    ''' </summary>
    Private Sub TabPage1_Leave(sender As Object, e As EventArgs) Handles TabPage1.Leave
        If Trim(CmbTestDate.Text) = "" Then
            ErrorNUM = 99
        Else
            ErrorNUM = 00
        End If
    End Sub

    ''' <summary>
    ''' Three outcomes: a matching amount with a collection mode issues a number; a mismatch asks
    ''' for confirmation and a reason first; a matching amount with no mode only shows a prompt.
    ''' </summary>
    Private Sub save_Click(sender As Object, e As EventArgs) Handles save.Click
        REMARK = ""
        ' Save stays disabled during the attempt and is re-enabled on every early exit or failure,
        ' so one click cannot start two numberings.
        save.Enabled = False
        ' The mode check belongs to this branch only: a mismatched amount goes to the ElseIf below
        ' even when no mode has been chosen.
        If Val(txtAmt.Text) = Val(txtFee.Text) + Val(txtCD.Text) And Not CmbMode.Text = "" Then
' Loops back while BSYREG is set and claims the flag once it is clear; the outer Finally clears it
' again on every exit.
Again1:     If BSYREG = True Then GoTo Again1
            If BSYREG = False Then
                BSYREG = True
                Try
                ' tempsql leaves its result in dsMaster2; a restrict1 value of "ENM" (any case)
                ' means an enrollment number must be typed before a number is issued.
                tempsql("Select restrict1 from schedules where ProgramCode='" & pc & "' and TestCentreCode='" & tcc & "'and convert(varchar(10),testdate,103) = '" & td1 & "'", "ss")
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0)(0)) Then
                    If UCase(dsMaster2.Tables(0).Rows(0)(0)) = "ENM" Then
                        If Trim(enotext.Text) = "" Then
                            MsgBox("Enrollment number is mandatory to register for this Program.")
                            txtRENO.Text = ""
                            BSYREG = False
                            save.Enabled = True
                            Exit Sub
                        End If
                    End If
                End If


                ' Reading and writing the sequence share one transaction on a new CN3 connection,
                ' so the value read and the incremented value written are committed together.
                Dim cn5 As New SqlConnection
                cn5.ConnectionString = CN3
                cn5.Open()
                Dim cmd5 As SqlCommand = cn5.CreateCommand
                Dim mytrans As SqlTransaction
                mytrans = cn5.BeginTransaction("updatesequence")
                Try
                    Dim reader5 As SqlDataReader
                    Dim STRING1 = ""
                    cmd5.Connection = cn5
                    cmd5.Transaction = mytrans
                    cmd5.CommandText = "Select sequence from schedules where ProgramCode=@pc and TestCentreCode=@tcc and convert(varchar(10),testdate,103) = @td1"
                    cmd5.Parameters.AddWithValue("@pc", If(pc, ""))
                    cmd5.Parameters.AddWithValue("@tcc", If(tcc, ""))
                    cmd5.Parameters.AddWithValue("@td1", If(td1, ""))
                    reader5 = cmd5.ExecuteReader()
                    ' If several schedule rows match, the last one read sets sq; if none match, sq
                    ' keeps its earlier value.
                    While reader5.Read()
                        sq = reader5.GetValue(0)
                    End While
                    reader5.Close()
                    Dim regDate As Date = Convert.ToDateTime(CmbTestDate.Text)
                    ' Number = pc, rc, tcc, the test date as ddMMyy, and sq+1 padded to four
                    ' digits. Example: sq 41 gives "000042", and its last four characters are
                    ' "0042". Past 9999 only the last four digits remain, so 12345 gives "2345".
                    txtRENO.Text = Trim(pc) & Trim(rc) & Trim(tcc) & Format(regDate, "ddMMyy") & ("0000" & Trim(Str(sq + 1))).Substring(("0000" & Trim(Str(sq + 1))).Length - 4, 4)
                    cmd5.CommandText = "update schedules set sequence=@seq where ProgramCode=@pc and TestCentreCode=@tcc and convert(varchar(10),testdate,103) = @td1"
                    ' The command is reused, so @pc, @tcc and @td1 from the select still apply and
                    ' only @seq is added for the update.
                    cmd5.Parameters.AddWithValue("@seq", sq + 1)
                    cmd5.ExecuteNonQuery()
                    mytrans.Commit()

                Catch ex As Exception
                    MsgBox("Error in updating the sequence.")
                    txtRENO.Text = ""
                    BSYREG = False
                    mytrans.Rollback("updatesequence")
                    save.Enabled = True
                    Exit Sub
                Finally
                    ' The connection is disposed on both the commit and the rollback path.
                    cn5.Dispose()
                End Try
                BSYREG = False
                ' These two buttons are enabled only after a registration number has been
                ' committed.
                Button10.Enabled = True
                Button11.Enabled = True
                Catch
                    save.Enabled = True
                    Throw
                Finally
                    BSYREG = False
                End Try
            End If
        ElseIf Not (Val(txtAmt.Text) = Val(txtFee.Text) + Val(txtCD.Text)) Then
            Dim decision = MsgBox("Total Amount Collected is not Matching. Do you want to continue?", MsgBoxStyle.YesNo, "Fee Collected Not Matching")
            ' The MsgBox result is turned into text by UCase and then compared with vbYes, so only
            ' a Yes answer goes on to ask for a reason.
            If UCase(Trim(decision)) = vbYes Then
                Dim dec2 = InputBox("Please Enter the Reason for this mismatch.", "Reason for fee difference", "")
                ' A reason made only of spaces counts as empty. A valid reason is kept in REMARK,
                ' and the fee field is overwritten with the collected amount, so the two fields
                ' match afterwards.
                If UCase(Trim(dec2)) <> "" Then

                    REMARK = dec2
                    txtFee.Text = Val(txtAmt.Text)

' Same busy flag and sequence transaction as the matching-amount path, but without the
' enrollment-number check.
Again3:             If BSYREG = True Then GoTo Again3
                    If BSYREG = False Then
                        BSYREG = True
                        Try
                        Dim cn5 As New SqlConnection
                        cn5.ConnectionString = CN3
                        cn5.Open()
                        Dim cmd5 As SqlCommand = cn5.CreateCommand
                        Dim mytrans As SqlTransaction
                        mytrans = cn5.BeginTransaction("updatesequence")
                        Try
                            Dim reader5 As SqlDataReader
                            cmd5.Connection = cn5
                            cmd5.Transaction = mytrans
                            cmd5.CommandText = "Select sequence from schedules where ProgramCode=@pc and TestCentreCode=@tcc and convert(varchar(10),testdate,103) = @td1"
                            cmd5.Parameters.AddWithValue("@pc", If(pc, ""))
                            cmd5.Parameters.AddWithValue("@tcc", If(tcc, ""))
                            cmd5.Parameters.AddWithValue("@td1", If(td1, ""))
                            reader5 = cmd5.ExecuteReader()
                            While reader5.Read()
                                sq = reader5.GetValue(0)
                            End While
                            reader5.Close()
                            ' Unlike the matching-amount path, the date part comes from td, set
                            ' when TabPage4 was entered, rather than re-parsing CmbTestDate.
                            txtRENO.Text = Trim(pc) & Trim(rc) & Trim(tcc) & Format(td, "ddMMyy") & ("0000" & Trim(Str(sq + 1))).Substring(("0000" & Trim(Str(sq + 1))).Length - 4, 4)
                            cmd5.CommandText = "update schedules set sequence=@seq where ProgramCode=@pc and TestCentreCode=@tcc and convert(varchar(10),testdate,103) = @td1"
                            cmd5.Parameters.AddWithValue("@seq", sq + 1)
                            cmd5.ExecuteNonQuery()
                            mytrans.Commit()

                        Catch ex As Exception
                            MsgBox("Error in updating the sequence.")
                            txtRENO.Text = ""
                            BSYREG = False
                            mytrans.Rollback("updatesequence")
                            save.Enabled = True
                            Exit Sub
                        Finally
                            cn5.Dispose()
                        End Try
                        BSYREG = False
                        Button10.Enabled = True
                        Button11.Enabled = True
                        Catch
                            save.Enabled = True
                            Throw
                        Finally
                            BSYREG = False
                        End Try
                    End If
                Else
                    MsgBox("Please enter a valid reason")
                    save.Enabled = True
                End If
            Else
                ' Answering No just re-enables save, with no number issued.
                save.Enabled = True
                Exit Sub
            End If
        Else
            MsgBox("Please Enter The Mode of Collection")
            save.Enabled = True
        End If


    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PrintPreviewControl1_Click(sender As Object, e As EventArgs) Handles PrintPreviewControl1.Click
    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click
    End Sub

    Private Sub TabPage5_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' When checkingtabs(3) passes, the same board list is loaded into eight combo boxes, each
    ''' under its own table name so their data stay separate.
    ''' </summary>
    Private Sub TabPage3_Enter(sender As Object, e As EventArgs) Handles TabPage3.Enter
        If checkingtabs(3) = False Then Exit Sub
        LoadTableServer("Select board from boards", "b5", board5)
        LoadTableServer("Select board from boards", "b6", board6)
        LoadTableServer("Select board from boards", "b7", board7)
        LoadTableServer("Select board from boards", "b8", board8)
        LoadTableServer("Select board from boards", "b9", board9)
        LoadTableServer("Select board from boards", "b10", board10)
        LoadTableServer("Select board from boards", "b11", board11)
        LoadTableServer("Select board from boards", "b12", board12)
    End Sub

    Private Sub TabPage3_GotFocus(sender As Object, e As EventArgs) Handles TabPage3.GotFocus
    End Sub

    ''' <summary>
    ''' The print preview is hidden whenever this tab loses focus.
    ''' </summary>
    Private Sub TabPage3_LostFocus(sender As Object, e As EventArgs) Handles TabPage3.LostFocus
        PrintPreviewControl1.Visible = False
    End Sub

    Private Sub TabPage5_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub

#Region "RePrint"
    ''' <summary>
    ''' Prints a copy marked DUPLICATE. InputBox returns an empty string on Cancel, so nothing
    ''' happens then. The source image is App_Path plus the number plus ".jpg".
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim decision As Object
        decision = InputBox("Enter Registration Number to reprint the Hallticket", "Re Print").ToString
        If Not Trim(decision) = "" Then
            txtRENO.Text = decision
            Dim printDoc As New PrintDocument

            ' GraphicPrint draws each page; filetoprint is assigned below before Print() is
            ' called.
            AddHandler printDoc.PrintPage, AddressOf GraphicPrint
            ' Set the document to print to.
            Form1.PrintDialog1.Document = printDoc

            If Form1.PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            Else
                ' Print the document.
                Dim overlber As System.Drawing.Color
                ' Alpha 100 of 255 makes the blue label translucent, so the ticket stays readable
                ' underneath it.
                overlber = Color.FromArgb(100, 0, 0, 255)
                Dim im As Point = New Point(10, 400)
                Dim m As System.Drawing.Image
                m = Image.FromFile(App_Path().ToString + txtRENO.Text + ".jpg")
                Dim vbColor As SolidBrush = New SolidBrush(overlber)
                Dim s As New System.Drawing.Size
                s.Height = m.Height
                s.Width = m.Width
                ' Drawing happens on a new bitmap copy, and the loaded image is disposed at once,
                ' releasing the file that Image.FromFile holds open.
                Dim B As Bitmap = New Bitmap(m, s)
                m.Dispose()
                Dim G As Graphics = Graphics.FromImage(B)

                Dim alphabet As Font = New Font("Verdana", 24, FontStyle.Bold, GraphicsUnit.Pixel)
                Dim rec As RectangleF
                Dim rec2 As RectangleF
                Dim V, W, X, Y, z As Single
                ' The label is drawn twice, in 300 by 50 pixel boxes at (165, 160) and (60, 900),
                ' in 24-pixel bold Verdana.
                z = 165 : W = 160 : X = 300 : Y = 50
                rec = New RectangleF(z, W, X, Y)
                G.DrawString("D U P L I C A T E", alphabet, vbColor, rec)

                V = 60 : W = 900 : X = 300 : Y = 50
                rec2 = New RectangleF(V, W, X, Y)
                G.DrawString("D U P L I C A T E", alphabet, vbColor, rec2)
                ' The stamped image is saved under the number with a "D" suffix, leaving the
                ' unstamped file untouched.
                B.Save(App_Path().ToString + txtRENO.Text & "D" + ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                G.Dispose()
                B.Dispose()
                filetoprint = App_Path().ToString + txtRENO.Text & "D" + ".jpg"
                printDoc.Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as Button4_Click, but the text is "R E   P R I N T" and the stamped image gets an "R"
    ''' suffix.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)

        Dim decision As Object
        decision = InputBox("Enter Registration Number to reprint the Hallticket", "Re Print").ToString
        If Not Trim(decision) = "" Then
            txtRENO.Text = decision
            Dim printDoc As New PrintDocument

            AddHandler printDoc.PrintPage, AddressOf GraphicPrint
            ' Set the document to print to.
            Form1.PrintDialog1.Document = printDoc

            If Form1.PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            Else
                ' Print the document.
                Dim overlber As System.Drawing.Color
                overlber = Color.FromArgb(100, 0, 0, 255)
                Dim im As Point = New Point(10, 400)
                Dim m As System.Drawing.Image
                m = Image.FromFile(App_Path().ToString + txtRENO.Text + ".jpg")
                Dim vbColor As SolidBrush = New SolidBrush(overlber)
                Dim s As New System.Drawing.Size
                s.Height = m.Height
                s.Width = m.Width
                Dim B As Bitmap = New Bitmap(m, s)
                m.Dispose()
                Dim G As Graphics = Graphics.FromImage(B)

                Dim alphabet As Font = New Font("Verdana", 24, FontStyle.Bold, GraphicsUnit.Pixel)
                Dim rec As RectangleF
                Dim rec2 As RectangleF
                Dim V, W, X, Y, z As Single
                z = 165 : W = 160 : X = 300 : Y = 50
                rec = New RectangleF(z, W, X, Y)
                ' Both placements use the same boxes, font and translucent brush as the duplicate
                ' stamp.
                G.DrawString("R E   P R I N T", alphabet, vbColor, rec)

                V = 60 : W = 900 : X = 300 : Y = 50
                rec2 = New RectangleF(V, W, X, Y)
                G.DrawString("R E   P R I N T", alphabet, vbColor, rec2)
                B.Save(App_Path().ToString + txtRENO.Text & "R" + ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                G.Dispose()
                B.Dispose()
                ' filetoprint is assigned before Print() is called, so that call uses the "R"
                ' image.
                filetoprint = App_Path().ToString + txtRENO.Text & "R" + ".jpg"
                printDoc.Print()
            End If
        End If
    End Sub

#End Region


    Private Sub Button1_Click_3(sender As Object, e As EventArgs)
    End Sub

    Private Sub smailid_TextChanged(sender As Object, e As EventArgs) Handles smailid.TextChanged
    End Sub

End Class
