Imports System.Data.SqlClient
Imports Xunit

' The screens of these tests share Mono's one WinForms driver: the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The enrollment and fee screens of 010, each opened from Form1's menu after the login, on rows the
' test puts in (the databases of services.sh through the SQL Server stand-in).
Public Class FeesTests

    Private Shared Sub Sql(ByVal text As String, ByVal ParamArray values() As Object)
        TestDb.Sql("sovereign", text, values)
    End Sub

    ''' <summary>
    ''' Two batches are seeded, one for centre 16 and one for centre 17, so a screen that ignored
    ''' the checked centre would return two rows instead of the one asserted.
    ''' </summary>
    <Fact>
    Public Sub ControlsViewListsTheBatchesOfTheCheckedCentreOnly()
        ' Deleting before inserting keeps the test repeatable: rows left by an earlier run would
        ' otherwise collide with the inserts or add rows to the count.
        Sql("delete from studycentres where studycentrecode='16'")
        Sql("delete from adminbatches where eno like '16T%'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('16', 'T16')")
        Sql("insert into adminbatches (eno, cstudy) values ('16T0001', '16'), ('16T0002', '17')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesView.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Controlsview
                             ' The list item text joins the centre code and its short name with a
                             ' space, so the lookup depends on the studycentres row inserted
                             ' above.
                             s.lstudy.SetItemChecked(s.lstudy.Items.IndexOf("16 T16"), True)
                             s.Ltables.SelectedItem = "Adminbatches"
                             s.Button5.PerformClick()
                             ' The grid is bound to a DataTable, so the assertion reads the result
                             ' rows rather than the grid's display cells.
                             Dim rows = CType(s.DataGridView1.DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             Assert.Equal("16T0001", rows(0)("eno"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub TransferRequestIsRaisedForANewCentreAndFinaliseShowsOnceApproved()
        ' All three tables that hold state for this enrollment are cleared, so the transfer
        ' request is raised fresh and the Finalise button starts hidden.
        Sql("delete from eexportqq where enrollmentno=@p0", "16E0001")
        Sql("delete from enrollments where enrollmentno=@p0", "16E0001")
        Sql("delete from ptransfers where enrollmentno=@p0", "16E0001")
        Sql("insert into eexportqq (enrollmentno, feeplancode, cstudycentre, cprogram, admissionbatch, candidatename) values (@p0, 'FP1', '16', 'JE16', 'B1', 'RAVI KUMAR')", "16E0001")
        Sql("insert into enrollments (enrollmentno, feeplancode, cstudycentre, cprogram) values (@p0, 'FP1', '16', 'JE16')", "16E0001")
        ' The collection returned by RunUi is checked after the UI work ends, for the message
        ' shown when the request is raised.
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentTransfer.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.transmenuc
                                         s.teno.Text = "16E0001"
                                         ' Button4 loads the enrollment by the number in teno;
                                         ' before any approval exists, the test expects Button5
                                         ' (Finalise) to stay hidden.
                                         s.Button4.PerformClick()
                                         Assert.Equal("RAVI KUMAR", s.Label28.Text)
                                         Assert.False(s.Button5.Visible)
                                         ' The combo texts are set directly, and a different
                                         ' centre (17) is chosen than the enrollment's own (16),
                                         ' so the screen treats this as a centre change.
                                         s.cmbstudy.Text = "T17 17"
                                         s.cmbprog.Text = "JEE 2Y JE16"
                                         s.Cmbplan.Text = "FP1"
                                         s.cmbbatch.Text = "B1"
                                         s.cmbmode.Text = "PDCs will be repalced by the student on approval"
                                         s.Button8.PerformClick()
                                         ' This reads the database in the middle of the UI
                                         ' session, to prove that Button8 wrote the chosen mode
                                         ' text into ptransfers before the test changes that row.
                                         Assert.Equal(s.cmbmode.Text, Scalar("sovereign", "select mode from ptransfers where enrollmentno=@p0", "16E0001"))
                                         ' Setting valid to 3 with an approver name plays the
                                         ' approval outside the screen; the second Button4 load
                                         ' must then show the approver and reveal Finalise.
                                         Sql("update ptransfers set valid='3', approvedby='HEAD' where enrollmentno=@p0", "16E0001")
                                         s.Button4.PerformClick()
                                         Assert.Equal("HEAD", s.Label61.Text)
                                         Assert.True(s.Button5.Visible)
                                     End Sub)
        Assert.Contains("Request raised for centre change.", boxes)
    End Sub

    ''' <summary>
    ''' The report screen fills cmbprog with programme names, not codes, so the seeded programme
    ''' must be found by its name.
    ''' </summary>
    <Fact>
    Public Sub EnrollmentReportsListTheProgrammes()
        Sql("delete from programs where programcode='16RP'")
        Sql("insert into programs (programcode, programname) values ('16RP', 'REPORT PROGRAMME 16')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsEnrollmentReports.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.reports
                             Assert.Contains("REPORT PROGRAMME 16", s.cmbprog.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                             ' The logged-in user's code also appears among the clregby entries,
                             ' joined to a name with a hyphen.
                             Assert.Contains("13983-ADMIN", s.clregby.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                         End Sub)
    End Sub

    <Fact>
    Public Sub AxisApplicationsScreenCountsTheImportedForms()
        ' The whole axisbank table is emptied, not just a few rows, because the screen counts
        ' every row, and any leftover would change both counts.
        Sql("delete from axisbank")
        ' Of the two forms, only F1 has a registration date, so the expected counts are 2 imported
        ' and 1 registered.
        Sql("insert into axisbank (formnumber, registeredon) values ('F1', @p0), ('F2', null)", Today)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsAxisBankApplications.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.axis
                             Assert.Equal("2", s.abcount.Text)
                             Assert.Equal("1", s.regcount.Text)
                         End Sub)
    End Sub
    Private Shared Function Scalar(ByVal db As String, ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=" & db & ";User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            ' Parameter names are built from the index, so the SQL text must use exactly @p0, @p1
            ' and so on in the order of the values passed.
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            ' ExecuteScalar returns Nothing when no row matches and DBNull for a NULL column;
            ' callers that wrap the result in CStr rely on a row being present.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Calls a private instance event handler by name through reflection, passing the form itself
    ''' as sender and EventArgs.Empty. This stands in for focus events that a test cannot raise
    ''' directly; if the name is misspelled, GetMethod returns Nothing and the call throws.
    ''' </summary>
    Private Shared Sub Invoke(ByVal target As Object, ByVal handler As String)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub

    ' Fee Dues and Collection on an enrollment (Label6, as the enrollment screens hand it on): Button6
    ' lays the dues out as instruments, Button7 collects: the payment row lands with its tax split
    ' and receipt number.
    ' One due of 1000 at 18% tax, payable today, for an enrollment of registration 16R<eno's end>.
    Friend Shared Sub DueOf(ByVal eno As String)
        ' Dues may sit in any of the three feedues tables, so all three are cleared for this
        ' enrollment before the single due is inserted.
        For Each t In {"feedues", "feeduesn", "feeduesm"}
            Sql("delete from " & t & " where eno=@p0", eno)
        Next
        Sql("delete from payments where enrollmentno=@p0", eno)
        Sql("delete from enrollments where enrollmentno=@p0", eno)
        ' The registration number is 16R plus the enrollment number from index 6 on: for
        ' 16N0011160002 that gives 16R1160002, which is the regno the NEFT test seeds its credits
        ' under.
        Sql("insert into enrollments (enrollmentno, regno) values (@p0, @p1)", eno, "16R" & eno.Substring(6))
        Sql("delete from accounts where accname='SOLRENOR Limited'")
        ' Centres '*' makes the account usable from any centre. Its nickname is what the payment
        ' row's accountname later holds.
        Sql("insert into accounts (accname, accnicname, centres) values ('SOLRENOR Limited', 'SOLLTD', '*')")
        ' Both banks are reinserted after the delete, so repeated runs never leave duplicate bank
        ' names in the screen's list.
        Sql("delete from banks where bankname in ('BANK 16', 'Axis Bank')")
        Sql("insert into banks (bankname) values ('BANK 16'), ('Axis Bank')")
        ' The due is 1000 with tax rate 18, so a full instrument is 1000 + 180 = 1180; the
        ' collection tests enter that amount.
        Sql("insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable) values (@p0, 'Course', 'TF', 1000, 18, @p1, 'DD', 'Course Fee', 'SOLRENOR Limited', '')", eno, Today.ToString("yyyy-MM-dd"))
    End Sub

    ' Fee Dues and Collection opens from SMS Credit Mgmt.'s Button7 (sms.vb) on the enrollment number it asks for.
    Friend Shared Function FeeDues(ByVal eno As String) As MSSQL.enrollment3
        ' The enrollment-number prompt is modal, so the PerformClick below does not return until
        ' it closes. A Windows Forms timer still ticks inside the prompt's message loop, and it
        ' fills the textbox and presses OK on any open form with that title.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = "Enter ENO").ToList()
                                        f.Controls.OfType(Of TextBox).First().Text = eno
                                        f.Controls.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                                    Next
                                End Sub
        ' The timer has to start before the click that opens the prompt; starting it afterwards
        ' would leave the prompt waiting forever.
        answer.Start()
        MSSQL.My.MyProject.Forms.Form1.mnuEScheduleSmsCreditMgmt.PerformClick()
        ' Opening sms first is required, because Fee Dues and Collection is reached from that
        ' screen's Button7, which asks for the enrollment number.
        MSSQL.My.MyProject.Forms.sms.Button7.PerformClick()
        ' Stopping here keeps later prompts with the same title, in the same session, from being
        ' answered automatically.
        answer.Stop()
        Return MSSQL.My.MyProject.Forms.enrollment3
    End Function

    <Fact>
    Public Sub FeeDueIsCollectedIntoAPaymentRowWithItsReceipt()
        Const Eno = "16F0011160001"
        DueOf(Eno)
        Dim boxes = LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim s = FeeDues(Eno)
                             ' DueOf inserts exactly one due, so one row in dgdetails shows the
                             ' screen loaded dues for the enrollment typed into the prompt.
                             Assert.Equal(1, s.dgdetails.RowCount)
                             s.Button6.PerformClick()
                             ' Columns are addressed by index: 5 is the amount, 7 the instrument
                             ' date, 8 the instrument number and 9 the bank. Changing the grid's
                             ' column order breaks these lines.
                             s.dgdetails1.Item(5, 0).Value = "1180"
                             s.dgdetails1.Item(7, 0).Value = Today.ToString("yyyy-MM-dd")
                             s.dgdetails1.Item(8, 0).Value = "123456"
                             s.dgdetails1.Item(9, 0).Value = "BANK 16"
                             ' Button7 collects the laid-out instrument, and its confirmation text
                             ' is checked through the collection RunUi returns.
                             s.Button7.PerformClick()
                         End Sub)
        Assert.Contains("Finalised.", boxes)
        Dim pay = Scalar("sovereign", "select concat(insamount, '|', insdue, '|', instax, '|', accountname, '|', receiptno, '|', paymentsid) from payments where enrollmentno=@p0", Eno)
        ' The row must read 1180.00 paid, 1000.00 due and 180.00 tax, which is 1180 split at 18%,
        ' together with the account nickname and a receipt number of the shape
        ' 11/Course/NNNN/BNNNN. Its paymentsid is the enrollment number followed by :0.
        Assert.Matches("^1180\.00\|1000\.00\|180\.00\|SOLLTD\|11/Course/\d{4}/B\d{4}\|16F0011160001:0$", CStr(pay))
    End Sub

    ' Fee Dues and Collection, mode NEFT: the registration's open credit fills the instrument, and
    ' collecting it takes the credit (agent's nefttransactions) for the instrument.
    <Fact>
    Public Sub NeftInstrumentTakesTheOpenCreditOfTheRegistration()
        Const Eno = "16N0011160002"
        DueOf(Eno)
        ' The credits live in the agent catalog, which Sql cannot reach, so Scalar is used for
        ' both the delete and the insert.
        Scalar("agent", "delete from nefttransactions where regno='16R1160002'")
        ' Two open credits share the registration; the test expects the one of 1185, the first
        ' inserted, to fill the instrument rather than the one of 900.
        Scalar("agent", "insert into nefttransactions (acno, regno, amount, txndate, utr) values ('100115', '16R1160002', 1185, @p0, 'UTIBN16000123456'), ('100115', '16R1160002', 900, @p0, 'UTIBN16000654321')", Today)
        Dim boxes = LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim s = FeeDues(Eno)
                             s.Button6.PerformClick()
                             s.dgdetails1.Item(6, 0).Value = "NEFT"
                             ' Assigning a cell's Value never ends an edit, so CellEndEdit does
                             ' not fire on its own. The current cell is set first so the handler,
                             ' invoked directly, sees column 6 of row 0 as the edited cell.
                             s.dgdetails1.CurrentCell = s.dgdetails1.Item(6, 0)
                             s.GetType().GetMethod("dgdetails1_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s, {s.dgdetails1, New DataGridViewCellEventArgs(6, 0)})
                             ' Column 8 now holds the reference of the chosen credit, filled by
                             ' the handler and not by the test.
                             Assert.Equal("UTIBN16000123456", s.dgdetails1.Item(8, 0).Value)
                             s.Button7.PerformClick()
                         End Sub)
        Assert.Contains("Finalised.", boxes)
        ' The collected row is looked up by mode NEFT, status RECONCILED and amount 1185: the
        ' instrument takes the credit's amount, not the due of 1180.
        Dim insid = CStr(Scalar("sovereign", "select instrumentid from payments where enrollmentno=@p0 and mode='NEFT' and status='RECONCILED' and insamount=1185", Eno))
        ' Collecting marks the used credit with paymentstatus S and stores the payment's
        ' instrumentid in insid, which ties the credit to exactly this payment.
        Assert.Equal("S|" & insid, CStr(Scalar("agent", "select concat(paymentstatus, '|', insid) from nefttransactions where utr='UTIBN16000123456'")))
    End Sub

    ' Fee Dues and Collection, mode Wallet: the wallet code asked for pays the instrument, and
    ' collecting it leaves the wallet its balance less the instrument.
    <Fact>
    Public Sub WalletInstrumentIsPaidFromTheWalletBalance()
        Const Eno = "16W0011160003"
        DueOf(Eno)
        ' The due's mode is switched away from DD before the screen opens, so the Wallet mode is a
        ' change the test makes in the grid.
        Sql("update feedues set mode='PDC' where eno=@p0", Eno)
        Scalar("agent", "delete from wallets where wcode=160003")
        ' The wallet row is inserted by position, giving code 160003 an opening balance of 5000.
        Scalar("agent", "insert into wallets values (160003, 5000, 'BANK 16', @p0, @p0)", Today)
        Dim boxes = LoginTests.RunUi(Sub()
                                         ' A second timer answers the wallet code prompt raised
                                         ' during CellEndEdit, in the same way FeeDues answers its
                                         ' enrollment prompt. It is started before login and acts
                                         ' only on forms titled for the wallet code.
                                         Dim answer As New Timer With {.Interval = 100}
                                         AddHandler answer.Tick, Sub()
                                                                     For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = "Wallet code").ToList()
                                                                         f.Controls.OfType(Of TextBox).First().Text = "160003"
                                                                         f.Controls.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                                                                     Next
                                                                 End Sub
                                         answer.Start()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim s = FeeDues(Eno)
                                         s.Button6.PerformClick()
                                         s.dgdetails1.Item(6, 0).Value = "Wallet"
                                         s.dgdetails1.CurrentCell = s.dgdetails1.Item(6, 0)
                                         s.GetType().GetMethod("dgdetails1_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s, {s.dgdetails1, New DataGridViewCellEventArgs(6, 0)})
                                         ' The timer is stopped once the prompt has been answered,
                                         ' so Button7's collection runs without it.
                                         answer.Stop()
                                         Assert.Equal("160003", s.dgdetails1.Item(8, 0).Value)
                                         s.Button7.PerformClick()
                                     End Sub)
        Assert.Contains("Finalised.", boxes)
        ' The balance is the opening 5000 less the 1180 instrument, which is 3820.
        Assert.Equal("3820", CStr(Scalar("agent", "select balance from wallets where wcode=160003")))
    End Sub

    ' Additional payment, Save and Print: the extra due and its payment row (the payments columns
    ' by position, as 008 shares the table), for an enrollment of another centre (16) that the user controls.
    <Fact>
    Public Sub AdditionalPaymentSavesItsDueAndPaymentRow()
        ' Enrollment and candidate rows are seeded under centre 16 for both the enrollment and
        ' study centre, which the logged-in user must control for the screen to accept the number.
        Const Eno = "16A0161600001"
        Sql("delete from feedues where eno=@p0", Eno)
        Sql("delete from payments where enrollmentno=@p0", Eno)
        Sql("delete from enrollments where enrollmentno=@p0", Eno)
        Sql("delete from eexportqq where enrollmentno=@p0", Eno)
        Sql("insert into enrollments (enrollmentno, enrollcentre, cstudycentre) values (@p0, '16', '16')", Eno)
        Sql("insert into eexportqq (enrollmentno, programcode, cstudycentre, candidatename) values (@p0, 'JE16', '16', 'MEERA')", Eno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentAdditionalPayment.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.additional
                             s.teno.Text = Eno
                             ' The candidate name is asserted right after teno is set, so the
                             ' screen must load the enrollment as the text changes, with no button
                             ' press.
                             Assert.Equal("MEERA", s.tcname.Text)
                             s.pfor.Text = "Late fee"
                             s.acccat.Text = "Course Fee"
                             s.insmode.Text = "DD"
                             s.insno.Text = "654321"
                             ' Tax rate 18 on an instrument of 1180 splits into a due of 1000 and
                             ' tax of 180, the figures checked after saving.
                             s.stt.Text = "18"
                             s.insamt.Text = "1180"
                             ' Button3 saves and prints; the assertions that follow check only the
                             ' rows it wrote.
                             s.Button3.PerformClick()
                         End Sub)
        ' The extra due is stored with scholtype 'Additional -' followed by the purpose text, and
        ' its amount is the pre-tax 1000.00.
        Assert.Equal("1000.00", CStr(Scalar("sovereign", "select amt from feedues where eno=@p0 and scholtype='Additional -Late fee'", Eno)))
        ' The payment row carries the instrument number, the 1180.00 amount and 180.00 tax, the
        ' programme from eexportqq, currentcode 16 and payfor '-Late fee' built from the purpose.
        Assert.Equal("654321|1180.00|180.00|JE16|16|-Late fee", CStr(Scalar("sovereign", "select concat(instrumentno, '|', insamount, '|', instax, '|', programcode, '|', currentcode, '|', payfor) from payments where enrollmentno=@p0", Eno)))
    End Sub

    ' ST Collection: the enrollment's service tax difference (str15_1) collected in one (str15_2),
    ' and its acknowledgement %TEMP%\<eno>_str.pdf (programme, collection, the centre's company).
    <Fact>
    Public Sub ServiceTaxDifferenceIsCollectedInOne()
        Const Eno = "16S0011160001"
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), Eno & "_str.pdf")
        ' File.Delete does nothing if the file is missing, and deleting first ensures that any PDF
        ' read later was written by this run.
        IO.File.Delete(pdf)
        Sql("delete from st15demand where eno=@p0", Eno)
        Sql("delete from st15collections where eno=@p0", Eno)
        Sql("delete from st15companies where centrecode='16'")
        Sql("delete from eexportqq where enrollmentno=@p0", Eno)
        Sql("insert into eexportqq (enrollmentno, programcode, cstudycentre, candidatename) values (@p0, 'JE16', '16', 'KIRAN')", Eno)
        Sql("delete from studycentres where studycentrecode='16'")
        Sql("insert into studycentres (studycentrecode, shortname, companycode) values ('16', 'T16', 'SU')")
        Sql("delete from companies where companycode='SU'")
        Sql("insert into companies (companycode, companyname) values ('SU', 'SOLRENOR Services 16')")
        Sql("delete from banks where bankname='BANK 16'")
        Sql("insert into banks (bankname) values ('BANK 16')")
        ' The demand is 450 over 3 instalments, with a last date 30 days ahead so the collection
        ' still falls within it.
        Sql("insert into st15demand (eno, cstudy, candidatename, totins, amount, lastdate) values (@p0, '16', 'KIRAN', 3, 450, @p1)", Eno, Today.AddDays(30))
        Sql("insert into st15companies values ('16', 'Course Fee', 'SOLRENOR Limited')")
        Sql("delete from payments where enrollmentno=@p0", Eno)
        ' The earlier instrument paid 1000 with tax 123.60; the acknowledgement later shows 140.00
        ' at 14% and the 16.40 difference.
        Sql("insert into payments (enrollmentno, mode, insdated, insdue, instax) values (@p0, 'CHQ', '2015-04-01', 1000, 123.60)", Eno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentStCollection.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.st15collection
                             s.steno.Text = Eno
                             s.Button1.PerformClick()
                             ' Button1 places an str15_1 as the first control of Panel1; the cast
                             ' throws if a different control comes first.
                             Dim one = CType(s.SplitContainer1.Panel1.Controls(0), MSSQL.str15_1)
                             Assert.Equal("450", one.tamt.Text)
                             ' Button2 of str15_1 loads str15_2 into Panel2, which takes its
                             ' favouring account from st15companies for centre 16 and Course Fee.
                             one.Button2.PerformClick()
                             Dim two = CType(s.SplitContainer1.Panel2.Controls(0), MSSQL.str15_2)
                             Assert.Equal("SOLRENOR Limited", two.tacc.Text)
                             two.cmbbank.Text = "BANK 16"
                             two.cmbmode.Text = "CDC"
                             two.tinsno.Text = "777777"
                             two.tdated.Text = Today.ToString("yyyy-MM-dd")
                             two.tamt.Text = "450"
                             ' Button1 of str15_2 records the collection and writes the
                             ' acknowledgement PDF into the temp folder.
                             two.Button1.PerformClick()
                         End Sub)
        ' The collection row must hold the 450 entered and the favouring account shown in tacc.
        Assert.Equal("450|SOLRENOR Limited", CStr(Scalar("sovereign", "select concat(insamt, '|', fav) from st15collections where eno=@p0", Eno)))
        ' The raw content stream of page 1 is decoded as ASCII; text drawn on the page appears
        ' there as literal strings in parentheses, which the checks search for.
        Dim page = System.Text.Encoding.ASCII.GetString(New iTextSharp.text.pdf.PdfReader(pdf).GetPageContent(1))
        For Each shown In {"(KIRAN)", "(JE16)", "(For SOLRENOR Services 16)"}
            Assert.Contains(shown, page)
        Next
        ' The old instrument and the collection, each cell under its heading, in the headings' order.
        Dim last = -1
        ' The expected sequence is the old instrument's mode, date, due and tax, then 140.00 (1000
        ' × 14%) and 16.40 (140.00 − 123.60), then the new collection's mode, date, amount, bank
        ' and number.
        For Each shown In {"CHQ", "01-04-2015", "1000.00", "123.60", "140.00", "16.40", "CDC", Today.ToString("dd-MM-yyyy"), "450", "BANK 16", "777777"}
            ' Each search starts just past the previous match, so a value found only before it
            ' counts as out of order. A missing value gives −1, which fails the check even on the
            ' first pass, where last is −1.
            Dim at = page.IndexOf("(" & shown & ")", last + 1)
            Assert.True(at > last, shown)
            last = at
        Next
    End Sub

    ' ST Collection, instrument by instrument (str15_each): Proceed writes the acknowledgement, a page
    ' a company with the enrollment's details, its dues with the tax and its instruments.
    <Fact>
    Public Sub ServiceTaxAcknowledgementListsTheDuesAndInstrumentsOfTheCompany()
        Const Eno = "16K0011160001"
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), Eno & "_st.pdf")
        ' The image file of this enrollment's name in temp is removed, so each run starts without
        ' it.
        IO.File.Delete(IO.Path.Combine(IO.Path.GetTempPath(), Eno & ".jpg"))
        Dim png As New IO.MemoryStream
        ' A 4×4 bitmap saved as PNG supplies bytes for the company's image column, the fourth
        ' value of the companies insert.
        Dim bmp As New Drawing.Bitmap(4, 4)
        bmp.Save(png, Drawing.Imaging.ImageFormat.Png)
        ' These are assigned inside the UI callback at the third pass and read after RunUi
        ' returns.
        Dim page As String = Nothing, pages As Integer
        ' Each entry pairs a table with the column that holds the enrollment number there, split
        ' on the bar.
        For Each t In {"st15demand|eno", "enrollments|enrollmentno", "feedues|eno", "payments|enrollmentno"}
            Sql("delete from " & t.Split("|"c)(0) & " where " & t.Split("|"c)(1) & "=@p0", Eno)
        Next
        Sql("delete from StudentID where studID='S16K'")
        Sql("delete from companies where companycode='FF'")
        Sql("delete from accounts where accnicname='FF16'")
        Sql("insert into st15demand (eno, cstudy, candidatename, totins, amount) values (@p0, '16', 'RAVI', 1, 0)", Eno)
        Sql("insert into enrollments (enrollmentno, sid, regno, cstudycentre, cprogram, enrollmentdate) values (@p0, 'S16K', '16R0011160001', '16', 'JE16', '2015-04-10')", Eno)
        Sql("insert into StudentID (studID, CandidateName, FatherName, sex) values ('S16K', 'RAVI', 'MOHAN', 1)")
        ' The company is inserted by position with its address; the acknowledgement is expected to
        ' print that address.
        Sql("insert into companies values ('FF', 'SOLRENOR Foundation 16', 'Road 16', @p0)", png.ToArray())
        Sql("insert into accounts (accname, accnicname, centres) values ('SOLRENOR Foundation 16', 'FF16', '*')")
        ' Two dues of 1000 and 500 at 14% give tax 210.00 and a grand total of 1710.00, equal to
        ' the one instrument of 1710 seeded next.
        Sql("insert into feedues (eno, feehead, amt, st, favour) values (@p0, 'TF', 1000, 14, 'SOLRENOR Foundation 16'), (@p0, 'BF', 500, 14, 'SOLRENOR Foundation 16')", Eno)
        Sql("insert into payments (enrollmentno, mode, instrumentno, insdated, drawnfrom, insamount, accountname, receiptno) values (@p0, 'CHQ', '161616', '2015-07-01', 'BANK 16', 1710, 'FF16', 'R16/1')", Eno)
        Dim boxes = LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentStCollection.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.st15collection
                             s.steno.Text = Eno
                             s.Button1.PerformClick()
                             CType(s.SplitContainer1.Panel1.Controls(0), MSSQL.str15_1).Button1.PerformClick()
                             ' Proceed three times in the session: the second writes the file again, on one page.
                             For i = 1 To 3
                                 ' The third time without the enrollment's row: the details stay blank.
                                 If i = 3 Then
                                     ' This reads the file written by the second Proceed, before
                                     ' the third one overwrites it.
                                     Dim second As New iTextSharp.text.pdf.PdfReader(pdf)
                                     pages = second.NumberOfPages
                                     page = Text.Encoding.ASCII.GetString(second.GetPageContent(1))
                                     ' The enrollment row is removed only for the third pass, so
                                     ' that the file it leaves shows the details blank while dues
                                     ' and instruments still print.
                                     Sql("delete from enrollments where enrollmentno=@p0", Eno)
                                 End If
                                 ' Proceed writes the PDF and then opens it; only the opening
                                 ' fails on a machine without a viewer, so the Win32Exception is
                                 ' swallowed and the loop goes on.
                                 Try
                                     CType(s.SplitContainer2.Panel1.Controls(0), MSSQL.str15_each).Button3.PerformClick()
                                 Catch ex As ComponentModel.Win32Exception
                                     ' Opening the PDF needs a viewer, which this machine has not.
                                 End Try
                             Next
                         End Sub)
        ' No message box may appear in any of the three passes, not even on the one without an
        ' enrollment row.
        Assert.Empty(boxes)
        ' One page after the second pass shows the rewrite replaced the file instead of appending
        ' a second copy.
        Assert.Equal(1, pages)
        ' The 210.00 is 14% of the 1500 in dues, and the reference line carries the payment's
        ' receipt number.
        For Each shown In {"(RAVI)", "(MOHAN)", "(Service Tax @ 14%)", "(210.00)", "(Grand Total)", "(1710.00)", "(BANK 16)", "(Ref : R16/1)", "(Road 16)"}
            Assert.Contains(shown, page)
        Next
        Dim reader As New iTextSharp.text.pdf.PdfReader(pdf)
        Assert.Equal(1, reader.NumberOfPages)
        ' This is the third pass's file: it still has one page, lacks the candidate's name, and
        ' keeps the total and receipt reference.
        Dim blank = System.Text.Encoding.ASCII.GetString(reader.GetPageContent(1))
        Assert.DoesNotContain("(RAVI)", blank)
        Assert.Contains("(Grand Total)", blank)
        Assert.Contains("(Ref : R16/1)", blank)
    End Sub

    <Fact>
    Public Sub NeftControlListsTheSuccessfulPaymentsOfTheCheckedAccount()
        Scalar("agent", "delete from nefttransactions where acno like '16%'")
        Scalar("agent", "delete from neftaccounts where acno like '16%'")
        ' Two accounts are seeded so that checking one of them has something to exclude.
        Scalar("agent", "insert into neftaccounts values ('16001', 'COLLECTION 16'), ('16002', 'OTHER 16')")
        ' Only R1 is both on account 16001 and marked S: R2 on the same account has status U, and
        ' R3 is S on the other account.
        Scalar("agent", "insert into nefttransactions (acno, regno, amount, txndate, paymentstatus) values ('16001', 'R1', 500, @p0, 'S'), ('16001', 'R2', 600, @p0, 'U'), ('16002', 'R3', 700, @p0, 'S')", Today)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentNeftControl.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.NEFTcontrol
                             s.clac.SetItemChecked(s.clac.Items.IndexOf("16001 COLLECTION 16"), True)
                             ' rbsuccess limits the listing to successful payments; without it R2
                             ' would also be listed.
                             s.rbsuccess.Checked = True
                             s.Button1.PerformClick()
                             Dim rows = CType(s.dgschol1.DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             Assert.Equal("R1", rows(0)("regno"))
                         End Sub)
    End Sub

    ' Axis Bank Transactions: a transaction left for a hand (Manual) opens EditTxn from its row; sent
    ' for reprocessing, it is matched to the payment of its deposit slip (same instrument, amount).
    <Fact>
    Public Sub AxisTransactionSentForReprocessingMatchesThePaymentOfItsSlip()
        ' The transaction, pickup and payment rows span three catalogs, each cleared before
        ' seeding so the single transaction row is the only match.
        Scalar("solrenor_com", "delete from axisbtxn where pickuplocation='P16'")
        Scalar("institute_com", "delete from pickupview where piccode='P16'")
        ' The pickup row ties pickup location P16 to centre 16, which gives the 16$P16 entry
        ' checked below.
        Scalar("institute_com", "insert into pickupview values ('16', 'P16', '16')")
        Sql("delete from payments where instrumentid='16/CF/X/0001'")
        Sql("delete from dbsdepositslip where instrumentid='16/CF/X/0001'")
        ' The payment stores the instrument number as 000777 and the amount as 1180, while the
        ' transaction has 777 and 1180.00; the expected match shows these count as the same
        ' instrument and amount.
        Sql("insert into payments (instrumentid, instrumentno, insamount, status) values ('16/CF/X/0001', '000777', 1180, 'ACCOUNTED')")
        Sql("insert into dbsdepositslip values ('16/CF/X/0001', '4216')")
        ' The transaction starts as NoMatch with remark type Manual, and its slip reference
        ' SLIP-4216 corresponds to deposit slip 4216 recorded for the payment.
        Scalar("solrenor_com", "insert into axisbtxn (pickuplocation, txntype, txndate, realdate, instrumentamount, insadditionalinformation1, instno, dataflag, remarktype) values ('P16', 'Col', @p0, @p0, '1180.00', 'SLIP-4216', '777', 'NoMatch', 'Manual')", Today)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsAxisBankTransactions.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Axisb
                             s.clstudy.SetItemChecked(s.clstudy.Items.IndexOf("16$P16"), True)
                             ' The checked centres take effect only in the list's LostFocus
                             ' handler, which is invoked here because the test never moves focus.
                             Invoke(s, "clstudy_LostFocus")
                             s.Button10.PerformClick()
                             ' A Manual row shows an edit link in its first cell; this confirms
                             ' the row was listed before it is clicked.
                             Assert.Equal("Click to Edit", s.DataGridView1.Item(0, 0).Value)
                             ' The cell-click handler is invoked directly with column 0, row 0,
                             ' which opens EditTxn for that transaction.
                             s.GetType().GetMethod("DataGridView1_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s, {s.DataGridView1, New DataGridViewCellEventArgs(0, 0)})
                             Dim t = MSSQL.My.MyProject.Forms.EditTxn
                             ' checkbox2 sends the transaction for reprocessing when Button1
                             ' saves.
                             t.checkbox2.Checked = True
                             t.Button1.PerformClick()
                         End Sub)
        ' After reprocessing, the transaction is flagged RecoMatch and mapped to the payment's
        ' instrument id.
        Assert.Equal("RecoMatch|16/CF/X/0001", CStr(Scalar("solrenor_com", "select concat(dataflag, '|', mappedinstrumentid) from axisbtxn where pickuplocation='P16'")))
    End Sub

    ' Service Tax Revision 2015 Circular: the checked centre's batches, and one letter a student of
    ' the checked batch in the PDF (its payee and the 1.64% more of the instalments due).
    <Fact>
    Public Sub ServiceTaxCircularHasALetterForEachStudentOfTheBatch()
        Const Eno = "16C0011160001"
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), "Strd2015.pdf")
        IO.File.Delete(pdf)
        Sql("delete from st15demand where cstudy='16'")
        Sql("delete from st15companies where centrecode='16'")
        Sql("delete from studycentres where studycentrecode='16'")
        Sql("delete from eexportqq where enrollmentno=@p0", Eno)
        Sql("delete from feedues where eno=@p0", Eno)
        ' The demand row names batch B16 under centre 16; lbatch lists that batch once the centre
        ' is checked.
        Sql("insert into st15demand (eno, cstudy, candidatename, batch) values (@p0, '16', 'NISHA', 'B16')", Eno)
        Sql("insert into st15companies values ('16', 'Course Fee', 'SOLRENOR Limited')")
        Sql("insert into studycentres (studycentrecode, shortname) values ('16', 'T16')")
        Sql("insert into eexportqq (enrollmentno, candidatename, cstudycentre, programcode, studybatch) values (@p0, 'NISHA', '16', 'JE16', 'B16')", Eno)
        ' Only the due of 1000 accounts for the 16.4 expected in the letter (1000 × 1.64%);
        ' counting the 500 as well would give 24.6.
        Sql("insert into feedues (eno, amt, st, duedate) values (@p0, 1000, 12.36, '2015-07-01'), (@p0, 500, 12.36, '2015-04-01')", Eno)
        Dim boxes = LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentServiceTaxRevision2015Circular.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.str15_demand
                             ' The item is selected before it is checked so that SelectedIndex
                             ' points at it; the text joins code and short name with a hyphen.
                             s.lstudy.SelectedItem = "16-T16"
                             s.lstudy.SetItemChecked(s.lstudy.SelectedIndex, True)
                             ' lbatch is filled only by the centre list's LostFocus handler, which
                             ' is invoked directly.
                             Invoke(s, "lstudy_LostFocus")
                             s.lbatch.SetItemChecked(s.lbatch.Items.IndexOf("B16"), True)
                             ' Twice in the session: the second writes the file again.
                             s.Button2.PerformClick()
                             ' A second Button2 rewrites the file; the one-page assertion below
                             ' shows the letters were not appended a second time.
                             s.Button2.PerformClick()
                         End Sub)
        Assert.Empty(boxes)
        Dim reader As New iTextSharp.text.pdf.PdfReader(pdf)
        Assert.Equal(1, reader.NumberOfPages)
        Dim page = System.Text.Encoding.ASCII.GetString(reader.GetPageContent(1))
        Assert.Contains("(NISHA)", page)
        ' 16.4 is 1.64% of the 1000 due; the letter's payee is the account mapped in
        ' st15companies.
        Assert.Contains("INR 16.4/-", page)
        Assert.Contains("SOLRENOR Limited", page)
    End Sub

    ' Cash MIS: an adjustment added for a centre (cashMIS1) shows among the adjustment entries.
    <Fact>
    Public Sub CashMisListsTheAdjustmentAddedForTheCentre()
        ' Only centre 16's cash rows are cleared, so the adjustment added in this run is the one
        ' row expected for that centre.
        Scalar("solrenor_com", "delete from axisbcash where mappedcentrecode='16'")
        Sql("delete from studycentres where studycentrecode='16'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('16', 'T16')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsCashMis.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.CashMIS
                             ' The item text joins code and short name with a colon, and it is
                             ' both checked and selected, as the adjustment form takes the
                             ' selected centre.
                             Dim i = s.clstudy.Items.IndexOf("16:T16")
                             s.clstudy.SetItemChecked(i, True)
                             s.clstudy.SelectedIndex = i
                             ' LinkLabel raises LinkClicked from its protected OnLinkClicked,
                             ' which is invoked through reflection with the first link, to open
                             ' cashMIS1 as a click would.
                             GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s.LinkLabel3, {New LinkLabelLinkClickedEventArgs(s.LinkLabel3.Links(0))})
                             Dim a = MSSQL.My.MyProject.Forms.cashMIS1
                             a.Ccode.Text = "SOLRENOR"
                             ' The date is entered as eight digits, day, month and year with no
                             ' separators, the form the adjustment screen's text box takes.
                             a.tdate.Text = Today.ToString("ddMMyyyy")
                             a.tamount.Text = "250"
                             a.trem.Text = "short deposit"
                             a.Button1.PerformClick()
                             ' RadioButton1 selects adjustment entries, and Button10 lists them
                             ' for the checked centre.
                             s.RadioButton1.Checked = True
                             s.Button10.PerformClick()
                             Dim rows = CType(s.DataGridView1.DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             ' The remark typed into cashMIS1 comes back in the Fremarks column,
                             ' showing the listed row is the new adjustment.
                             Assert.Equal("short deposit", rows(0)("Fremarks"))
                         End Sub)
    End Sub

    ' Fee approval: a request raised (feeapprove's procedure; no file in the checkout opens feeapprove) is
    ' approved in Fee Collection Approval (feeapprove1).
    <Fact>
    Public Sub FeeApprovalRequestIsRaisedAndApproved()
        ' The whole fee_approval table is emptied so Button6 can find only the request raised
        ' next.
        Sql("delete from fee_approval")
        ' The stored procedure raises the request the way the raising screen would, recording the
        ' raiser's id for the mail sent on approval.
        Sql("exec feeapprovalreq @eno='16R0001', @centrecode='11', @programcode='JE16', @feeplancode='FP1', @raiserremark='pays in two parts', @raisedby='13983-ADMIN'")
        ' The mail directory sits five levels above the test binaries, under .services/mail/new,
        ' where each delivered message is a file.
        Dim maildir = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", ".services", "mail", "new"))
        ' Listing the files before the UI runs lets the check afterwards pick out only the message
        ' this approval sent.
        Dim before = IO.Directory.GetFiles(maildir)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim main = MSSQL.My.MyProject.Forms.Form1
                             main.mnuEnrollmentFeeCollectionApproval.PerformClick()
                             Dim a = MSSQL.My.MyProject.Forms.feeapprove1
                             ' Button6 loads the pending request; the enrollment shown must be the
                             ' one raised above.
                             a.Button6.PerformClick()
                             Assert.Equal("16R0001", a.Leno.Text)
                             a.RadioButton1.Checked = True
                             a.tremark.Text = "approved"
                             ' RadioButton1 approves, and Button1 saves the decision with the
                             ' remark and the approver.
                             a.Button1.PerformClick()
                         End Sub)
        ' Approval sets approvalstatus to 1 and records the logged-in user's id as approver.
        Assert.Equal("1|13983-ADMIN", CStr(Scalar("sovereign", "select concat(approvalstatus, '|', approvedby) from fee_approval where eno='16R0001'")))
        ' The raiser (passpass by position: name 1, address 6) is told by mail.
        Dim mail = IO.File.ReadAllText(IO.Directory.GetFiles(maildir).Except(before).Single())
        Assert.Contains("To: admin010@example.org", mail)
        Assert.Contains("Dear Mr./Ms. ADMIN<", mail)
    End Sub

    ' Enrollment screen: a validity date lists the centres of the result's scholarships, a centre its
    ' programmes, a programme its waivers.
    <Fact>
    Public Sub EnrollmentScreenListsCentresProgrammesAndWaiversOfTheValidity()
        Dim till = Today.AddDays(10)
        Sql("delete from testresults where regno='16T0002'")
        Sql("delete from resultscholarships where regno='16T0002'")
        ' Only validity1 is in the future, and the test expects rbvalid2 to be disabled; validity1
        ' is the one chosen.
        Sql("insert into testresults (regno, candidatename, validity1, validity2, validity3) values ('16T0002', 'DEV', @p0, '1900-01-01', '1900-01-01')", till)
        ' The scholarship for centre 16 carries the same date as validity1, and the one for centre
        ' 17 a day later; only centre 16 is expected in clcentres.
        Sql("insert into resultscholarships values ('16T0002', '16', 'JE16', 'Tuition 50%', @p0), ('16T0002', '17', 'JE16', 'Hostel', @p1)", till, till.AddDays(1))
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentEnrollmentScreen.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Enroll
                             s.trno.Text = "16T0002"
                             s.Button4.PerformClick()
                             Assert.Equal("DEV", s.tname.Text)
                             Assert.False(s.rbvalid2.Enabled)
                             s.rbvalid1.Checked = True
                             ' Exactly one centre shows that the scholarship dated a day later
                             ' does not count for the chosen validity.
                             Assert.Equal(1, s.clcentres.Items.Count)
                             s.clcentres.SetItemChecked(0, True)
                             ' Programmes and then waivers fill only in the LostFocus handlers of
                             ' the centre and programme lists, invoked in that order, since each
                             ' list feeds the next.
                             Invoke(s, "clcentres_LostFocus")
                             s.clprograms.SetItemChecked(0, True)
                             Invoke(s, "clprograms_LostFocus")
                             ' The waiver listed is the scholarship name of the centre 16 row for
                             ' programme JE16.
                             Assert.Equal("Tuition 50%", s.clwaivers.Items(0))
                         End Sub)
    End Sub
End Class
