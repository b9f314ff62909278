Imports Xunit

' The enrollment reports, the scholarship and the service tax 2015 screens, each opened as its
' opener does after the login.
Public Class ReportsAndFeesTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ''' <summary>
    ''' Gathers the DataTable behind each DataGridView that sits directly in the report viewer's
    ''' controls, so a test can find the bill grid without knowing where it is. A grid bound to
    ''' anything other than a DataTable makes the CType throw.
    ''' </summary>
    Private Shared Function Bill(ByVal s As MSSQL.reports) As IEnumerable(Of DataTable)
        Return s.CrystalReportViewer1.Controls.OfType(Of DataGridView)().Select(Function(g) CType(g.DataSource, DataTable))
    End Function

    ' Enrollment Reports: a receipt number with one slash picked from the enrollment's receipts shows
    ' its bill (the text after the slash ran to a Substring of length -1).
    <Fact>
    Public Sub EnrollmentReportsShowTheBillOfAReceiptWithOneSlash()
        ' The enrollment number is fixed, so the deletes below clear rows a previous run left
        ' before the same rows go in again.
        Const Eno = "56E0000000001"
        ' The shared enrollment.ENO and modGlob.REPORTNO are saved here and restored in Finally,
        ' so what this run leaves in the default form instance and the module does not carry into
        ' later tests.
        Dim eno0 = MSSQL.My.MyProject.Forms.enrollment.ENO
        Dim report0 = MSSQL.modGlob.REPORTNO
        ' Payments go first, then the enrollment, so the inserts start from exactly one enrollment
        ' with exactly one payment, receipt R56/1, which holds a single slash.
        Sql("delete from payments where enrollmentno=@p0", Eno)
        Sql("delete from enrollments where enrollmentno=@p0", Eno)
        Sql("insert into enrollments (enrollmentno, enrollmentdate) values (@p0, '2024-02-03')", Eno)
        Sql("insert into payments (enrollmentno, receiptno) values (@p0, 'R56/1')", Eno)
        Try
            LoginTests.RunUi(Sub()
                                 LoginTests.Login("13983", "reg2010")
                                 MSSQL.My.MyProject.Forms.Form1.mnuReportsEnrollmentReports.PerformClick()
                                 Dim s = MSSQL.My.MyProject.Forms.reports
                                 ' ENO is set after the screen is open and before Button5 is
                                 ' clicked. Setting a ComboBox's SelectedItem to an item it does
                                 ' not hold changes nothing, so the next line takes effect only if
                                 ' Button5 has put R56/1 into accountcat.
                                 MSSQL.My.MyProject.Forms.enrollment.ENO = Eno
                                 s.Button5.PerformClick()
                                 s.accountcat.SelectedItem = "R56/1"
                                 ' Passes when any grid in the viewer has an enrollmentno column,
                                 ' exactly one row, and that row's enrollmentno is the test
                                 ' number. Eno.Equals returns False for DBNull or a non-string
                                 ' cell instead of throwing.
                                 Assert.Contains(Bill(s), Function(r) r.Columns.Contains("enrollmentno") AndAlso r.Rows.Count = 1 AndAlso Eno.Equals(r.Rows(0)("enrollmentno")))
                             End Sub)
        Finally
            MSSQL.My.MyProject.Forms.enrollment.ENO = eno0
            MSSQL.modGlob.REPORTNO = report0
        End Try
    End Sub

    ' Scholarship (scholadd), a fixed-amount one over two fee heads: each head's discount is its own
    ' value (each took the first value of the list).
    <Fact>
    Public Sub FixedScholarshipGivesEachFeeHeadItsOwnValue()
        ' The same number is the enrollment in feedues and the scholarship code typed into scholc,
        ' so both cleanups key on it.
        Const Eno = "56H0011160001"
        Sql("delete from feedues where eno=@p0", Eno)
        Sql("delete from otherschols where scholcode=@p0", Eno)
        ' Two dues due today: TF at 1000 and BF at 800. The scholarship's rows are later told
        ' apart from these because their amounts are below zero.
        Sql("insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable) values " &
            "(@p0, 'Course', 'TF', 1000, 18, @p1, 'DD', 'Course Fee', 'SOLRENOR Limited', ''), (@p0, 'Course', 'BF', 800, 18, @p1, 'DD', 'Course Fee', 'SOLRENOR Limited', '')", Eno, Today.ToString("yyyy-MM-dd"))
        ' RunUi returns the message-box texts shown while the block ran. The success text is
        ' looked for among them.
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         ' The fee form gets the enrollment in Label1 and its
                                         ' dgcollections grid is filled with the dues summed per
                                         ' head. With the rows above this gives one row each for
                                         ' TF 1000 and BF 800, before scholadd opens.
                                         Dim fees = MSSQL.My.MyProject.Forms.enrollment1
                                         fees.Label1.Text = Eno
                                         fees.Show()
                                         MSSQL.modGlob.viewTableMaster2("select eno,feehead ,sum(amt) as amt,st,duedate,min(mode) as mode,min(feecategory) as feecategory,favour,refundable from feedues where eno='" & Eno & "' group by duedate,eno,feehead,st,favour,refundable", "feedetails1", fees.dgcollections)
                                         Dim s = MSSQL.My.MyProject.Forms.scholadd
                                         s.Show()
                                         s.scholt.Text = "BURSARY"
                                         s.scholc.Text = Eno
                                         s.schold.Text = "ON MERIT"
                                         ' Heads and values are comma lists taken position by
                                         ' position: TF pairs with 500 and BF with 300.
                                         s.scholf.Text = "TF,BF"
                                         s.scholp.Text = "net"
                                         s.scholv.Text = "500,300"
                                         s.cfeecat.Text = "Course Fee"
                                         s.Button1.PerformClick()
                                     End Sub)
        Assert.Contains("Sucessfully Inserted.", boxes)
        ' Only negative rows are summed, so the original 1000 and 800 dues do not count. TF must
        ' total exactly -500 and BF -300, which fails if both heads get the same value.
        Assert.Equal(-500D, CDec(Sql("select sum(amt) from feedues where eno=@p0 and feehead='TF' and amt < 0", Eno)))
        Assert.Equal(-300D, CDec(Sql("select sum(amt) from feedues where eno=@p0 and feehead='BF' and amt < 0", Eno)))
    End Sub

    ' ST Collection (str15_2): Save after a missing bank was told and then picked stores the collection
    ' (the button stayed disabled after the message).
    <Fact>
    Public Sub ServiceTaxCollectionSavesAfterAMissingBankIsPicked()
        Const Eno = "56S0011160001"
        Sql("delete from st15demand where eno=@p0", Eno)
        Sql("delete from st15collections where eno=@p0", Eno)
        ' The st15companies row for centre 56 is inserted below without a column list. That insert
        ' therefore depends on the table having exactly three columns in that order.
        Sql("delete from st15companies where centrecode='56'")
        Sql("delete from eexportqq where enrollmentno=@p0", Eno)
        Sql("insert into eexportqq (enrollmentno, programcode, cstudycentre, candidatename) values (@p0, 'JE16', '56', 'KIRAN')", Eno)
        Sql("delete from studycentres where studycentrecode='56'")
        ' Centre 56 points to company SU, and ST BANK is added to banks, so the enrollment's
        ' centre, company and the bank the test picks all exist.
        Sql("insert into studycentres (studycentrecode, shortname, companycode) values ('56', 'T56', 'SU')")
        Sql("delete from companies where companycode='SU'")
        Sql("insert into companies (companycode, companyname) values ('SU', 'SOLRENOR Services 16')")
        Sql("delete from banks where bankname='ST BANK'")
        Sql("insert into banks (bankname) values ('ST BANK')")
        ' The demand is 3 instalments totalling 450, due in 30 days. It matches the 450 typed into
        ' tamt.
        Sql("insert into st15demand (eno, cstudy, candidatename, totins, amount, lastdate) values (@p0, '56', 'KIRAN', 3, 450, @p1)", Eno, Today.AddDays(30))
        Sql("insert into st15companies values ('56', 'Course Fee', 'SOLRENOR Limited')")
        Sql("delete from payments where enrollmentno=@p0", Eno)
        Sql("insert into payments (enrollmentno, mode, insdated, insdue, instax) values (@p0, 'CHQ', '2015-04-01', 1000, 123.60)", Eno)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentStCollection.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.st15collection
                                         s.steno.Text = Eno
                                         ' Button1 loads the enrollment. The two part screens are
                                         ' taken as the first control of each SplitContainer1
                                         ' panel, so the CType throws if another control comes
                                         ' first.
                                         s.Button1.PerformClick()
                                         CType(s.SplitContainer1.Panel1.Controls(0), MSSQL.str15_1).Button2.PerformClick()
                                         Dim two = CType(s.SplitContainer1.Panel2.Controls(0), MSSQL.str15_2)
                                         two.cmbmode.Text = "CDC"
                                         two.tinsno.Text = "565656"
                                         two.tdated.Text = Today.ToString("yyyy-MM-dd")
                                         two.tamt.Text = "450"
                                         ' The first Save has cmbbank empty and must raise the
                                         ' bank message. The second, after ST BANK is picked, must
                                         ' store the collection, read back as amount and bank
                                         ' joined by a bar: 450 and ST BANK give 450|ST BANK.
                                         two.Button1.PerformClick()
                                         two.cmbbank.Text = "ST BANK"
                                         two.Button1.PerformClick()
                                     End Sub)
        Assert.Contains("Please select a bank name.", boxes)
        Assert.Equal("450|ST BANK", CStr(Sql("select concat(insamt, '|', insbank) from st15collections where eno=@p0", Eno)))
    End Sub

    ' ST Instruments' Proceed (str15_each) for dues with a company whose payments all went to another
    ' account: the company's page still has its dues schedule (the section stopped after the header).
    <Fact>
    Public Sub ServiceTaxAcknowledgementDrawsTheDuesOfACompanyWithNoPaymentOfItsOwn()
        Const Eno = "56K0011160001"
        ' The PDF is deleted first, so the PdfReader at the end reads the file this run writes.
        ' File.Delete does nothing if the file is absent.
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), Eno & "_st.pdf")
        IO.File.Delete(pdf)
        ' A 4x4 PNG built in memory fills the image column of the positional companies insert
        ' below.
        Dim png As New IO.MemoryStream
        Dim bmp As New Drawing.Bitmap(4, 4)
        bmp.Save(png, Drawing.Imaging.ImageFormat.Png)
        ' Each entry is table|key column, split on the bar to build its delete: "feedues|eno"
        ' gives delete from feedues where eno=@p0.
        For Each t In {"st15demand|eno", "enrollments|enrollmentno", "feedues|eno", "payments|enrollmentno"}
            Sql("delete from " & t.Split("|"c)(0) & " where " & t.Split("|"c)(1) & "=@p0", Eno)
        Next
        Sql("delete from StudentID where studID='S56K'")
        Sql("delete from companies where companycode='FF'")
        Sql("insert into st15demand (eno, cstudy, candidatename, totins, amount) values (@p0, '16', 'RAVI', 1, 0)", Eno)
        Sql("insert into enrollments (enrollmentno, sid, regno, cstudycentre, cprogram, enrollmentdate) values (@p0, 'S56K', '56R0011160001', '16', 'JE16', '2015-04-10')", Eno)
        Sql("insert into StudentID (studID, CandidateName, FatherName, sex) values ('S56K', 'RAVI', 'MOHAN', 1)")
        Sql("insert into companies values ('FF', 'SOLRENOR Foundation 16', 'Road 16', @p0)", png.ToArray())
        ' The company has one due, TF 1000 at 14, while the only payment goes to account NOCOMP.
        ' The expected page shows Service Tax @ 14% and 1000 + 140 = 1140.00.
        Sql("insert into feedues (eno, feehead, amt, st, favour) values (@p0, 'TF', 1000, 14, 'SOLRENOR Foundation 16')", Eno)
        Sql("insert into payments (enrollmentno, mode, instrumentno, insdated, drawnfrom, insamount, accountname, receiptno) values (@p0, 'CHQ', '565656', '2015-07-01', 'ST BANK', 999, 'NOCOMP', 'R56/1')", Eno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentStCollection.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.st15collection
                             s.steno.Text = Eno
                             s.Button1.PerformClick()
                             CType(s.SplitContainer1.Panel1.Controls(0), MSSQL.str15_1).Button1.PerformClick()
                             ' Only the Win32Exception from launching a viewer is swallowed. Any
                             ' other failure in Button3 still fails the test.
                             Try
                                 CType(s.SplitContainer2.Panel1.Controls(0), MSSQL.str15_each).Button3.PerformClick()
                             Catch ex As ComponentModel.Win32Exception
                                 ' Opening the PDF needs a viewer, which this machine has not.
                             End Try
                         End Sub)
        ' Page 1's raw content stream is read as ASCII and searched for PDF literal strings, which
        ' appear in parentheses. The checks therefore hold only when each text is written as one
        ' literal, not as hex or split runs.
        Dim page = System.Text.Encoding.ASCII.GetString(New iTextSharp.text.pdf.PdfReader(pdf).GetPageContent(1))
        For Each shown In {"(RAVI)", "(Particulars of Fee)", "(Service Tax @ 14%)", "(1140.00)"}
            Assert.Contains(shown, page)
        Next
    End Sub
End Class
