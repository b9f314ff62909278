' Event handlers for a candidate entry form, held in part of the partial Quick form class.
' Entering a tab fills its lookup combo boxes, and leaving some fields runs lookups whose results
' feed later ones. CmbProgram sets PROGRAMCODE and the test centre list, then CmbTestCentre
' combines PROGRAMCODE with its own TESTCODE to fill the test dates, so the program has to be left
' before the test centre. Focus events write step-by-step guidance into help1 and help2 and clear
' it on leaving. Leaving the mobile, e-mail or name box searches existing student rows into cmbsid
' and shows Studentidbox, and Button6 splits the chosen comma-joined row back into the name, birth
' date, e-mail and student id fields.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Partial Public Class Quick
    Inherits System.Windows.Forms.Form

    Private Sub TabPage6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage6.Enter
        ' Each entry into the tab reruns the same States query once per combo, so all three state
        ' lists are reloaded separately every time the page is entered.
        LoadTableClient("Select statename from States order by statename", "States", cmbMstate)
        LoadTableClient("Select statename from States order by statename", "States", cmbLstate)
        LoadTableClient("Select statename from States order by statename", "States", cmbPstate)
    End Sub

    Private Sub Splitter3_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub TabPage6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage6.Click

    End Sub

    Private Sub TabPage7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage7.Enter
        ' Both occupation combos are filled from the same query each time the tab is entered.
        LoadTableClient("Select occupation from occupations order by occupation", "Occupations", cmbFoccu)
        LoadTableClient("Select occupation from occupations order by occupation", "Occupations", cmbMoccu)

    End Sub

    Private Sub TabPage8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage8.Enter
        ' Only the state list is filled on entering the page; the school list waits until a pin is
        ' typed and the pin box loses focus.
        LoadTableClient("Select statename from States order by statename", "States", cmbSchstate)
    End Sub

    Private Sub txtSchpin_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchpin.LostFocus
        ' Val reads the leading number of the trimmed pin, so "560001" gives 560001, "56a" gives
        ' 56 and a blank box gives 0. The result is spliced in unquoted as a numeric comparison,
        ' and the school list is reloaded each time the box loses focus.
        LoadTableClient("Select schoolname from Schools Where schoolpin =" & Val(Trim(txtSchpin.Text)) & " order by schoolname", "Schools", cmbSchool)
    End Sub

    Private Sub txtSchpin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchpin.TextChanged

    End Sub

    Private Sub cmbSchool_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchool.LostFocus
        ' The school id is fetched by both the school name and the same Val-parsed pin used to
        ' load the list. Doubling each apostrophe keeps a name such as O'Hara inside the quoted
        ' literal as 'O''Hara'.
        txtSchid.Text = AssignTableClient("Select id from schools where schoolname='" & Replace(cmbSchool.Text, "'", "''") & "' and schoolpin=" & Val(Trim(txtSchpin.Text)), "Schools")
        ' The address fields are disabled only when a non-zero id comes back. An empty or zero
        ' result enables them again.
        If Val(txtSchid.Text) <> 0 Then
            txtSchadd1.Enabled = False
            txtSchcity.Enabled = False
            cmbSchstate.Enabled = False
        Else
            txtSchadd1.Enabled = True
            txtSchcity.Enabled = True
            cmbSchstate.Enabled = True
        End If

    End Sub

    Private Sub cmbSchool_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchool.SelectedIndexChanged

    End Sub

    Private Sub GroupBox8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox8.Enter

    End Sub

    Private Sub Label73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabPage9_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage9.Enter
        ' cmbPaper is filled here whether or not CheckBox4 has made it visible yet.
        LoadTableClient("Select category from categories order by category", "categories", cmbCategory)
        LoadTableClient("Select paper from Newspapers order by paper", "Newspapers", cmbPaper)

    End Sub

    Private Sub CmbMnth_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMnth.LostFocus

    End Sub

    Private Sub CmbYr_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbYr.LostFocus
        ' Leaving the year combo clears the guidance in help2, while leaving the month combo does
        ' nothing.
        help2.Text = ""
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub RadioButton1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.LostFocus
        ' The check runs when the button loses focus, not when its state changes. Nothing in this
        ' file hides txtPregnos again if the button is later unchecked.
        If RadioButton1.Checked = True Then
            txtPregnos.Visible = True
        End If

    End Sub

    Private Sub RadioButton3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.LostFocus
        If RadioButton3.Checked = True Then
            ' This follows the same rule as RadioButton1: txtPenos is shown on leaving a checked
            ' button and is not hidden again in this file.
            txtPenos.Visible = True
        End If

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        ' The message box appears before the paper list is made visible, and unchecking the box
        ' leaves cmbPaper as it is.
        If CheckBox4.Checked = True Then
            MsgBox("Please Select the News Paper")
            cmbPaper.Visible = True
        End If
    End Sub

    Private Sub CmbBoard_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoard.GotFocus
        ' Chr(13) + Chr(10) is a carriage return and line feed, so each pair starts a new line,
        ' and two pairs leave a blank line between the current-step and next-step parts. The class
        ' is named in the text only when CmbClass holds something.
        If CmbClass.Text <> "" Then
            help1.Text = "Current Step:" & Chr(13) + Chr(10) & "Please Select the Board in which candidate is studying class " & CmbClass.Text & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "Use TAB or Mouse to Enter the Percentage the candidate has scored."
        Else
            help1.Text = "Current Step:" & Chr(13) + Chr(10) & "Please Select the Board in which candidate is studying" & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "Use TAB or Mouse to Enter the Percentage the candidate has scored"
        End If
    End Sub

    Private Sub CmbBoard_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoard.LostFocus
        ' Leaving the field clears help1, so each guidance text shows only while its own field has
        ' focus.
        help1.Text = ""
    End Sub

    Private Sub CmbBoard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoard.SelectedIndexChanged

    End Sub

    Private Sub Percentage_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Percentage.GotFocus
        ' This uses the same two-branch pattern as CmbBoard_GotFocus: the class from CmbClass is
        ' named only when that combo is not empty.
        If CmbClass.Text <> "" Then
            help1.Text = "Current Step:" & Chr(13) + Chr(10) & "Please Enter the Percentage the candidate has scored in class " & CmbClass.Text & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "Use TAB or Mouse to Select the Choices of Programs available for the candidate at this moment. If only one choice is available then No need to fill Preference2 and Preference3. If no choice is available then there may not be a schedule for this class."
        Else
            help1.Text = "Current Step:" & Chr(13) + Chr(10) & "Please Enter the Percentage the candidate has scored " & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "Use TAB or Mouse to Select the Choices of Programs available for the candidate at this moment. If only one choice is available then No need to fill Preference2 and Preference3. If no choice is available then there may not be a schedule for this class."
        End If
    End Sub

    Private Sub Percentage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Percentage.LostFocus
        help1.Text = ""
    End Sub

    Private Sub Percentage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Percentage.TextChanged

    End Sub

    Private Sub CmbTestCentre_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTestCentre.GotFocus
        help1.Text = "Current Step:" & Chr(13) + Chr(10) & "Please select the Test Centre from the available list. If the Test centre you are looking for is not in the list, then the Test may not be conducted in the TestCentre, or it may be a Schedule Problem." & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "Use TAB or Mouse to select the Study centre in which student want to Do the SOLRENOR Course."
    End Sub

    Private Sub CmbTestCentre_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTestCentre.LostFocus
        ' Two separate queries fetch the test centre code and its control centre for the same
        ' name. TESTCODE then feeds the date query below, while CONTROLCODE is only stored here.
        TESTCODE = AssignTableServer("Select TestCentrecode from TestCentres where testcentrename='" & Replace(CmbTestCentre.Text, "'", "''") & "'", "TestCentres")
        CONTROLCODE = AssignTableServer("Select controlcentre from TestCentres where testcentrename='" & Replace(CmbTestCentre.Text, "'", "''") & "'", "TestCentres")
        ' PROGRAMCODE comes from CmbProgram_LostFocus, so the dates match the program last left
        ' there. Only dates after the server's current time with stopall null are kept, each
        ' listed once by distinct and earliest first. This filter uses stopall whatever lev holds.
        LoadTableServer("Select distinct testdate from schedules where testdate >getdate()" & "and testcentrecode = '" & TESTCODE & "' " & " and Programcode = '" & PROGRAMCODE & "' and stopall is null order by Testdate ASC", "Schedules", CmbTestDate)
        help1.Text = ""
    End Sub
    Private Sub CmbTestCentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTestCentre.SelectedIndexChanged


    End Sub

    Private Sub CmbProgram_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbProgram.GotFocus
        help1.Text = "Current Step" & Chr(13) + Chr(10) & " Selecting the Choice of available Programs for the candidate" & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "Use TAB or Mouse to select Preference2 and Preference3 - if it is available. Other wise Select the Test Centre in which the student is opted for writing the Test."
    End Sub

    Private Sub CmbProgram_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbProgram.LostFocus
        ' The program code is looked up by its displayed name and kept in PROGRAMCODE for the test
        ' centre query below and the test date query in CmbTestCentre_LostFocus.
        PROGRAMCODE = AssignTableServer("Select Programcode from  Programs where Programname = '" & Replace(CmbProgram.Text, "'", "''") & "' order by ProgramName ASC", "Programs")
        ' When lev is "L3", a centre is offered if it has a future schedule for the program whose
        ' stopexceptl3 is null, so a schedule with stopall set can still qualify. For any other
        ' lev, the schedule's stopall must be null. Either way, centres with no future schedule
        ' for the program drop out.
        If lev = "L3" Then
            LoadTableServer("Select TestCentreName from TestCentres where TestCentres.TestCentreCode in (Select Schedules.TestCentreCode from Schedules where Schedules.TestDate >getdate() and schedules.Programcode ='" & PROGRAMCODE & "' and schedules.stopexceptl3 is null) order by TestCentreName ASC", "TestCentres", CmbTestCentre)
        Else
            LoadTableServer("Select TestCentreName from TestCentres where TestCentres.TestCentreCode in (Select Schedules.TestCentreCode from Schedules where Schedules.TestDate >getdate() and schedules.Programcode ='" & PROGRAMCODE & "' and schedules.stopall is null) order by TestCentreName ASC", "TestCentres", CmbTestCentre)
        End If
        ' The study centre list is not filtered by program and is reloaded every time the program
        ' combo loses focus.
        LoadTableServer("Select StudyCentreName from StudyCentres order by StudyCentreName ASC", "StudyCentres", CmbStudyCentre)
    End Sub

    Private Sub CmbProgram_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbProgram.SelectedIndexChanged

    End Sub

    Private Sub CmbStudyCentre_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStudyCentre.GotFocus
        help1.Text = "Current Step: " & Chr(13) + Chr(10) & " Select the Study Centre from the Available option. If the study centre you are looking for is not in the list, Please contact the Central Team or Update your database with the central server" & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next step:" & Chr(13) + Chr(10) & "Use TAB or Mouse to Select the Test Date"
    End Sub

    Private Sub CmbStudyCentre_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStudyCentre.LostFocus
        help1.Text = ""
    End Sub

    Private Sub CmbStudyCentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStudyCentre.SelectedIndexChanged

    End Sub

    Private Sub CmbTestDate_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTestDate.GotFocus
        help1.Text = "Current Step:" & Chr(13) + Chr(10) & "Please select the Test Date on which the candidate wishes to write the Test. If No Test date is available then At this moment we are not conducting the test or it may be a Schedule Problem" & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "Use TAB or Mouse to fill the APPLICATION NUMBER"
    End Sub

    Private Sub CmbTestDate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTestDate.LostFocus
        help1.Text = ""
    End Sub

    Private Sub CmbTestDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTestDate.SelectedIndexChanged
    End Sub

    Private Sub Applicationno_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Applicationno.GotFocus
        help1.Text = "Current Step:" & Chr(13) + Chr(10) & "Please Enter the Application Number - which the candidate has filled." & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "Use mouse to click on the Personal Details column to fill the candidate's Personal details"
    End Sub

    Private Sub Applicationno_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Applicationno.LostFocus
        help1.Text = ""
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Any exception from the message, clearing or tab changes is caught and shown in a message
        ' box.
        Try
            MsgBox("You may do the Quick Registration, but the communication details etc are not entered, which may lead to decrease your efficiency")
            ' TabPage3 is the page cleared here, while TabPage5 is the tab added and selected.
            ClearAll(TabPage3)
            ' The empty Then branch means the tab is added only when absent, so pressing the
            ' button again does not add TabPage5 twice. Selecting it needs it to be in TabControl1
            ' first.
            If (TabControl1.Controls.Contains(TabPage5)) Then
            Else
                TabControl1.Controls.Add(TabPage5)
            End If
            TabControl1.SelectedTab = TabPage5
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The page is emptied by ClearAll before it is shown, then re-added to TabControl1 if it
        ' had been removed. The buttons below repeat this clear, re-add and select order for their
        ' own pages.
        ClearAll(TabPage6)
        If (TabControl1.Controls.Contains(TabPage6)) Then
        Else
            TabControl1.Controls.Add(TabPage6)
        End If
        TabControl1.SelectedTab = TabPage6

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ClearAll(TabPage7)
        If (TabControl1.Controls.Contains(TabPage7)) Then
        Else
            TabControl1.Controls.Add(TabPage7)
        End If
        TabControl1.SelectedTab = TabPage7
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ClearAll(TabPage8)
        If (TabControl1.Controls.Contains(TabPage8)) Then
        Else
            TabControl1.Controls.Add(TabPage8)
        End If
        TabControl1.SelectedTab = TabPage8
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ClearAll(TabPage9)
        If (TabControl1.Controls.Contains(TabPage9)) Then
        Else
            TabControl1.Controls.Add(TabPage9)
        End If
        TabControl1.SelectedTab = TabPage9
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Unlike Button11, which clears TabPage3 but opens TabPage5, this button clears and opens
        ' the same page.
        ClearAll(TabPage3)
        If (TabControl1.Controls.Contains(TabPage3)) Then
        Else
            TabControl1.Controls.Add(TabPage3)
        End If
        TabControl1.SelectedTab = TabPage3
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ClearAll(TabPage5)
        If (TabControl1.Controls.Contains(TabPage5)) Then
        Else
            TabControl1.Controls.Add(TabPage5)
        End If
        TabControl1.SelectedTab = TabPage5
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' ClearAll runs on the whole form before it closes.
        ClearAll(Me)
        Me.Close()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbDt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDt.SelectedIndexChanged

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If cmbsid.Text <> "" Then
            ' choice is an Object, so the Substring calls below are late-bound and resolve at run
            ' time on the String it holds.
            Dim choice As Object
            choice = ""
            choice = cmbsid.Text
            ' InStr is 1-based and Substring is 0-based, so InStr minus one is the length before
            ' the first comma. In the example the comma is at position 5, and Substring(0, 4)
            ' gives "Ravi". The first three fields each need a comma after them, since with none
            ' InStr gives 0 and the length would be -1.
            sname.Text = choice.substring(0, InStr(choice, ",") - 1)
            choice = Replace(choice, sname.Text + ",", "")
            ' The date part is parsed three times, once each for day, month and year, by the
            ' current culture's date rules. Format with "MMM" puts that culture's abbreviated
            ' month name into CmbMnth.
            cmbDt.Text = Convert.ToDateTime(choice.substring(0, InStr(choice, ",") - 1)).Day.ToString
            CmbMnth.Text = Format(Convert.ToDateTime(choice.substring(0, InStr(choice, ",") - 1)), "MMM").ToString
            CmbYr.Text = Convert.ToDateTime(choice.substring(0, InStr(choice, ",") - 1)).Year.ToString
            choice = Replace(choice, choice.substring(0, InStr(choice, ",") - 1) & ",", "")
            smailid.Text = choice.substring(0, InStr(choice, ",") - 1)
            choice = Replace(choice, smailid.Text & ",", "", 1, 1)
            ' Whatever comes before the next comma, with any remaining commas removed, is taken as
            ' the student id. In the example that is "S12".
            If InStr(choice, ",") > 1 Then choice = choice.substring(0, InStr(choice, ",") - 1)
            choice = Replace(choice, ",", "")
            ' The parsed id is looked up again in StudentID, and the returned value is what goes
            ' into LblSID and the shared sid.
            LblSID.Text = AssignTableServer("Select studid from StudentID where studid = '" & Replace(choice, "'", "''") & "'", "Student")
            sid = LblSID.Text
        Else
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' This hides the match popup without copying anything into the fields.
        Studentidbox.Visible = False
    End Sub

    Private Sub smobile_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smobile.GotFocus
        ' The help text is built in two assignments, and the second appends the next-step part
        ' after a blank line.
        help2.Text = "Current Step:" & Chr(13) + Chr(10) & "Please Enter 10 Digit Mobile Number, This Mobile Number will be used by SOLRENOR for Communicating the seating arrangements, Result Declaration etc."
        help2.Text = help2.Text & Chr(13) + Chr(10) & Chr(13) + Chr(10) & "Next Step:" & Chr(13) + Chr(10) & "If the Popup comes select the matching data otherwise Please move on to Enter the mailid of the candidate."
    End Sub

    Private Sub smobile_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smobile.LostFocus
        help2.Text = ""
        If Trim(smobile.Text) = "" Then Exit Sub
        ' The like pattern matches the entry anywhere in the stored mobile number. A blank box
        ' runs no search. This query asks for five columns, sex included, while the e-mail and
        ' name lookups ask for four.
        LoadTableServermulti("Select candidatename,dateofbirth,candidatemailid,studid,studentid.sex from StudentID where candidatemobile like '%" & Replace(smobile.Text, "'", "''") & "%'", "Studentid", cmbsid, 5)
        ' Studentidbox is made visible only when rows came back. With no match, it keeps whatever
        ' visibility it already had.
        If cmbsid.Items.Count > 0 Then
            Studentidbox.Visible = True
        End If
    End Sub

    Private Sub smailid_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smailid.LostFocus
        help2.Text = ""
        If Trim(smailid.Text) = "" Then Exit Sub
        LoadTableServermulti("Select candidatename,dateofbirth,candidatemailid,studid from StudentID where candidatemailid like '%" & Replace(smailid.Text, "'", "''") & "%'", "Studentid", cmbsid, 5)
        ' The same rule as the mobile search applies: the popup opens only on a match and is not
        ' hidden otherwise.
        If cmbsid.Items.Count > 0 Then
            Studentidbox.Visible = True
        End If
    End Sub

    Private Sub sname_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sname.LostFocus
        help2.Text = ""
        ' Each word of the name is searched separately, together with the date of birth held in
        ' dob.
        Dim choice As Object
        choice = Trim(sname.Text)
        If choice <> "" Then choice = choice & " "
        ' A space is added after the name so every word, the last one included, is followed by a
        ' space and searched. "Anil Kumar Rao" searches "Anil", "Kumar" and "Rao".
        While (InStr(choice, " ") > 0)
            ' Style 103 renders the stored date as dd/mm/yyyy, and dob is written in that same
            ' form whatever the machine's culture.
            ' Rows with a null date of birth match on the name word alone.
            LoadTableServermulti("Select candidatename,dateofbirth,candidatemailid,studid from StudentID where (convert(varchar,dateofbirth,103) = '" & dob.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "' or dateofbirth is null ) and candidatename like '%" & Replace(choice.substring(0, InStr(choice, " ") - 1), "'", "''") & "%'", "Studentid", cmbsid, 4)
            ' Each word runs its own query, and the popup is shown if any pass leaves items in
            ' cmbsid.
            If cmbsid.Items.Count > 0 Then
                Studentidbox.Visible = True
            End If
            ' The searched word and its trailing space are cut out, and the loop ends once no
            ' space remains. A word that appears twice is removed in one go, so it is searched
            ' only once.
            choice = Replace(choice, choice.substring(0, InStr(choice, " ") - 1) & " ", "")
        End While

    End Sub

End Class
