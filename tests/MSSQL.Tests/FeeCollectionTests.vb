Imports Xunit

' Fee Dues and Collection (enrollment3): approval requests, Merge, Excess to Admin, wallet, NEFT,
' payment ids, the banks of the rows and the pending enrollment of a registration; each opened as
' FeesTests.FeeDues opens it, on the one due of FeesTests.DueOf and the rows the test adds.
Public Class FeeCollectionTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' Answers each InputBox of the given title with the text; Nothing cancels it.
    Private Shared Function Answer(ByVal title As String, ByVal text As String) As Timer
        ' A WinForms timer ticks on the UI thread, and it also ticks while a modal InputBox runs
        ' its own message loop. So a tick can find and close the dialog that a button click has
        ' just opened. Ticks that come before the dialog appears find no form with that title and
        ' do nothing.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = title).ToList()
                                   If text Is Nothing Then
                                       ' A Nothing answer presses the dialog's Cancel button, so
                                       ' the caller's InputBox returns as if the user had
                                       ' cancelled.
                                       f.Controls.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.Cancel).PerformClick()
                                   Else
                                       ' The first TextBox on the dialog is taken to be the answer
                                       ' field.
                                       f.Controls.OfType(Of TextBox).First().Text = text
                                       f.Controls.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                                   End If
                               Next
                           End Sub
        ' The timer keeps running until the caller stops it, so every dialog with this title that
        ' opens in the meantime gets the same answer. The tests stop it right after the click that
        ' raises the box, or at the end of the run.
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Fills one row of the instrument grid dgdetails1 the way a user would before Button7: the
    ''' amount in column 5, today's date as yyyy-MM-dd in column 7, the instrument number in column
    ''' 8 and the bank in column 9.
    ''' </summary>
    Private Shared Sub Fill(ByVal s As MSSQL.enrollment3, ByVal row As Integer, ByVal amount As String, ByVal number As String)
        s.dgdetails1.Item(5, row).Value = amount
        s.dgdetails1.Item(7, row).Value = Today.ToString("yyyy-MM-dd")
        s.dgdetails1.Item(8, row).Value = number
        s.dgdetails1.Item(9, row).Value = "BANK 16"
    End Sub

    ''' <summary>
    ''' Setting a cell's Value from code does not end an edit, so the form's private
    ''' dgdetails1_CellEndEdit handler is called through reflection with that column and row. The
    ''' current cell is moved there first, as it would be after a user's edit.
    ''' </summary>
    Private Shared Sub EndEdit(ByVal s As MSSQL.enrollment3, ByVal col As Integer, ByVal row As Integer)
        s.dgdetails1.CurrentCell = s.dgdetails1.Item(col, row)
        s.GetType().GetMethod("dgdetails1_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s, {s.dgdetails1, New DataGridViewCellEventArgs(col, row)})
    End Sub

    ' A fee plan collected on approval, whose request for the enrollment's registration is still
    ' open (status 0), stops the collection: the request is looked up by the screen's fee plan.
    <Fact>
    Public Sub OpenApprovalRequestOfTheFeePlanStopsTheCollection()
        Const Eno = "16B0011165401"
        FeesTests.DueOf(Eno)
        ' The due made by DueOf is marked refundable. Fee plan FP5401 is given the collection rule
        ' APPROVAL, and an open request with status 0 is stored for the registration. This is the
        ' state in which Button7 must refuse to collect.
        Sql("update feedues set refundable='Yes' where eno=@p0", Eno)
        Sql("delete from feedetails where feeplancode='FP5401'")
        Sql("insert into feedetails (feeplancode, tobecollected) values ('FP5401', 'APPROVAL')")
        Sql("delete from fee_approval where eno='16R1165401'")
        Sql("insert into fee_approval (eno, feeplancode, approvalstatus) values ('16R1165401', 'FP5401', 0)")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim s = FeesTests.FeeDues(Eno)
                                         ' Label7 holds the screen's fee plan, and setting it to
                                         ' FP5401 ties the screen to the request inserted above.
                                         s.Label7.Text = "FP5401"
                                         s.Button6.PerformClick()
                                         Fill(s, 0, "1180", "123456")
                                         s.Button7.PerformClick()
                                     End Sub)
        Assert.Contains("Seems to be partial fee collection request  Pending. Can not proceed.", boxes)
        ' The refusal must leave payments without any row for the enrollment.
        Assert.Equal(0L, CLng(Sql("select count(*) from payments where enrollmentno=@p0", Eno)))
    End Sub

    ' Merge refused on a later ticked row (another fee category) leaves every due as it was.
    <Fact>
    Public Sub RefusedMergeKeepsTheDuesOfTheRowsCheckedBeforeIt()
        Const Eno = "16M0011165402"
        FeesTests.DueOf(Eno)
        ' Two more dues join the one made by DueOf, falling due 30 and 60 days ahead. The grid is
        ' expected to list them as Course Fee, Course Fee, Book Fee, so the third ticked row is
        ' the one whose category differs.
        Sql("insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable) values " &
            "(@p0, 'Course', 'TF', 1000, 18, @p1, 'DD', 'Course Fee', 'SOLRENOR Limited', ''), " &
            "(@p0, 'Course', 'BS', 500, 18, @p2, 'DD', 'Book Fee', 'SOLRENOR Limited', '')",
            Eno, Today.AddDays(30).ToString("yyyy-MM-dd"), Today.AddDays(60).ToString("yyyy-MM-dd"))
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim s = FeesTests.FeeDues(Eno)
                                         Assert.Equal({"Course Fee", "Course Fee", "Book Fee"}, Enumerable.Range(0, s.dgdetails.RowCount).Select(Function(r) CStr(s.dgdetails.Item(1, r).Value)).ToArray())
                                         For r = 0 To 2
                                             s.dgdetails.Item(0, r).Value = True
                                         Next
                                         ' Button3 is Merge. After the refusal the grid still
                                         ' shows all three dues.
                                         s.Button3.PerformClick()
                                         Assert.Equal(3, s.dgdetails.RowCount)
                                     End Sub)
        Assert.Contains("feecategory not matching.", boxes)
        ' All three rows in feeduesm still carry rstatus 1, so the two Course Fee rows ticked
        ' before the mismatch were not merged on their own.
        Assert.Equal(3L, CLng(Sql("select count(*) from feeduesm where eno=@p0 and rstatus=1", Eno)))
    End Sub

    ' Excess to Admin: a cancelled amount records nothing; an amount given is a new due, shown in
    ' the grid at once (insertduesm writes it into feeduesN, which Proceed saves from the grid).
    <Fact>
    Public Sub ExcessAmountIsShownAsADueAndACancelledOneRecordsNothing()
        Const Eno = "16X0011165403"
        FeesTests.DueOf(Eno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim s = FeesTests.FeeDues(Eno)
                             s.dgdetails.Item(0, 0).Value = True
                             ' The first prompt is cancelled, and feedues must still hold only the
                             ' single due.
                             Dim t = Answer("Please enter the Amount", Nothing)
                             s.Button8.PerformClick()
                             t.Stop()
                             Assert.Equal(1L, CLng(Sql("select count(*) from feedues where eno=@p0", Eno)))
                             s.dgdetails.Item(0, 0).Value = True
                             t = Answer("Please enter the Amount", "500")
                             s.Button8.PerformClick()
                             t.Stop()
                             Assert.Equal(2, s.dgdetails.RowCount)
                             ' Val turns each amount into a number before comparing, so a cell
                             ' holding "500.00" still matches "500".
                             Assert.Contains("500", Enumerable.Range(0, 2).Select(Function(r) Val(s.dgdetails.Item(5, r).Value).ToString()))
                         End Sub)
        ' After the run, feedues holds the original due plus the 500 one, two rows in all.
        Assert.Equal(2L, CLng(Sql("select count(*) from feedues where eno=@p0", Eno)))
    End Sub

    ' One wallet pays two instruments while its balance lasts; the second is paid from what the
    ' first left, and collecting leaves the wallet the rest.
    <Fact>
    Public Sub WalletCodeGivenAgainPaysTheNextInstrumentFromItsBalance()
        Const Eno = "16W0011165404"
        FeesTests.DueOf(Eno)
        ' A second due of amt 1000 with st 18 is added, and every due of the enrollment is
        ' switched to PDC. The 1180 expected on each instrument equals 1000 plus 18 percent of it.
        Sql("insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable) values (@p0, 'Books', 'BS', 1000, 18, @p1, 'PDC', 'Books', 'SOLRENOR Limited', '')", Eno, Today.ToString("yyyy-MM-dd"))
        Sql("update feedues set mode='PDC' where eno=@p0", Eno)
        TestDb.Sql("agent", "delete from wallets where wcode=165404")
        ' Wallet 165404 starts in the agent database with a balance of 5000.
        TestDb.Sql("agent", "insert into wallets values (165404, 5000, 'BANK 16', @p0, @p1)", Today, Today.AddDays(60))
        Dim boxes = LoginTests.RunUi(Sub()
                                         ' Both answerers start before login so they are already
                                         ' running when the grid edits and Button7 raise their
                                         ' prompts. Suspected Duplicate is answered YES so that
                                         ' the collection goes on.
                                         Dim w = Answer("Wallet code", "165404")
                                         Dim d = Answer("Suspected Duplicate", "YES")
                                         LoginTests.Login("13983", "reg2010")
                                         Dim s = FeesTests.FeeDues(Eno)
                                         s.Button6.PerformClick()
                                         For r = 0 To 1
                                             ' Choosing Wallet and ending the edit makes the form
                                             ' ask for the wallet code. Each of the two rows must
                                             ' then show the code in column 8 and 1180 in column
                                             ' 5.
                                             s.dgdetails1.Item(6, r).Value = "Wallet"
                                             EndEdit(s, 6, r)
                                             Assert.Equal("165404|1180", s.dgdetails1.Item(8, r).Value & "|" & s.dgdetails1.Item(5, r).Value)
                                         Next
                                         s.Button7.PerformClick()
                                         w.Stop()
                                         d.Stop()
                                     End Sub)
        Assert.Contains("Finalised.", boxes)
        ' 5000 − 1180 − 1180 = 2640 must remain in the wallet after both instruments are paid.
        Assert.Equal("2640", CStr(TestDb.Sql("agent", "select balance from wallets where wcode=165404")))
    End Sub

    ' Collecting resolves the registration's pending enrollment: number, status 1 and the time.
    <Fact>
    Public Sub CollectionResolvesThePendingEnrollmentOfTheRegistration()
        Const Eno = "16Q0011165405"
        FeesTests.DueOf(Eno)
        ' The registration's pending enrollment starts with status1 0 and no enrollment number.
        Sql("delete from pending_enrs where regno='16R1165405'")
        Sql("insert into pending_enrs (regno, status1) values ('16R1165405', 0)")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim s = FeesTests.FeeDues(Eno)
                                         s.Button6.PerformClick()
                                         Fill(s, 0, "1180", "123456")
                                         s.Button7.PerformClick()
                                     End Sub)
        Assert.Contains("Finalised.", boxes)
        ' concat joins the enrollment number, status1, and 1 when resolvedon is set, so one string
        ' checks all three.
        Assert.Equal(Eno & "|1|1", CStr(Sql("select concat(enrolmentno, '|', status1, '|', resolvedon is not null) from pending_enrs where regno='16R1165405'")))
    End Sub

    ' Collecting more dues of an enrollment (cdues 1, xit 3, as its opener sets them) numbers the
    ' payments after the highest id: after eno:10, eno:11, and no id twice.
    <Fact>
    Public Sub FurtherDuesArePaidUnderTheNextPaymentIdAfterTen()
        Const Eno = "16P0011165406"
        FeesTests.DueOf(Eno)
        ' Ids eno:0 to eno:10 make eleven existing payments. They have insamount 0, so the new
        ' payment can be told apart from them by its 1180.
        For n = 0 To 10
            Sql("insert into payments (enrollmentno, paymentsid, receiptno, insamount) values (@p0, @p1, 'R54', 0)", Eno, Eno & ":" & n)
        Next
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim s = FeesTests.FeeDues(Eno)
                                         ' These shared flags are set after the screen has opened,
                                         ' as its opener would set them. The Finally block puts
                                         ' both back to 0 so later tests in the same process do
                                         ' not inherit them.
                                         MSSQL.modGlob.cdues = 1
                                         MSSQL.tg.xit = 3
                                         Try
                                             s.Button6.PerformClick()
                                             Fill(s, 0, "1180", "123456")
                                             s.Button7.PerformClick()
                                         Finally
                                             MSSQL.modGlob.cdues = 0
                                             MSSQL.tg.xit = 0
                                         End Try
                                     End Sub)
        Assert.Contains("Finalised.", boxes)
        ' The new payment must take eno:11, the next after the highest suffix 10. Twelve distinct
        ' ids, the eleven old ones plus one, show that no id is used twice.
        Assert.Equal(Eno & ":11", CStr(Sql("select paymentsid from payments where enrollmentno=@p0 and insamount=1180", Eno)))
        Assert.Equal(12L, CLng(Sql("select count(distinct paymentsid) from payments where enrollmentno=@p0", Eno)))
    End Sub

    ' A row's bank is taken from the row above only while it is blank: editing the amount of a row
    ' whose bank was typed keeps that bank.
    <Fact>
    Public Sub EditingARowKeepsTheBankTypedInIt()
        Const Eno = "16D0011165407"
        FeesTests.DueOf(Eno)
        Sql("insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable) values (@p0, 'Books', 'BS', 1000, 18, @p1, 'DD', 'Books', 'SOLRENOR Limited', '')", Eno, Today.ToString("yyyy-MM-dd"))
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim s = FeesTests.FeeDues(Eno)
                             s.Button6.PerformClick()
                             ' dgdetails1_CellBeginEdit is private, so it is fetched once and
                             ' invoked with the cell's column and row, as the grid would invoke it
                             ' when an edit starts.
                             Dim beginEdit = s.GetType().GetMethod("dgdetails1_CellBeginEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                             s.dgdetails1.Item(9, 0).Value = "BANK 16"
                             s.dgdetails1.CurrentCell = s.dgdetails1.Item(9, 1)
                             ' Row 1's bank is still blank, so beginning an edit of it copies row
                             ' 0's bank into it.
                             beginEdit.Invoke(s, {s.dgdetails1, New DataGridViewCellCancelEventArgs(9, 1)})
                             Assert.Equal("BANK 16", s.dgdetails1.Item(9, 1).Value)
                             s.dgdetails1.Item(9, 1).Value = "Axis Bank"
                             s.dgdetails1.CurrentCell = s.dgdetails1.Item(5, 1)
                             ' Row 1 now has a bank of its own, so beginning an edit of its amount
                             ' cell must leave that bank unchanged.
                             beginEdit.Invoke(s, {s.dgdetails1, New DataGridViewCellCancelEventArgs(5, 1)})
                             Assert.Equal("Axis Bank", s.dgdetails1.Item(9, 1).Value)
                         End Sub)
    End Sub

    ' NEFT with no credit for the registration asks for an account number; one with no open credit
    ' either finds no matching fee, and the row goes back to PDC.
    <Fact>
    Public Sub NeftAccountNumberWithoutCreditFindsNoMatchingFee()
        Const Eno = "16N0011165408"
        FeesTests.DueOf(Eno)
        ' NEFT rows of both the registration and the account are removed from the agent database,
        ' so neither lookup can find a credit.
        TestDb.Sql("agent", "delete from nefttransactions where regno='16R1165408' or acno='165408'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         Dim a = Answer("Enter Account Number", "165408")
                                         LoginTests.Login("13983", "reg2010")
                                         Dim s = FeesTests.FeeDues(Eno)
                                         s.Button6.PerformClick()
                                         s.dgdetails1.Item(6, 0).Value = "NEFT"
                                         EndEdit(s, 6, 0)
                                         a.Stop()
                                         ' Once no matching fee is found, the row's mode is put
                                         ' back to PDC.
                                         Assert.Equal("PDC", s.dgdetails1.Item(6, 0).Value)
                                     End Sub)
        Assert.Contains("No matching fee found.", boxes)
    End Sub
End Class
