' Lets a user pick values from drop-down lists filled from database views and insert one new row
' into the phase plan code, batch lot detail or slot data. Clicking a list box calls Loadcontrol
' with a query built from the boxes above it, so each set forms a cascade that must be filled from
' the top down. Each save button reloads the shared daClient3/dsClient3 pair through clientsql3,
' attaches a command builder, and adds one row whose values come from that set's boxes. Update
' then writes the row. Because every save handler reuses the same adapter, data set and row
' fields, each one reloads them before building its row.
Imports System.Data.SqlClient
Partial Public Class checktable1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one phase plan code row from the second set of boxes. The button is disabled while
    ''' the handler runs so a second click cannot start a duplicate insert.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Button16.Enabled = False
        Try
            ' The select fills dsClient3 so its table has the view's columns. Only the row added
            ' below is new, so Update sends just that one insert and leaves any loaded rows
            ' unchanged.
            clientsql3("Select * from phaseplancodev where [phase plan lot]='123456'", "f1")
            ' A command builder on daClient3 lets Update derive an INSERT from the adapter's
            ' select. Without it the adapter has no insert command and Update throws.
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            ' Values are placed by column position, so these indices must follow the column order
            ' the select returns. Reordering the view's columns would put each value into a
            ' different column.
            dsrClient3.Item(0) = Trim(cclass2.Text)
            dsrClient3.Item(1) = Trim(cpname2.Text)
            dsrClient3.Item(2) = Trim(ctplot2.Text)
            dsrClient3.Item(3) = Trim(cpplot2.Text)
            dsrClient3.Item(4) = Trim(csccode2.Text)
            dsrClient3.Item(5) = Trim(tnoh2.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            ' A failure here or in any assignment above, such as a database error or a value the
            ' column type cannot take, goes to the catch and shows the "Not saved" message.
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox("Not saved!!! Please check the inputs.")
            Button16.Enabled = True
        End Try
        ' This line runs on both the success and the failure path, so the button is always usable
        ' again afterwards.
        Button16.Enabled = True
    End Sub
    ''' <summary>
    ''' Third link of the class → subject code → topic lot → phase name → phase plan lot cascade for
    ''' the third set: it lists topic lots for the chosen class and subject code. The guard checks
    ''' only the subject code box, and class is read as it stands.
    ''' </summary>
    Private Sub ctplot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctplot3.Click
        If Trim(csccode3.Text) <> "" Then
            ' Quotes in each value are doubled, so a value such as A'B becomes A''B and stays
            ' inside its SQL string literal.
            Loadcontrol("select distinct [topic lot] from  phaseplancodev where class='" & Replace(Trim(cclass3.Text), "'", "''") & "' and  [subject code]='" & Replace(Trim(csccode3.Text), "'", "''") & "'", "l4", ctplot3)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub
    Private Sub cpname3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname3.Click
        ' Only the topic lot is checked, but all three earlier boxes filter the query; an empty
        ' class or subject code simply matches nothing.
        If Trim(ctplot3.Text) <> "" Then
            Loadcontrol("select distinct [phase name] from  phaseplancodev where class='" & Replace(Trim(cclass3.Text), "'", "''") & "' and  [subject code]='" & Replace(Trim(csccode3.Text), "'", "''") & "' and [topic lot]='" & Replace(Trim(ctplot3.Text), "'", "''") & "'", "l4", cpname3)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub
    Private Sub cpplot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot3.Click
        ' Reaching this query needs all four earlier choices, because each one narrows the phase
        ' plan lots offered.
        If Trim(cpname3.Text) <> "" Then
            Loadcontrol("select distinct [phase plan lot] from  phaseplancodev where class='" & Replace(Trim(cclass3.Text), "'", "''") & "' and  [subject code]='" & Replace(Trim(csccode3.Text), "'", "''") & "' and [topic lot]='" & Replace(Trim(ctplot3.Text), "'", "''") & "' and [phase name]='" & Replace(Trim(cpname3.Text), "'", "''") & "'", "l4", cpplot3)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub
    Private Sub cclass3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass3.Click
        ' Converting before sorting gives numeric order, so 9 comes before 10, whereas text order
        ' would put "10" before "9".
        Loadcontrol("Select distinct convert(int,[class]) from phaseplancodev  order by convert(int,[class])", "l3", cclass3)
    End Sub
    ''' <summary>
    ''' Choosing an item runs no code. A dependent box refills only when it is clicked, so changing
    ''' this choice leaves the old items in later boxes until they are clicked again.
    ''' </summary>
    Private Sub cclass3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass3.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Same insert as Button16, built from the third set of boxes.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Enabled = False
        Try
            clientsql3("Select * from phaseplancodev where [phase plan lot]='123456'", "f1")
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = Trim(cclass3.Text)
            dsrClient3.Item(1) = Trim(cpname3.Text)
            dsrClient3.Item(2) = Trim(ctplot3.Text)
            dsrClient3.Item(3) = Trim(cpplot3.Text)
            dsrClient3.Item(4) = Trim(csccode3.Text)
            dsrClient3.Item(5) = Trim(tnoh3.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox("Not saved!!! Please check the inputs.")
            Button17.Enabled = True
        End Try
        Button17.Enabled = True
    End Sub
    Private Sub cblot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cblot3.Click
        ' Only batch lots already recorded for the study centre shown in lstudy12 are offered.
        Loadcontrol("select distinct [batch lot] from batchlotdetailv where [study centre code]='" & Replace(lstudy12.Text, "'", "''") & "'", "l5", cblot3)
    End Sub
    Private Sub cblot3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cblot3.SelectedIndexChanged

    End Sub
    Private Sub cpc3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpc3.Click
        ' Lists every program code outside category Test in code order. The list is rebuilt on
        ' each click, so new programs appear without reopening the form.
        Loadcontrol("select programcode from programs where category<>'Test' order by programcode", "l1", cpc3)
    End Sub
    Private Sub cpc3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpc3.SelectedIndexChanged

    End Sub
    Private Sub cslot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslot3.Click
        ' Matches any slot lot that contains the study centre code anywhere in its text.
        Loadcontrol("Select distinct [slot lot] from slotsv where [slot lot] like  '%" & Replace(lstudy12.Text, "'", "''") & "%'", "l2", cslot3)
    End Sub
    Private Sub cslot3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslot3.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Looks up the class for the chosen program, then lists the phase plan lots defined for that
    ''' class.
    ''' </summary>
    Private Sub cpplot4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot4.Click
        If cpc3.Text <> "" Then
            ' Eligibility text becomes a class number: "11th" loses "th" and converts to 11, while
            ' "12 Pass" is rewritten to "13" and converts to 13.
            ttc1.mastersql1("select convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) from programs where programcode='" & Replace(cpc3.Text, "'", "''") & "'", "se1")
            ' Exactly one row means the program code matched once. No match, or several, is
            ' reported as invalid.
            If ttc1.dsMaster1.Tables(0).Rows.Count = 1 Then
                ' The class number from the lookup is put into the query as a quoted text value.
                Loadcontrol("Select distinct phaseplanlot from phaseplancodet where class='" & ttc1.dsMaster1.Tables(0).Rows(0).Item(0) & "'", "l3", cpplot4)
            Else
                MsgBox("Invalid program code.")
            End If
        Else
            MsgBox("Please select a valid program code.")
        End If
    End Sub
    Private Sub cpplot4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot4.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Adds a batch lot detail row for the study centre in lstudy12, using the program, date, batch
    ''' lot, slot lot, tavgh, tavgw and phase plan lot boxes of the same set.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Button18.Enabled = False
        Try
            ' Loads the existing rows for this batch lot and centre to give the table its shape.
            ' Those rows are not modified, so only the new row is written.
            clientsql3("Select * from batchlotdetailv where [batch lot]='" & Replace(Trim(cblot3.Text), "'", "''") & "' and [Study centre code]='" & Replace(lstudy12.Text, "'", "''") & "'", "f1")
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            ' The centre code is stored exactly as shown, while the other text fields are trimmed
            ' first.
            dsrClient3.Item(0) = lstudy12.Text
            dsrClient3.Item(1) = Trim(cpc3.Text)
            ' The picker text is parsed and stored as year-month-day text with four, two and two
            ' digits. Text that does not parse throws, which ends in the "Not saved" message.
            dsrClient3.Item(2) = Convert.ToDateTime(dtp14.Text).ToString("yyyy-MM-dd")
            dsrClient3.Item(3) = Trim(cblot3.Text)
            dsrClient3.Item(4) = Trim(cslot3.Text)
            ' If these columns are numeric, text that cannot be converted makes the assignment
            ' throw, and the insert is abandoned.
            dsrClient3.Item(5) = Trim(tavgh.Text)
            dsrClient3.Item(6) = Trim(tavgw.Text)
            ' The phase plan lot comes from cpplot4, whose list depends on the program chosen in
            ' cpc3.
            dsrClient3.Item(7) = Trim(cpplot4.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox("Not saved!!! Please check the inputs.")
            Button18.Enabled = True
        End Try
        Button18.Enabled = True
    End Sub
    Private Sub cblot4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cblot4.Click
        ' Same batch lot list as cblot3, for the centre in lstudy13.
        Loadcontrol("select distinct [batch lot] from batchlotdetailv where [study centre code]='" & Replace(lstudy13.Text, "'", "''") & "'", "l5", cblot4)
    End Sub
    Private Sub cblot4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cblot4.SelectedIndexChanged

    End Sub
    Private Sub cpc4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpc4.Click
        ' Same program list as cpc3, for the fourth set.
        Loadcontrol("select programcode from programs where category<>'Test' order by programcode", "l1", cpc4)
    End Sub
    Private Sub cpc4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpc4.SelectedIndexChanged

    End Sub
    Private Sub cslot4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslot4.Click
        ' Same substring match on slot lots as cslot3, using lstudy13.
        Loadcontrol("Select distinct [slot lot] from slotsv where [slot lot] like  '%" & Replace(lstudy13.Text, "'", "''") & "%'", "l2", cslot4)
    End Sub
    Private Sub cslot4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslot4.SelectedIndexChanged

    End Sub
    Private Sub cpplot5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot5.Click
        ' Same class lookup as cpplot4, driven by cpc4.
        If cpc4.Text <> "" Then
            ttc1.mastersql1("select convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) from programs where programcode='" & Replace(cpc4.Text, "'", "''") & "'", "se1")
            If ttc1.dsMaster1.Tables(0).Rows.Count = 1 Then
                Loadcontrol("Select distinct phaseplanlot from phaseplancodet where class='" & ttc1.dsMaster1.Tables(0).Rows(0).Item(0) & "'", "l3", cpplot5)
            Else
                MsgBox("Invalid program code.")
            End If
        Else
            MsgBox("Please select a valid program code.")
        End If
    End Sub
    Private Sub cpplot5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot5.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Same insert as Button18, built from the fourth set: lstudy13, cpc4, dtp15, cblot4, cslot4,
    ''' tavgh1, tavgw1 and cpplot5.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Button22.Enabled = False
        Try
            clientsql3("Select * from batchlotdetailv where [batch lot]='" & Replace(Trim(cblot4.Text), "'", "''") & "' and [study centre code]='" & Replace(lstudy13.Text, "'", "''") & "'", "f1")
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = lstudy13.Text
            dsrClient3.Item(1) = Trim(cpc4.Text)
            dsrClient3.Item(2) = Convert.ToDateTime(dtp15.Text).ToString("yyyy-MM-dd")
            dsrClient3.Item(3) = Trim(cblot4.Text)
            dsrClient3.Item(4) = Trim(cslot4.Text)
            dsrClient3.Item(5) = Trim(tavgh1.Text)
            dsrClient3.Item(6) = Trim(tavgw1.Text)
            dsrClient3.Item(7) = Trim(cpplot5.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox("Not saved!!! Please check the inputs.")
            Button22.Enabled = True
        End Try
        Button22.Enabled = True
    End Sub
    Private Sub cblot5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cblot5.Click
        ' Same batch lot list, for the centre in lstudy14.
        Loadcontrol("select distinct [batch lot] from batchlotdetailv where [study centre code]='" & Replace(lstudy14.Text, "'", "''") & "'", "l5", cblot5)
    End Sub
    Private Sub cblot5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cblot5.SelectedIndexChanged

    End Sub
    Private Sub cpc5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpc5.Click
        Loadcontrol("select programcode from programs where category<>'Test' order by programcode", "l1", cpc5)
    End Sub
    Private Sub cpc5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpc5.SelectedIndexChanged

    End Sub
    Private Sub cslot5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslot5.Click
        Loadcontrol("Select distinct [slot lot] from slotsv where [slot lot] like  '%" & Replace(lstudy14.Text, "'", "''") & "%'", "l2", cslot5)
    End Sub
    Private Sub cslot5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslot5.SelectedIndexChanged

    End Sub
    Private Sub cpplot6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot6.Click
        ' Same class lookup as cpplot4, driven by cpc5.
        If cpc5.Text <> "" Then
            ttc1.mastersql1("select convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) from programs where programcode='" & Replace(cpc5.Text, "'", "''") & "'", "se1")
            If ttc1.dsMaster1.Tables(0).Rows.Count = 1 Then
                Loadcontrol("Select distinct phaseplanlot from phaseplancodet where class='" & ttc1.dsMaster1.Tables(0).Rows(0).Item(0) & "'", "l3", cpplot6)
            Else
                MsgBox("Invalid program code.")
            End If
        Else
            MsgBox("Please select a valid program code.")
        End If
    End Sub
    Private Sub cpplot6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot6.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Inserts a batch lot detail row built from the fifth set: lstudy14, cpc5, dtp16, cblot5,
    ''' cslot5, tavgh2, tavgw2 and cpplot6.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Button23.Enabled = False
        Try
            ' The loading select is filtered by the cblot4 and lstudy13 values, while the row
            ' below is built from the lstudy14 set. The loaded rows only give the table its shape.
            clientsql3("Select * from batchlotdetailv where [batch lot]='" & Replace(Trim(cblot4.Text), "'", "''") & "' and [study centre code]='" & Replace(lstudy13.Text, "'", "''") & "'", "f1")
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = lstudy14.Text
            dsrClient3.Item(1) = Trim(cpc5.Text)
            dsrClient3.Item(2) = Convert.ToDateTime(dtp16.Text).ToString("yyyy-MM-dd")
            dsrClient3.Item(3) = Trim(cblot5.Text)
            dsrClient3.Item(4) = Trim(cslot5.Text)
            dsrClient3.Item(5) = Trim(tavgh2.Text)
            dsrClient3.Item(6) = Trim(tavgw2.Text)
            dsrClient3.Item(7) = Trim(cpplot6.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox("Not saved!!! Please check the inputs.")
            Button23.Enabled = True
        End Try
        Button23.Enabled = True
    End Sub
    Private Sub cdaycode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdaycode.Click
        ' Lists distinct day codes from slotsv in sorted order. This box heads the day code → slot
        ' lot → slot code cascade that feeds Button24.
        Loadcontrol("Select distinct [day code] from slotsv  order by [day code]", "l3", cdaycode)
    End Sub
    Private Sub cdaycode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdaycode.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' This refill is tied to a click on this box, not to a change of its own selection. It needs a day
    ''' code first.
    ''' </summary>
    Private Sub cslotlot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslotlot3.Click
        If Trim(cdaycode.Text) <> "" Then
            Loadcontrol("select distinct [slot lot] from  slotsv where [day code]='" & Replace(Trim(cdaycode.Text), "'", "''") & "'", "l4", cslotlot3)
        Else
            MsgBox("Please selet the day code first.")
        End If
    End Sub
    Private Sub cslotcode3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslotcode3.Click
        If Trim(cslotlot3.Text) <> "" Then
            ' The guard checks only the slot lot, but the day code also filters the query, so an
            ' empty day code matches nothing.
            Loadcontrol("select distinct [slot code] from  slotsv where [day code]='" & Replace(Trim(cdaycode.Text), "'", "''") & "' and  [slot lot]='" & Replace(Trim(cslotlot3.Text), "'", "''") & "'", "l4", cslotcode3)
        Else
            MsgBox("Please selet the previous items first.")
        End If
    End Sub
    Private Sub cslotcode3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslotcode3.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Adds a slot row for the centre in lstudy15, with day code, start and end times, slot lot and
    ''' slot code.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Button24.Enabled = False
        Try
            ' Loads the slots with this centre and slot code to give the table its shape. Only the
            ' new row is sent by Update.
            clientsql3("Select * from slotsv where [study centre code]='" & Replace(lstudy15.Text, "'", "''") & "' and [slot code]='" & Replace(Trim(cslotcode3.Text), "'", "''") & "'", "f1")
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = lstudy15.Text
            dsrClient3.Item(1) = Trim(cdaycode.Text)
            ' Times are stored as 24-hour text, so 2:30 PM becomes "14:30". When the picker text
            ' is empty the column is not assigned in the new row.
            If dtp8.Text <> "" Then dsrClient3.Item(2) = Convert.ToDateTime(dtp8.Text).ToString("HH:mm")
            If dtp9.Text <> "" Then dsrClient3.Item(3) = Convert.ToDateTime(dtp9.Text).ToString("HH:mm")
            dsrClient3.Item(4) = Trim(cslotlot3.Text)
            dsrClient3.Item(5) = Trim(cslotcode3.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            ' Unlike the other save buttons, this one shows the full exception text, including the
            ' stack trace.
            MsgBox(ex.ToString())
            Button24.Enabled = True
        End Try
        Button24.Enabled = True
    End Sub
    Private Sub csccode3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode3.Click
        ' Second link of the third-set cascade: subject codes are offered only for the class
        ' chosen in cclass3.
        If Trim(cclass3.Text) <> "" Then
            Loadcontrol("select distinct [subject code] from  phaseplancodev where class='" & Replace(Trim(cclass3.Text), "'", "''") & "'", "l4", csccode3)
        Else
            MsgBox("Please selet the class first.")
        End If
    End Sub
    Private Sub csccode3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode3.SelectedIndexChanged

    End Sub
    Private Sub ctplot3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctplot3.SelectedIndexChanged

    End Sub
    Private Sub cpname3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname3.SelectedIndexChanged

    End Sub
    Private Sub cclass6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass6.Click
        ' Starts the sixth-set cascade with the same numeric class ordering as cclass3.
        Loadcontrol("Select distinct convert(int,[class]) from phaseplancodev  order by convert(int,[class])", "l3", cclass6)
    End Sub
    Private Sub cclass6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass6.SelectedIndexChanged

    End Sub
    Private Sub cscode6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cscode6.Click
        ' Subject codes for the class in cclass6. The cascade needs the class first.
        If Trim(cclass6.Text) <> "" Then
            Loadcontrol("select distinct [subject code] from  phaseplancodev where class='" & Replace(Trim(cclass6.Text), "'", "''") & "'", "l4", cscode6)
        Else
            MsgBox("Please selet the class first.")
        End If
    End Sub
    Private Sub cscode6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cscode6.SelectedIndexChanged

    End Sub
    Private Sub ctplot6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctplot6.Click
        ' Topic lots for the chosen class and subject code. Only the subject code is checked.
        If Trim(cscode6.Text) <> "" Then
            Loadcontrol("select distinct [topic lot] from  phaseplancodev where class='" & Replace(Trim(cclass6.Text), "'", "''") & "' and  [subject code]='" & Replace(Trim(cscode6.Text), "'", "''") & "'", "l4", ctplot6)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub
    Private Sub cpname6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname6.Click
        ' Phase names narrowed by class, subject code and topic lot.
        If Trim(ctplot6.Text) <> "" Then
            Loadcontrol("select distinct [phase name] from  phaseplancodev where class='" & Replace(Trim(cclass6.Text), "'", "''") & "' and  [subject code]='" & Replace(Trim(cscode6.Text), "'", "''") & "' and [topic lot]='" & Replace(Trim(ctplot6.Text), "'", "''") & "'", "l4", cpname6)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub
    Private Sub cpplot7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot7.Click
        ' Phase plan lots narrowed by all four earlier choices of the sixth set.
        If Trim(cpname6.Text) <> "" Then
            Loadcontrol("select distinct [phase plan lot] from  phaseplancodev where class='" & Replace(Trim(cclass6.Text), "'", "''") & "' and  [subject code]='" & Replace(Trim(cscode6.Text), "'", "''") & "' and [topic lot]='" & Replace(Trim(ctplot6.Text), "'", "''") & "' and [phase name]='" & Replace(Trim(cpname6.Text), "'", "''") & "'", "l4", cpplot7)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub
    ''' <summary>
    ''' Same insert as Button16, built from the sixth set, with the last value taken from tnh6.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Button26.Enabled = False
        Try
            clientsql3("Select * from phaseplancodev where [phase plan lot]='123456'", "f1")
            cbc3 = New SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = Trim(cclass6.Text)
            dsrClient3.Item(1) = Trim(cpname6.Text)
            dsrClient3.Item(2) = Trim(ctplot6.Text)
            ' cpplot7 holds the phase plan lot of the sixth set, because the name numbering of
            ' this box is one ahead of its set.
            dsrClient3.Item(3) = Trim(cpplot7.Text)
            dsrClient3.Item(4) = Trim(cscode6.Text)
            dsrClient3.Item(5) = Trim(tnh6.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)
            daClient3.Update(dsClient3, "f1")
            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox("Not saved!!! Please check the inputs.")
            Button26.Enabled = True
        End Try
        Button26.Enabled = True
    End Sub
    Private Sub cclass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass.Click
        ' Same numeric ordering as cclass3, but the class values come from topicsv rather than
        ' phaseplancodev.
        Loadcontrol("Select distinct convert(int,[class]) from topicsv  order by convert(int,[class])", "l3", cclass)
    End Sub
    Private Sub cclass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass.SelectedIndexChanged

    End Sub
End Class
