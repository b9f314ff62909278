Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class checktable1
    Inherits System.Windows.Forms.Form

    Private Sub cpplot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot.SelectedIndexChanged

    End Sub

    Private Sub cvenue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cvenue.Click
        Loadcontrol("Select distinct [venue] from venuesv where [study centre code] =  '" & Main.sccode.Text & "' order by [venue]", "l3", cvenue)
    End Sub

    Private Sub cvenue_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cvenue.SelectedIndexChanged

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub dgbatch1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgbatch1.CellContentClick

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Only the first checked entry of CheckedListBox1 picks what is deleted, in list order,
        ' and with nothing checked the click does nothing.
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub
        ' The checked entry's text is compared with these labels, so an entry that matches none of
        ' them falls through and deletes nothing.
        Select Case CheckedListBox1.CheckedItems(0)
            Case "Batchlot"

                ' The value matched is whatever cell is current in dgbatch1, whichever column it
                ' sits in. Rows are removed only for the centre in Main.sccode: first from
                ' batchdetailsv, then the batchcontrolsv rows with the same batch lot.
                clientsql2("Delete from batchdetailsv where [batch lot]= '" & dgbatch1.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d1")
                clientsql2("Delete from batchcontrolsv where [batch lot]= '" & dgbatch1.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d2")
                ' This message appears after the two deletes whether or not any row matched, so it
                ' does not prove that a row existed.
                MsgBox("The selected batch has been deleted from batchdetails table and / or  from calendar table.")
            Case "Batchcode"

                ' A batch code delete touches batchdetailsv only. The batchcontrolsv rows for that
                ' batch are left in place.
                clientsql2("Delete from batchdetailsv where [batch code]= '" & dgbatch1.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d1")
                MsgBox("The selected batch has been deleted from batchdetails table.")
            Case "Class"
                ' The Class and Programcode entries delete nothing from this grid and only show a
                ' message.
                MsgBox("Contact Ixretor Team.")

            Case "Phasename"
                MsgBox("Sorry!! This will erase more than one record and it needs some more information to delete.")
            Case "Phaseplanlot"
                ' Phase plan rows of this lot for the current centre are removed without any
                ' message afterwards.
                clientsql2("Delete from phaseplancodev where [phase plan lot]= '" & dgbatch1.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d1")
            Case "Programcode"
                MsgBox("Contact Ixretor Team.")
        End Select
    End Sub

    ''' <summary>
    ''' This handler works like Button10, but for the second grid, and it deletes from
    ''' batchlotdetailv, batchcontrolsv, facultybatchassociationv and phaseplancodev depending on
    ''' the checked entry.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub
        Select Case CheckedListBox1.CheckedItems(0)
            Case "Batchlot"

                clientsql2("Delete from batchlotdetailv where [batch lot]= '" & dgbatch2.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d1")
                clientsql2("Delete from batchcontrolsv where [batch lot]= '" & dgbatch2.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d2")
                MsgBox("The selected batch has been deleted from batchlotdetail table and / or  from calendar table.")
            Case "Batchcode"
                clientsql2("Delete from facultybatchassociationv where [batch code]= '" & dgbatch1.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d1")
                MsgBox("The selected batch has been deleted from faculty batch association table.")

            Case "Class"
                Dim ww As Object
                ' The phase plan delete runs only when Yes is chosen. MsgBox returns a
                ' MsgBoxResult, which is held in an Object and compared below.
                ww = MsgBox("This will delete more than one record in Phase plan code, it will not delete from Programs table. Do you want to delete anyway?", MsgBoxStyle.YesNo, "Warning!!!!")
                If ww = MsgBoxResult.Yes Then
                    ' The filter is the class alone, with no centre condition, so matching rows of
                    ' every centre are removed.
                    clientsql2("Delete from phaseplancodev where class='" & dgbatch1.CurrentCell.Value & "'", "d1")
                Else

                End If
            Case "Phasename"
                MsgBox("Please contact Ixretor Team.")

            Case "Phaseplanlot"
                ' Batch lot detail rows with this phase plan lot are deleted for the current
                ' centre only, and no confirmation or message is shown.
                clientsql2("Delete from batchlotdetailv where [phase plan lot]= '" & dgbatch2.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d1")
            Case "Programcode"
                ' Every batch lot detail row of this program code at the current centre is deleted
                ' at once.
                clientsql2("Delete from batchlotdetailv where [program code]= '" & dgbatch2.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d1")
        End Select
    End Sub


    ''' <summary>
    ''' This handler is for the third grid, dgbatch3. Batchcode deletes nothing, and Class deletes
    ''' without asking, unlike Button12's Class case.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub
        Select Case CheckedListBox1.CheckedItems(0)
            Case "Batchlot"

                clientsql2("Delete from batchlotdetailv where [batch lot]= '" & dgbatch3.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d1")
                ' The batch lot is cleared from batchlotdetailv first and then from batchdetailsv,
                ' both limited to the current centre.
                clientsql2("Delete from batchdetailsv where [batch lot]= '" & dgbatch3.CurrentCell.Value & "' and [study centre code]='" & Main.sccode.Text & "'", "d2")
                MsgBox("The selected batch has been deleted from batchlotdetail table and / or  from batchdetails table.")
            Case "Batchcode"
                Exit Sub
            Case "Class"
                clientsql2("Delete from phaseplancodev where class='" & dgbatch1.CurrentCell.Value & "'", "d1")
        End Select
    End Sub


    Private Sub cbcode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbcode2.Click
        ' Batch codes are drawn for the centre shown in lstudy4, not Main.sccode, so the list
        ' follows whatever centre that label holds.
        Loadcontrol("Select distinct [batch code] from batchdetailsv where [study centre code]='" & lstudy4.Text & "' order by [batch code]", "l3", cbcode2)
    End Sub

    Private Sub cbcode2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbcode2.SelectedIndexChanged
    End Sub

    Private Sub csub2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csub2.Click
        ' Subject codes are listed from every subject, with no centre or class filter.
        Loadcontrol("Select distinct [subject code] from subjectsv  order by [subject code]", "l3", csub2)
    End Sub

    Private Sub csub2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csub2.SelectedIndexChanged

    End Sub


    Private Sub ceid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceid.Click
        ' Employees are offered only if their reporting centre equals the text of lstudy5.
        Loadcontrol("Select distinct [Employee id] from staffdetailsv where [reporting centre]='" & lstudy5.Text & "' order by [employee id]", "l3", ceid)
    End Sub

    Private Sub ceid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceid.SelectedIndexChanged

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Keeping the button disabled during the save stops repeated clicks from adding duplicate
        ' association rows.
        Button11.Enabled = False
        Try
            ' The rows of this employee are read only so that NewRow gets the view's columns and
            ' SqlCommandBuilder can form an INSERT from this SELECT; those existing rows are not
            ' changed.
            clientsql3("Select * from facultybatchassociationv where [employee code]='" & Replace(Trim(ceid.Text), "'", "''") & "'", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow

            ' Item 0 is never set, so that column keeps the new row's DataTable default. Items 1
            ' to 8 are set by position and must follow the SELECT * column order.
            dsrClient3.Item(1) = Trim(lstudy5.Text)
            dsrClient3.Item(2) = Trim(cbcode2.Text)
            dsrClient3.Item(3) = Trim(csub2.Text)
            dsrClient3.Item(4) = Trim(ceid.Text)

            ' An empty picker text leaves the date column at its default. Otherwise the text is
            ' parsed with the current culture and stored as a yyyy-MM-dd string.
            If dtp10.Text <> "" Then
                dsrClient3.Item(5) = Convert.ToDateTime(dtp10.Text).ToString("yyyy-MM-dd")
            End If

            If dtp11.Text <> "" Then
                dsrClient3.Item(6) = Convert.ToDateTime(dtp11.Text).ToString("yyyy-MM-dd")
            End If

            dsrClient3.Item(7) = Trim(tchange.Text)
            dsrClient3.Item(8) = Trim(tclasses1.Text)


            dsClient3.Tables(0).Rows.Add(dsrClient3)
            ' Update sends only rows in the Added state, which here is the single new row.
            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")

        Catch ex As Exception
            ' Every failure, whether a bad date, a constraint or the connection, ends here. The
            ' button is re-enabled here and again after the Try block.
            MsgBox("Not saved!!! Please check the inputs.")
            Button11.Enabled = True
        End Try
        Button11.Enabled = True
    End Sub

    Private Sub Cvenue5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cvenue5.Click
        Loadcontrol("Select distinct [venue] from venuesv where [study centre code] =  '" & Main.sccode.Text & "' order by [venue]", "l3", Cvenue5)
    End Sub

    Private Sub Cvenue5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cvenue5.SelectedIndexChanged

    End Sub

    Private Sub dtp11_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp11.ValueChanged
        ' Any change of value switches this picker to the Long date format, so the picked date
        ' shows in full.
        dtp11.Format = DateTimePickerFormat.Long
    End Sub

    Private Sub dtp13_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp13.ValueChanged
        ' The same switch to Long format is made for the second date picker of the batch tab.
        dtp13.Format = DateTimePickerFormat.Long
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Button13.Enabled = False
        Try
            ' Existing batch rows for this lot and centre are loaded only to supply the layout.
            ' The centre text from lstudy5 is used untrimmed in both the filter and item 0.
            clientsql3("Select * from batchdetailsv where [batch lot]='" & Replace(Trim(Tblot5.Text), "'", "''") & "' and [study centre code]='" & lstudy5.Text & "'", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow

            ' Items 0 to 6 are filled by position: centre, batch lot, batch code, venue, two dates
            ' and remarks, following the view's column order.
            dsrClient3.Item(0) = lstudy5.Text
            dsrClient3.Item(1) = Trim(Tblot5.Text)
            dsrClient3.Item(2) = Trim(Tbcode5.Text)
            dsrClient3.Item(3) = Trim(Cvenue5.Text)

            If dtp12.Text <> "" Then
                dsrClient3.Item(4) = Convert.ToDateTime(dtp12.Text).ToString("yyyy-MM-dd")
            End If

            If dtp13.Text <> "" Then
                dsrClient3.Item(5) = Convert.ToDateTime(dtp13.Text).ToString("yyyy-MM-dd")
            End If

            dsrClient3.Item(6) = Trim(Trem5.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")


            MsgBox("Inserted.")

        Catch ex As Exception
            MsgBox("Not saved!!! Please check the inputs.")
            Button13.Enabled = True
        End Try
        Button13.Enabled = True
    End Sub

    Private Sub cclass1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass1.Click
        ' Casting the class to int makes the list sort by number. Any class value that cannot
        ' convert causes the whole list query to fail.
        Loadcontrol("Select distinct convert(int,[class]) from phaseplancodev  order by convert(int,[class])", "l3", cclass1)

    End Sub

    Private Sub cclass1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass1.SelectedIndexChanged

    End Sub

    Private Sub csccode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode1.Click
        ' Class, subject code, topic lot, phase name and phase plan lot form a chain. Each list
        ' refuses to load until the box before it holds text.
        If Trim(cclass1.Text) <> "" Then
            Loadcontrol("select distinct [subject code] from  phaseplancodev where class='" & Replace(Trim(cclass1.Text), "'", "''") & "'", "l4", csccode1)
        Else
            MsgBox("Please selet the class first.")
        End If
    End Sub

    Private Sub csccode1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode1.SelectedIndexChanged

    End Sub

    Private Sub cplot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cplot1.Click
        If Trim(csccode1.Text) <> "" Then
            ' In this chain only the class value has its quotes doubled; the subject code and
            ' later values are placed into the SQL as typed.
            Loadcontrol("select distinct [topic lot] from  phaseplancodev where class='" & Replace(Trim(cclass1.Text), "'", "''") & "' and  [subject code]='" & Trim(csccode1.Text) & "'", "l4", cplot1)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cplot1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cplot1.SelectedIndexChanged

    End Sub

    Private Sub cpname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname.Click
        If Trim(cplot1.Text) <> "" Then
            Loadcontrol("select distinct [phase name] from  phaseplancodev where class='" & Replace(Trim(cclass1.Text), "'", "''") & "' and  [subject code]='" & Trim(csccode1.Text) & "' and [topic lot]='" & Trim(cplot1.Text) & "'", "l4", cpname)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cpname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname.SelectedIndexChanged

    End Sub

    Private Sub cpplot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot1.Click
        If Trim(cpname.Text) <> "" Then
            Loadcontrol("select distinct [phase plan lot] from  phaseplancodev where class='" & Replace(Trim(cclass1.Text), "'", "''") & "' and  [subject code]='" & Trim(csccode1.Text) & "' and [topic lot]='" & Trim(cplot1.Text) & "' and [phase name]='" & Trim(cpname.Text) & "'", "l4", cpplot1)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cpplot1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot1.SelectedIndexChanged

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Button15.Enabled = False
        Try
            ' The fixed lot in this filter only limits which rows are read. The new row takes all
            ' of its values from the form.
            clientsql3("Select * from phaseplancodev where [phase plan lot]='123456'", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow

            ' Items 0 to 5 are, in order, class, phase name, topic lot, phase plan lot, subject
            ' code and the value of tnoh, matching the view's column positions.
            dsrClient3.Item(0) = Trim(cclass1.Text)
            dsrClient3.Item(1) = Trim(cpname.Text)
            dsrClient3.Item(2) = Trim(cplot1.Text)
            dsrClient3.Item(3) = Trim(cpplot1.Text)
            dsrClient3.Item(4) = Trim(csccode1.Text)

            dsrClient3.Item(5) = Trim(tnoh.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")


            MsgBox("Inserted.")

        Catch ex As Exception
            MsgBox("Not saved!!! Please check the inputs.")
            Button15.Enabled = True
        End Try
        Button15.Enabled = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Instead of deleting, this handler copies the current cell of dgbatch3 into an edit group
        ' chosen by the checked entry.
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub
        Select Case CheckedListBox1.CheckedItems(0)
            Case "Batchlot"
                If dgbatch3.Rows.Count > 0 Then
                    GroupBox6.Enabled = True
                    ' When the current cell is empty, GroupBox6 is still enabled but tblot2 keeps
                    ' its old text.
                    If dgbatch3.CurrentCell.Value <> "" Then
                        tblot2.Text = dgbatch3.CurrentCell.Value
                        dtp5.Format = DateTimePickerFormat.Custom
                        ' A custom format of a single space makes dtp5 look blank until a value is
                        ' picked.
                        dtp5.CustomFormat = " "
                    End If
                End If

            Case "Batchcode"
                Exit Sub
            Case "Class"
                MsgBox("Please contact Ixretor Team.")
            Case "Subjectcode"
                If dgbatch3.Rows.Count > 0 Then
                    GroupBox29.Enabled = True
                    ' For Subjectcode, the cell value goes to cscode7 and GroupBox29 is enabled.
                    ' The value is not checked for being empty.
                    cscode7.Text = dgbatch3.CurrentCell.Value
                End If
        End Select
    End Sub

    Private Sub cclass2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass2.Click
        ' This class list feeds a second chain that uses the same phaseplancodev queries as the
        ' first one.
        Loadcontrol("Select distinct convert(int,[class]) from phaseplancodev  order by convert(int,[class])", "l3", cclass2)
    End Sub

    Private Sub cclass2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass2.SelectedIndexChanged

    End Sub

    Private Sub csccode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode2.Click
        If Trim(cclass2.Text) <> "" Then
            ' Unlike the first chain, no value in this chain has its quotes doubled before it is
            ' placed into the query.
            Loadcontrol("select distinct [subject code] from  phaseplancodev where class='" & Trim(cclass2.Text) & "'", "l4", csccode2)
        Else
            MsgBox("Please selet the class first.")
        End If
    End Sub

    Private Sub csccode2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode2.SelectedIndexChanged

    End Sub

    Private Sub ctplot2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctplot2.Click
        If Trim(csccode2.Text) <> "" Then
            Loadcontrol("select distinct [topic lot] from  phaseplancodev where class='" & Trim(cclass2.Text) & "' and  [subject code]='" & Trim(csccode2.Text) & "'", "l4", ctplot2)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub ctplot2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctplot2.SelectedIndexChanged

    End Sub

    Private Sub cpname2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname2.Click
        If Trim(ctplot2.Text) <> "" Then
            Loadcontrol("select distinct [phase name] from  phaseplancodev where class='" & Trim(cclass2.Text) & "' and  [subject code]='" & Trim(csccode2.Text) & "' and [topic lot]='" & Trim(ctplot2.Text) & "'", "l4", cpname2)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cpname2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname2.SelectedIndexChanged

    End Sub

    Private Sub cpplot2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot2.Click
        If Trim(cpname2.Text) <> "" Then
            ' The phase plan lots offered here are only those already saved for all four earlier
            ' choices together.
            Loadcontrol("select distinct [phase plan lot] from  phaseplancodev where class='" & Trim(cclass2.Text) & "' and  [subject code]='" & Trim(csccode2.Text) & "' and [topic lot]='" & Trim(ctplot2.Text) & "' and [phase name]='" & Trim(cpname2.Text) & "'", "l4", cpplot2)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cpplot2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot2.SelectedIndexChanged

    End Sub

End Class
