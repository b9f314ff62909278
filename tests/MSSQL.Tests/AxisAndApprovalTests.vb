Imports Xunit

' Axis Bank Applications (axis), Fee Collection Approval (feeapprove1), Batch Association
' (batchassociate3), Axis Bank Transactions (Axisb) and Search Registration (Search), each opened
' from Form1's menu after the login.
Public Class AxisAndApprovalTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ''' <summary>
    ''' Logs in, clicks the menu item, then returns the default axis form from My.Forms that the
    ''' click shows. It drives forms, so callers run it inside RunUi.
    ''' </summary>
    Private Shared Function OpenAxis() As MSSQL.axis
        LoginTests.Login("13983", "reg2010")
        MSSQL.My.MyProject.Forms.Form1.mnuReportsAxisBankApplications.PerformClick()
        Return MSSQL.My.MyProject.Forms.axis
    End Function

    ' Three bank rows of one form name, the middle one alone with a pay-in slip: Next, Previous and
    ' Last show a row without a slip with an empty slip box, not the slip of the row shown before.
    <Fact>
    Public Sub AxisBankRowButtonsShowAnEmptyBoxForARowWithoutThatColumn()
        Sql("delete from axisbank where formname='AXIS FORM'")
        ' Only the middle row has a slip, so stepping from it to either neighbour is where a slip
        ' left over from the previous row would show.
        Sql("insert into axisbank (brid, tranid, formnumber, formname, payinslipnumber) values ('B54A', 'T1', 'F54A', 'AXIS FORM', null), ('B54B', 'T2', 'F54B', 'AXIS FORM', 'S54B'), ('B54C', 'T3', 'F54C', 'AXIS FORM', null)")
        LoginTests.RunUi(Sub()
                             Dim s = OpenAxis()
                             ' ListBox2 picks the column to search, TextBox1 holds the typed value
                             ' and ListBox1 the matching entry.
                             s.ListBox2.SelectedItem = "FORMNAME"
                             s.TextBox1.Text = "AXIS FORM"
                             s.ListBox1.SelectedItem = "AXIS FORM"
                             ' Trace: Button16 lands on B54A, Button14 steps to B54B with its slip
                             ' and then to B54C. Two presses of Button15 return to B54A, and
                             ' Button14 then Button13 end on B54C.
                             s.Button16.PerformClick()
                             s.Button14.PerformClick()
                             Assert.Equal({"B54B", "S54B"}, {s.tbid.Text, s.tslip.Text})
                             s.Button14.PerformClick()
                             Assert.Equal({"B54C", ""}, {s.tbid.Text, s.tslip.Text})
                             s.Button15.PerformClick()
                             s.Button15.PerformClick()
                             Assert.Equal({"B54A", ""}, {s.tbid.Text, s.tslip.Text})
                             s.Button14.PerformClick()
                             s.Button13.PerformClick()
                             Assert.Equal({"B54C", ""}, {s.tbid.Text, s.tslip.Text})
                         End Sub)
    End Sub

    ' The applications search by registration date: the day listed picks that day's application.
    <Fact>
    Public Sub AxisApplicationSearchByRegistrationDateShowsThatDaysApplication()
        Sql("delete from aapps where candidatename='APP TEST APPLICANT'")
        Sql("insert into aapps (candidatename, tregno, dateregd) values ('APP TEST APPLICANT', 'T541', '2031-03-04')")
        LoginTests.RunUi(Sub()
                             Dim s = OpenAxis()
                             s.Button20.PerformClick()
                             s.ListBox3.SelectedItem = "DATEREGD"
                             ' The day is typed as eight digits, year first, with no separators.
                             s.TextBox9.Text = "20310304"
                             ' Index 0 is the one day listed.
                             s.ListBox4.SelectedIndex = 0
                             ' The name is shown in title case although it is stored in capitals.
                             Assert.Equal({"App Test Applicant", "T541"}, {s.tcname.Text, s.treg.Text})
                         End Sub)
    End Sub

    ' Two pending requests: Last shows the second as record 2 of 2; approving the one raised by a
    ' user code shorter than five characters updates it and says so.
    <Fact>
    Public Sub FeeApprovalCountsRecordsFromOneAndApprovesARequestOfAShortRaiser()
        ' All approval rows are removed, so the form counts exactly the two requests made here.
        Sql("delete from fee_approval")
        Sql("exec feeapprovalreq @eno='54R0001', @centrecode='11', @programcode='JE16', @feeplancode='FP1', @raiserremark='first', @raisedby='13983-ADMIN'")
        ' "ADM" has three characters, which makes it the short raiser. The first request's raiser
        ' is a longer code joined to a name.
        Sql("exec feeapprovalreq @eno='54R0002', @centrecode='11', @programcode='JE16', @feeplancode='FP1', @raiserremark='second', @raisedby='ADM'")
        ' RunUi's result gathers the message texts shown during the run. The check after it
        ' expects the status message alone.
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentFeeCollectionApproval.PerformClick()
                                         Dim a = MSSQL.My.MyProject.Forms.feeapprove1
                                         a.Button6.PerformClick()
                                         ' Button5 lands on the second request, and the status
                                         ' counts records from one, so it reads 2 / 2.
                                         a.Button5.PerformClick()
                                         Assert.Equal("54R0002", a.Leno.Text)
                                         ' The text has two spaces after "in", and the comparison
                                         ' is exact.
                                         Assert.Equal("You are in  record 2 / 2", a.Lstatus.Text)
                                         ' RadioButton1 is checked before Button1, and the
                                         ' request's approvalstatus then becomes 1.
                                         a.RadioButton1.Checked = True
                                         a.tremark.Text = "approved"
                                         a.Button1.PerformClick()
                                     End Sub)
        Assert.Equal({"Status Updated."}, boxes.ToArray())
        Assert.Equal(1, CInt(Sql("select approvalstatus from fee_approval where eno='54R0002'")))
    End Sub

    ' A centre checked and then unchecked: Proceed with no centre hides the entry group again.
    <Fact>
    Public Sub BatchAssociationHidesTheEntryWhenNoCentreIsChecked()
        Sql("delete from studycentres where studycentrecode='54'")
        ' lstudy lists the centre as its code, a space and the short name: "54 T54".
        Sql("insert into studycentres (studycentrecode, shortname) values ('54', 'T54')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBatchAssociation.PerformClick()
                             Dim b = MSSQL.My.MyProject.Forms.batchassociate3
                             ' IndexOf matches the whole item text. A result of -1 would make
                             ' SetItemChecked throw.
                             Dim i = b.lstudy.Items.IndexOf("54 T54")
                             b.lstudy.SetItemChecked(i, True)
                             b.Button3.PerformClick()
                             Assert.Equal("54", b.tstudy.Text)
                             b.lstudy.SetItemChecked(i, False)
                             b.Button3.PerformClick()
                             Assert.Equal("", b.tstudy.Text)
                             Assert.False(b.GroupBox1.Visible)
                         End Sub)
    End Sub
    ' Axis Bank Transactions: a type checked and then dropped by a reload of the types (the dates
    ' changed) no longer filters Proceed, nor does a filter ticked with no value typed.
    <Fact>
    Public Sub AxisTransactionsProceedListsAllWhenNoTypeIsCheckedAndNoFilterValueTyped()
        TestDb.Sql("solrenor_com", "delete from axisbtxn where pickuplocation='P54'")
        TestDb.Sql("institute_com", "delete from pickupview where piccode='P54'")
        TestDb.Sql("institute_com", "insert into pickupview values ('54', 'P54', '54')")
        ' Both rows take Today as @p0 for both dates. One is a Match and one a NoMatch, so a
        ' working type filter shows as 1 row against 2.
        TestDb.Sql("solrenor_com", "insert into axisbtxn (pickuplocation, txntype, txndate, realdate, instrumentamount, dataflag) values ('P54', 'Col', @p0, @p0, '100.00', 'Match'), ('P54', 'Col', @p0, @p0, '200.00', 'NoMatch')", Today)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsAxisBankTransactions.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Axisb
                             s.clstudy.SetItemChecked(s.clstudy.Items.IndexOf("54$P54"), True)
                             ' Checking items in code moves no focus, so the LostFocus handler
                             ' that reads the checks is called directly.
                             Invoke(s, "clstudy_LostFocus")
                             ' The types are compared after Trim, because the listed text may
                             ' carry padding.
                             s.cltype.SetItemChecked(s.cltype.Items.Cast(Of Object).ToList().FindIndex(Function(t) t.ToString().Trim() = "Match"), True)
                             Invoke(s, "cltype_LostFocus")
                             s.Button10.PerformClick()
                             Assert.Equal(1, s.DataGridView1.RowCount)
                             ' After this date change reloads the types, no type is checked, so 2
                             ' rows follow.
                             s.crdate1.Value = s.crdate1.Value.AddDays(-1)
                             s.Button10.PerformClick()
                             Assert.Equal(2, s.DataGridView1.RowCount)
                             s.clfilter.SetItemChecked(s.clfilter.Items.IndexOf("Slipno"), True)
                             Invoke(s, "clfilter_LostFocus")
                             s.Button10.PerformClick()
                             Assert.Equal(2, s.DataGridView1.RowCount)
                         End Sub)
    End Sub

    ' Search Registration for a user whose control centres hold no test centre: the search finds
    ' nothing, with no error.
    <Fact>
    Public Sub SearchRegistrationOfAUserWithoutTestCentresFindsNothing()
        Sql("delete from registration where regno='54S0000001'")
        Sql("insert into registration (regno, testcentre, candidatename) values ('54S0000001', '101', 'SEARCH CANDIDATE')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         ' controlcentres is SQL condition text. Setting it after
                                         ' the login replaces the login's value, and "Z54" is
                                         ' meant to leave no test centre in reach.
                                         MSSQL.My.MyProject.Forms.LoginForm1.controlcentres = "rc like 'Z54'"
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationSearchRegistration.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.Search
                                         s.tnum.Text = "54S0000001"
                                         s.Button1.PerformClick()
                                         Assert.Equal("0 Record(s) Found", s.Label4.Text)
                                     End Sub)
        ' Empty means no message box appeared at all, not even an error.
        Assert.Empty(boxes)
    End Sub

    ''' <summary>
    ''' Calls a non-public instance handler by name through reflection, with the form as sender and
    ''' EventArgs.Empty. A wrong name makes GetMethod return Nothing, so the call throws a
    ''' NullReferenceException.
    ''' </summary>
    Private Shared Sub Invoke(ByVal target As Object, ByVal handler As String)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub
End Class
