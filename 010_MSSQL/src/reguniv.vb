' Validates a registration form against program and schedule data in SQL Server, works out the
' fee, reserves the next sequence number for the schedule and builds a registration number from
' it. check runs its tests in a fixed order and stops at the first failure with a message and
' ecode set True. Only when every test passes and a schedule row is found does it fill the fee and
' plan fields and call regnoc. regnoc bumps the schedule's sequence inside a transaction, then
' assembles regno from the form's text boxes, two digits chosen by button and the four-digit
' sequence, and calls saver. State moves between the two methods through the public fields and the
' shared datasets dsMaster and dsMaster2.
Imports System.Data.SqlClient

Partial Public Class reguniv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' check reads tdate, insdt, insno, spin, reason and the program, centre and class strings
    ''' without assigning them, so they must be set before it runs; tamt, tf, cd, type, plan,
    ''' acname, sq1 and regno are written by this code.
    ''' </summary>
    Public tdate As Date
    Public insdt As Date
    Public tc As String
    Public pc As String
    Public cl As String
    Public spin As String
    Public insno As String
    Public regno As String
    Public reason As String
    Public tamt As Integer
    Public sq1 As Integer
    Public cd As Integer
    Public tf As Integer
    Public type As String
    Public plan As String
    Public acname As String
    ''' <summary>
    ''' Both are untyped Object fields. ecode is set True on every failed check and is never set
    ''' back to False here, so a caller that retries must clear it itself. button is compared with 1
    ''' and 2.
    ''' </summary>
    Public ecode, button

    ''' <summary>
    ''' regnoc copies the parts of the registration number into r1 through r19 and then joins their
    ''' text in that order.
    ''' </summary>
    Friend WithEvents r19 As System.Windows.Forms.Label
    Friend WithEvents r18 As System.Windows.Forms.Label
    Friend WithEvents r17 As System.Windows.Forms.Label
    Friend WithEvents r16 As System.Windows.Forms.Label
    Friend WithEvents r15 As System.Windows.Forms.Label
    Friend WithEvents r14 As System.Windows.Forms.Label
    Friend WithEvents r13 As System.Windows.Forms.Label
    Friend WithEvents r12 As System.Windows.Forms.Label
    Friend WithEvents r11 As System.Windows.Forms.Label
    Friend WithEvents r10 As System.Windows.Forms.Label
    Friend WithEvents r9 As System.Windows.Forms.Label
    Friend WithEvents r8 As System.Windows.Forms.Label
    Friend WithEvents r7 As System.Windows.Forms.Label
    Friend WithEvents r6 As System.Windows.Forms.Label
    Friend WithEvents r5 As System.Windows.Forms.Label
    Friend WithEvents r4 As System.Windows.Forms.Label
    Friend WithEvents r3 As System.Windows.Forms.Label
    Friend WithEvents r2 As System.Windows.Forms.Label
    Friend WithEvents r1 As System.Windows.Forms.Label
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents p4 As System.Windows.Forms.TextBox
    Friend WithEvents p2 As System.Windows.Forms.TextBox
    Friend WithEvents p3 As System.Windows.Forms.TextBox
    Friend WithEvents p1 As System.Windows.Forms.TextBox
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents m2 As System.Windows.Forms.TextBox
    Friend WithEvents m1 As System.Windows.Forms.TextBox
    Friend WithEvents d2 As System.Windows.Forms.TextBox
    Friend WithEvents d1 As System.Windows.Forms.TextBox
    Friend WithEvents y4 As System.Windows.Forms.TextBox
    Friend WithEvents y3 As System.Windows.Forms.TextBox
    Friend WithEvents peno As System.Windows.Forms.TextBox
    Friend WithEvents s As System.Windows.Forms.TextBox
    Friend WithEvents szonecode As System.Windows.Forms.TextBox
    Friend WithEvents sname As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents cbank As System.Windows.Forms.ComboBox
    Friend WithEvents cmode As System.Windows.Forms.ComboBox
    Friend WithEvents famount As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Each failed test returns at once, so a later test only runs when every earlier one has
    ''' passed.
    ''' </summary>
    Sub check()

        If UCase(Trim(s.Text)) = "M" Or UCase(Trim(s.Text)) = "F" Then
        Else
            MsgBox("Gender should be M or F")
            s.Text = ""
            s.Focus()
            ecode = True
            Exit Sub
        End If

        ' The email is required only when button is 2; the placeholder text "email ID" counts as
        ' empty.
        If (button = 2) And (Trim(email.Text) = "" Or Trim(email.Text) = "email ID" Or Not RegexUtilities.IsValidEmail(Trim(email.Text))) Then
            MsgBox("Valid EMail ID is mandatory to send EMail")
            ecode = True
            Exit Sub
        End If
        If UCase(Trim(cmode.Text)) <> "CASH" Then
            ' For non-cash modes, an instrument dated 31 or more days before now is rejected; e.g.
            ' an insdt 40 days back fails, while a future date gives a negative difference and
            ' passes.
            If DateDiff(DateInterval.Day, insdt, Now) >= 31 Or Trim(insno) = "" Or Trim(cbank.Text) = "" Then
                MsgBox("Please check Instrument No. / Instrument date / Bank")
                ecode = True
                Exit Sub
            End If
        End If
        ' The class check applies only when progclass has a row for the program code; with no row,
        ' any class is accepted.
        MSSQL.m1.tempsql("select * from progclass where programcode='" & Replace(Trim(pc), "'", "''") & "'", "class")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            If Trim(dsMaster2.Tables(0).Rows(0)(1).ToString) <> Trim(cl) Then
                MsgBox("Program code is not matching with class, please check")
                ecode = True
                Exit Sub
            End If
        End If

        ' A blank pincode is allowed; any other value must be exactly six characters after
        ' trimming.
        If Trim(spin) <> "" And Len(Trim(spin)) <> 6 Then
            MsgBox("School Pincode is not valid")
            ecode = True
            Exit Sub
        End If

        Dim mainsql
        If MSSQL.m1.lev <> "L3" Then
            ' enddate2 and getdate() are both cut to yyyy-mm-dd text, so the comparison works on
            ' whole days and a schedule ending today still matches. Level L3 is filtered on
            ' stopexceptl3 instead of stopall.
            mainsql = "Select * from schedules where testdate='" & tdate.ToString("yyyy-MM-dd") & "' and programcode='" & Replace(Trim(pc), "'", "''") & "' and testcentrecode='" & Replace(Trim(tc), "'", "''") & "' and (convert(varchar(10),enddate2,120) >= convert(varchar(10),getdate(),120)) and (stopall is null)"
        Else
            mainsql = "Select * from schedules where testdate='" & tdate.ToString("yyyy-MM-dd") & "' and programcode='" & Replace(Trim(pc), "'", "''") & "' and testcentrecode='" & Replace(Trim(tc), "'", "''") & "' and (convert(varchar(10),enddate2,120) >= convert(varchar(10),getdate(),120)) and (stopexceptl3 is null)"
        End If

        MSSQL.m1.mastersql(mainsql, "schedule")

        ' Only the first returned row is used, even when several schedules match.
        If dsMaster.Tables(0).Rows.Count > 0 Then

            If Not IsDBNull(dsMaster.Tables(0).Rows(0)(15)) Then
                ' A schedule whose column 15 is ENM requires an enrollment number; the placeholder
                ' "Enrollment #" counts as empty.
                If UCase(dsMaster.Tables(0).Rows(0)(15)) = "ENM" Then
                    If Trim(peno.Text) = "" Or Trim(peno.Text) = "Enrollment #" Then
                        MsgBox("Enrollment number is mandatory to register for this Program.")
                        ecode = True
                        peno.Enabled = True
                        peno.Focus()
                        Exit Sub
                    End If
                End If
            End If
            ' For the six listed program codes, the school zone and name checks are skipped.
            If Trim(pc) = "6081" Or Trim(pc) = "7081" Or Trim(pc) = "8081" Or Trim(pc) = "9081" Or Trim(pc) = "1081" Or Trim(pc) = "1181" Then


            Else
                If Trim(dsMaster.Tables(0).Rows(0)(9).ToString) = "FTRE" And Trim(szonecode.Text) = "" Then
                    MsgBox("School Zone is mandatory.  Please specify School Pincode or click in Search Zone button")
                    ecode = True
                    Exit Sub

                End If

                If Trim(dsMaster.Tables(0).Rows(0)(9).ToString) = "FTRE" And (Trim(sname.Text) = "" Or Trim(sname.Text) = "Name") Then
                    MsgBox("School Name is mandatory")
                    ecode = True
                    Exit Sub
                End If

            End If

            tf = 0
            tamt = 0

            ' Fee tiers are tried in order. If column 16 is today or later, fee column 5 applies,
            ' then column 18 with fee 17, then column 20 with fee 19. Column 4 is always added.
            ' For example, a fee of 500 plus 100 gives tamt 600 and tf 500. If every tier date has
            ' passed, tf and tamt stay 0. A null tier date is skipped.
            If Not IsDBNull(dsMaster.Tables(0).Rows(0)(16)) AndAlso dsMaster.Tables(0).Rows(0)(16) >= Today Then
                tamt = dsMaster.Tables(0).Rows(0)(5) + dsMaster.Tables(0).Rows(0)(4)
                tf = CType(dsMaster.Tables(0).Rows(0)(5), Integer)
            ElseIf Not IsDBNull(dsMaster.Tables(0).Rows(0)(18)) AndAlso dsMaster.Tables(0).Rows(0)(18) >= Today Then
                tamt = dsMaster.Tables(0).Rows(0)(17) + dsMaster.Tables(0).Rows(0)(4)
                tf = CType(dsMaster.Tables(0).Rows(0)(17), Integer)
            ElseIf Not IsDBNull(dsMaster.Tables(0).Rows(0)(20)) AndAlso dsMaster.Tables(0).Rows(0)(20) >= Today Then
                tamt = dsMaster.Tables(0).Rows(0)(19) + dsMaster.Tables(0).Rows(0)(4)
                tf = CType(dsMaster.Tables(0).Rows(0)(19), Integer)
            End If
            ' These values are copied only when non-null, so a null column leaves the value from
            ' an earlier call in place.
            If IsDBNull(dsMaster.Tables(0).Rows(0)(4)) = False Then cd = dsMaster.Tables(0).Rows(0)(4)
            If IsDBNull(dsMaster.Tables(0).Rows(0)(9)) = False Then type = dsMaster.Tables(0).Rows(0)(9)
            If IsDBNull(dsMaster.Tables(0).Rows(0)(8)) = False Then plan = dsMaster.Tables(0).Rows(0)(8)
            If IsDBNull(dsMaster.Tables(0).Rows(0)(6)) = False Then acname = dsMaster.Tables(0).Rows(0)(6)


            ' The same six program codes are excused from needing a test plan.
            If Trim(pc) = "6081" Or Trim(pc) = "7081" Or Trim(pc) = "8081" Or Trim(pc) = "9081" Or Trim(pc) = "1081" Or Trim(pc) = "1181" Then

            Else
                If Trim(plan) = "" Then
                    MsgBox("Test Plan not available. Please contact IXRETOR")
                    ecode = True
                    Exit Sub
                End If
            End If
            ' Val reads the leading number of the amount box, so "600abc" compares as 600. A
            ' reason that is already set skips the prompt. An empty answer, which is also what
            ' InputBox returns on Cancel, stops the registration.
            If tamt <> Val(famount.Text) And Trim(reason) = "" Then
                Dim mresp = InputBox("Amount collected is not matching with actual Test Fee. If you wish to proceed, please entre the reason for mismatch.", _
                "Reason for fee difference")
                If UCase(Trim(mresp)) <> "" Then
                    reason = mresp
                Else
                    ecode = True
                    Exit Sub
                End If
            Else

            End If
            ' The sequence number is taken only after every check has passed, so rejected entries
            ' do not use up a number.
            regnoc()
        Else

            MsgBox("For the testdate " + tdate.ToString("dd-MMM-yyyy") & ", the programcode " & Trim(pc) & " and the testcentrecode " & Trim(tc) & " is not valid or stopped.")
            ecode = True
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' The updlock read and the update share one transaction, so two machines registering for the
    ''' same schedule cannot read the same sequence before either one writes.
    ''' </summary>
    Sub regnoc()

        Dim str


        Using sqlconnection1 As New SqlConnection()
        sqlconnection1.ConnectionString = MSSQL.m1.CN3

        sqlconnection1.Open()
        Dim reader As SqlDataReader
        Dim sqlcommand1 As SqlCommand = sqlconnection1.CreateCommand()
        Dim transaction As SqlTransaction
        ' The transaction is named with MACHINEID, and the rollback below uses the same name.
        transaction = sqlconnection1.BeginTransaction("updatesequence1" & MACHINEID)

        Try
            ' Must assign both transaction object and connection 
            ' to Command object for a pending local transaction
            sqlcommand1.Connection = sqlconnection1
            sqlcommand1.Transaction = transaction
            ' Parameters stay on the command, so the update below reuses @pc, @tc and @testdate
            ' and only adds @sequence.
            sqlcommand1.Parameters.AddWithValue("@pc", If(pc, ""))
            sqlcommand1.Parameters.AddWithValue("@tc", If(tc, ""))
            sqlcommand1.Parameters.AddWithValue("@testdate", tdate.ToString("yyyy-MM-dd"))
            sqlcommand1.CommandText = "Select sequence from schedules with (updlock) where ProgramCode=@pc and TestCentreCode=@tc and testdate = @testdate"
            reader = sqlcommand1.ExecuteReader()
            ' When several rows match, sq1 ends as the last row's value plus one. When none match,
            ' sq1 keeps whatever value it already had.
            While reader.Read()
                sq1 = reader.GetValue(0)
                sq1 = sq1 + 1
            End While
            reader.Close()
            sqlcommand1.Parameters.AddWithValue("@sequence", sq1)
            sqlcommand1.CommandText = "update schedules set sequence=@sequence where ProgramCode=@pc and TestCentreCode=@tc and testdate = @testdate"
            sqlcommand1.ExecuteNonQuery()
            transaction.Commit()
            sqlcommand1.Connection.Close()
        Catch ex As Exception
            ' On any failure the sequence change is rolled back and the method returns before
            ' regno is built or saver is called.
            MsgBox("Error in updating the sequence.")
            transaction.Rollback("updatesequence1" & MACHINEID)
            sqlcommand1.Connection.Close()
            Exit Sub
        End Try
        End Using

        r1.Text = p1.Text : r2.Text = p2.Text : r3.Text = p3.Text : r4.Text = p4.Text
        ' Under the single-line If, the statements after Else run together: button 1 gives the
        ' digits 0 and 4, and any other value gives 0 and 1.
        If button = 1 Then r5.Text = "0" : r6.Text = "4" Else r5.Text = "0" : r6.Text = "1"
        r7.Text = t1.Text : r8.Text = t2.Text : r9.Text = t3.Text
        r10.Text = d1.Text : r11.Text = d2.Text : r12.Text = m1.Text : r13.Text = m2.Text
        r14.Text = y3.Text : r15.Text = y4.Text
        ' Zero-padding and then keeping the last four characters always yields four digits: sq1 7
        ' gives "0007", and sq1 12345 gives "00012345", which is cut to "2345".
        str = "000" & Trim(sq1.ToString())
        str = str.ToString.Substring(str.ToString.Length - 4)
        r16.Text = str.ToString.Substring(0, 1) : r17.Text = str.ToString.Substring(1, 1)
        r18.Text = str.ToString.Substring(2, 1) : r19.Text = str.ToString.Substring(3, 1)
        ' The length of regno depends on what the text boxes hold, since their text is joined as
        ' it is.
        regno = r1.Text & r2.Text & r3.Text & r4.Text & r5.Text & r6.Text & r7.Text & r8.Text & r9.Text & r10.Text & r11.Text & r12.Text & r13.Text & r14.Text & r15.Text & r16.Text & r17.Text & r18.Text & r19.Text
        ' saver runs only after the sequence update has been committed.
        saver()
    End Sub


End Class
