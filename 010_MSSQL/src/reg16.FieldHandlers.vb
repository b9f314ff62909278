' Handles focus, text and click events for fields of the reg16 form. Several boxes show a hint
' that is cleared on focus and put back when the box is left empty, so an untouched box holds its
' hint rather than an empty string. A shared zoominobject field records the group box last passed
' to resize1, and focusing another field hands that box to resize2 first. School names from
' loadschoolname are loaded into MySource1 once, gated by newreg.namelstcnt, and Button11 sets a
' search mode in reg1.schoolsearch before showing schoolsN.
Partial Public Class reg16
    Inherits System.Windows.Forms.Form

    Private Sub sname1_TextChanged(sender As System.Object, e As System.EventArgs) Handles sname1.TextChanged

    End Sub

    ''' <summary>
    ''' The hint is cleared only when the box holds it exactly, so text the user typed is never
    ''' wiped.
    ''' </summary>
    Private Sub sname2_GotFocus(sender As Object, e As System.EventArgs) Handles sname2.GotFocus
        If sname2.Text = "Middle Name / Initial" Then
            sname2.Text = ""
        End If
    End Sub

    Private Sub sname2_LostFocus(sender As Object, e As System.EventArgs) Handles sname2.LostFocus
        ' Only an exactly empty string brings the hint back; a box holding just spaces keeps them.
        If sname2.Text = "" Then
            sname2.Text = "Middle Name / Initial"
        End If
    End Sub

    Private Sub sname3_GotFocus(sender As Object, e As System.EventArgs) Handles sname3.GotFocus
        If sname3.Text = "Last Name" Then
            sname3.Text = ""
        End If
    End Sub

    Private Sub sname3_LostFocus(sender As Object, e As System.EventArgs) Handles sname3.LostFocus
        If sname3.Text = "" Then
            sname3.Text = "Last Name"
        End If
    End Sub

    Private Sub tdob_GotFocus(sender As Object, e As System.EventArgs) Handles tdob.GotFocus
        If tdob.Text = "ddmmyyyy" Then
            tdob.Text = ""
        End If
    End Sub

    Private Sub tdob_LostFocus(sender As Object, e As System.EventArgs) Handles tdob.LostFocus
        If tdob.Text = "" Then
            tdob.Text = "ddmmyyyy"
        End If
    End Sub

    Private Sub sclass_GotFocus(sender As Object, e As System.EventArgs) Handles sclass.GotFocus
        If sclass.Text = "99" Then
            sclass.Text = ""
        End If
    End Sub

    Private Sub sclass_LostFocus(sender As Object, e As System.EventArgs) Handles sclass.LostFocus
        If sclass.Text = "" Then
            sclass.Text = "99"
        ElseIf sclass.Text.Length <> 2 Then
            MsgBox("Please enter the class as 2 digit number, 7 as 07 / 12th Pass as 13")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Holds testfee's text from the moment the recommendation was confirmed, so that clearing
    ''' CheckBox7 can restore it; Nothing means there is nothing to restore.
    ''' </summary>
    Private feeBeforeRecommend As String = Nothing

    Private Sub CheckBox7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox7.CheckedChanged
        Dim cf As Object
        ' remaks is reset on every change and is set again only after a confirmed Y.
        remaks = ""
        If (CheckBox7.Checked = True) Then
            cf = InputBox("You have selected the School recommended option, for this, the fee will be ZERO, are you sure? Please enter Y or N", "School Recommendation Confirmation")
            ' Trim and UCase accept " y" as well as "Y"; any other answer, including a cancelled
            ' dialog, counts as no.
            If (UCase(Trim(cf)) = "Y") Then
                feeBeforeRecommend = testfee.Text
                ' For example, a fee of "500" is saved, testfee shows "0", and unchecking later
                ' puts "500" back and clears the saved value.
                testfee.Text = 0
                remaks = "School Reccommeded"
            Else
                ' Unchecking here fires this handler again through the ElseIf branch;
                ' feeBeforeRecommend is still Nothing on this path, so testfee is left unchanged.
                CheckBox7.Checked = False
            End If
        ElseIf (CheckBox7.Checked = False) Then
            remaks = ""
            If feeBeforeRecommend IsNot Nothing Then
                testfee.Text = feeBeforeRecommend
                feeBeforeRecommend = Nothing
            End If
        End If
    End Sub

    Private Sub FTSch_LostFocus(sender As Object, e As System.EventArgs) Handles FTSch.LostFocus
        ' newreg.namelstcnt works as a once-only flag: after either branch sets it to 1, later
        ' exits from FTSch do not reload the list, even if the city text has changed.
        If (newreg.namelstcnt = 0) Then
            ' A real city filters the lookup; a blank box or the hint text loads with an empty
            ' filter instead.
            If FTSch.Text <> "City to search" And Trim(FTSch.Text) <> "" Then
                newreg.namelstcnt = 1
                namelst = New List(Of String)()
                namelst.Clear()
                Dim dt As New DataTable
                dt = loadschoolname(FTSch.Text)
                If (dt.Rows.Count > 0) Then
                    For i = 0 To dt.Rows.Count - 1
                        namelst.Add(dt.Rows(i)(0).ToString())
                    Next
                End If
                ' The names are appended to MySource1, which becomes FTSchN's custom source, so
                ' typing in FTSchN suggests and completes from them.
                MySource1.AddRange(namelst.ToArray)
                FTSchN.AutoCompleteCustomSource = MySource1
                FTSchN.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                FTSchN.AutoCompleteSource = AutoCompleteSource.CustomSource
            Else
                newreg.namelstcnt = 1
                namelst = New List(Of String)()
                namelst.Clear()
                Dim dt As New DataTable
                dt = loadschoolname("")
                If (dt.Rows.Count > 0) Then
                    For i = 0 To dt.Rows.Count - 1
                        namelst.Add(dt.Rows(i)(0).ToString())
                    Next
                End If
                MySource1.AddRange(namelst.ToArray)
                FTSchN.AutoCompleteCustomSource = MySource1
                FTSchN.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                FTSchN.AutoCompleteSource = AutoCompleteSource.CustomSource
            End If
        End If
    End Sub

    Private Sub FTSchN_TextChanged(sender As Object, e As System.EventArgs) Handles FTSchN.TextChanged
        ' This covers typing in FTSchN before ever leaving FTSch. The unfiltered list is loaded
        ' once, and the shared flag then also stops FTSch_LostFocus from loading.
        If (namelst.Count = 0) And (newreg.namelstcnt = 0) Then
            newreg.namelstcnt = 1
            namelst = New List(Of String)()
            namelst.Clear()
            Dim dt As New DataTable
            dt = loadschoolname("")
            If (dt.Rows.Count > 0) Then
                For i = 0 To dt.Rows.Count - 1
                    namelst.Add(dt.Rows(i)(0).ToString())
                Next
            End If
            MySource1.AddRange(namelst.ToArray)
            FTSchN.AutoCompleteCustomSource = MySource1
            FTSchN.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            FTSchN.AutoCompleteSource = AutoCompleteSource.CustomSource
        End If
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        ' The branches are tested in order, so a pin code wins over every other field. For
        ' example, a blank pin with both school name and city filled gives mode 2, the city alone
        ' gives 3, and the name alone gives 4.
        If Trim(spin.Text) <> "" And spin.Text <> "Pin to search" Then 'search only pin code
            reg1.schoolsearch = 1
            schoolsN.Show()
        ElseIf Trim(FTSchN.Text) <> "" And Trim(FTSchN.Text) <> "School name to search" And (Trim(FTSch.Text) <> "" And Trim(FTSch.Text) <> "City to search") Then 'search only school name and city name
            reg1.schoolsearch = 2
            schoolsN.Show()
        ElseIf Trim(FTSch.Text) <> "" And Trim(FTSch.Text) <> "City to search" Then 'search only city name
            reg1.schoolsearch = 3
            schoolsN.Show()
        ElseIf Trim(FTSchN.Text) <> "" And Trim(FTSchN.Text) <> "School name to search" Then 'search only school name
            reg1.schoolsearch = 4
            schoolsN.Show()
        Else
            MsgBox("Please enter either school Postal code OR text from school name, school address or school city.")
        End If
    End Sub

    Private Sub sprogram_GotFocus(sender As Object, e As System.EventArgs) Handles sprogram.GotFocus
        If sprogram.Text = "9999" Then
            sprogram.Text = ""
        End If
        ' A missing or nameless zoominobject has nothing to hand back, so GroupBox2 simply becomes
        ' the current box.
        If IsNothing(zoominobject) = True Then
            zoominobject = GroupBox2
        Else
            If zoominobject.Name = "" Then
                zoominobject = GroupBox2
            Else
                ' The previous box goes to resize2 before it is replaced, so each box given to
                ' resize1 is later given to resize2 when another field in this pattern gains
                ' focus. Refocusing a field in the same box calls resize2 and then resize1 on that
                ' box.
                resize2(zoominobject)
                zoominobject = GroupBox2
            End If
        End If
        resize1(zoominobject)
    End Sub

    Private Sub sprogram_LostFocus(sender As Object, e As System.EventArgs) Handles sprogram.LostFocus
        ' "9999" serves as sprogram's empty value, in the same way as the hints on the name
        ' fields.
        If sprogram.Text = "" Then
            sprogram.Text = "9999"
        End If
    End Sub

    Private Sub sprogram_TextChanged(sender As System.Object, e As System.EventArgs) Handles sprogram.TextChanged

    End Sub

    ''' <summary>
    ''' This repeats sprogram's hand-over for GroupBox5; fname1, tsib1 and spin below do the same
    ''' for their own group boxes.
    ''' </summary>
    Private Sub cmobile_GotFocus(sender As Object, e As System.EventArgs) Handles cmobile.GotFocus
        If IsNothing(zoominobject) = True Then
            zoominobject = GroupBox5
        Else
            If zoominobject.Name = "" Then
                zoominobject = GroupBox5
            Else
                resize2(zoominobject)
                zoominobject = GroupBox5
            End If
        End If
        resize1(zoominobject)
    End Sub

    Private Sub cmobile_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmobile.TextChanged

    End Sub

    Private Sub fname1_GotFocus(sender As Object, e As System.EventArgs) Handles fname1.GotFocus
        If IsNothing(zoominobject) = True Then
            zoominobject = GroupBox10
        Else
            If zoominobject.Name = "" Then
                zoominobject = GroupBox10
            Else
                resize2(zoominobject)
                zoominobject = GroupBox10
            End If
        End If
        resize1(zoominobject)
    End Sub

    Private Sub fname1_TextChanged(sender As System.Object, e As System.EventArgs) Handles fname1.TextChanged

    End Sub

    Private Sub FTSch_TextChanged(sender As System.Object, e As System.EventArgs) Handles FTSch.TextChanged

    End Sub

    Private Sub tsib1_GotFocus(sender As Object, e As System.EventArgs) Handles tsib1.GotFocus
        If IsNothing(zoominobject) = True Then
            zoominobject = GroupBox12
        Else
            If zoominobject.Name = "" Then
                zoominobject = GroupBox12
            Else
                resize2(zoominobject)
                zoominobject = GroupBox12
            End If
        End If
        resize1(zoominobject)
    End Sub

    Private Sub tsib1_TextChanged(sender As System.Object, e As System.EventArgs) Handles tsib1.TextChanged

    End Sub

    Private Sub spin_GotFocus1(sender As System.Object, e As System.EventArgs) Handles spin.GotFocus
        If IsNothing(zoominobject) = True Then
            zoominobject = GroupBox11
        Else
            If zoominobject.Name = "" Then
                zoominobject = GroupBox11
            Else
                resize2(zoominobject)
                zoominobject = GroupBox11
            End If
        End If
        resize1(zoominobject)
    End Sub

    Private Sub spin_TextChanged(sender As System.Object, e As System.EventArgs) Handles spin.TextChanged

    End Sub

    ''' <summary>
    ''' This releases the current box without choosing a new one, so the next zoom handler finds
    ''' zoominobject Nothing and skips resize2.
    ''' </summary>
    Private Sub tform_GotFocus(sender As Object, e As System.EventArgs) Handles tform.GotFocus
        If IsNothing(zoominobject) = True Then
            Exit Sub
        ElseIf zoominobject.Name = "" Then
            Exit Sub
        Else
            resize2(zoominobject)
            zoominobject = Nothing
        End If
    End Sub

    Private Sub tform_TextChanged(sender As System.Object, e As System.EventArgs) Handles tform.TextChanged

    End Sub

    ''' <summary>
    ''' This is the same release as in tform_GotFocus, run when focus reaches Button2.
    ''' </summary>
    Private Sub Button2_GotFocus(sender As Object, e As System.EventArgs) Handles Button2.GotFocus
        If IsNothing(zoominobject) = True Then
            Exit Sub
        ElseIf zoominobject.Name = "" Then
            Exit Sub
        Else
            resize2(zoominobject)
            zoominobject = Nothing
        End If
    End Sub

    Private Sub stestdate_TextChanged(sender As System.Object, e As System.EventArgs) Handles stestdate.TextChanged

    End Sub

    Private Sub sstudycentre_TextChanged(sender As System.Object, e As System.EventArgs) Handles sstudycentre.TextChanged

    End Sub

    Private Sub insdated_TextChanged(sender As System.Object, e As System.EventArgs) Handles insdated.TextChanged

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

    End Sub

    Private Sub cbank_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbank.SelectedIndexChanged

    End Sub
End Class
