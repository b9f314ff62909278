' Compares a student's stored contact details (the t-prefixed boxes) with requested new values
' (the nt-prefixed boxes) and writes the chosen ones back to the studentid table. checks
' highlights each new box whose value matches the stored one, lists the matching fields, and
' colours two labels by how many key fields are filled on each side, using countkeys1 and
' countkeys2. Button7 reads the student row by lsid, asks tempsql to copy it into
' studdetailchanged, then applies only the ticked groups and records the outcome against the
' dsMaster7 row in fiitonlinetab. Button1 only records that outcome as invalid.
Imports System.Data.OleDb
Partial Public Class webedit
    Inherits System.Windows.Forms.Form

    Private Sub checks()
        Dim o1
        Dim o3
        lsuggest.Text = ""
        Dim f As Object = ""
        ' A field is compared only when its stored value is not blank; otherwise the new box keeps
        ' whatever colour it had before.
        If Trim(tsname.Text) <> "" Then
            ' Names match after every space is removed, but letter case still counts, so "A B" and
            ' "AB" match while "ab" and "AB" do not.
            If Replace(tsname.Text, " ", "") = Replace(ntsname.Text, " ", "") Then
                f = f & ", Student Name"

                ntsname.BackColor = Color.LightGreen

            Else
                ntsname.BackColor = Color.White

            End If
        End If
        If Trim(tfname.Text) <> "" Then
            If Replace(tfname.Text, " ", "") = Replace(ntfname.Text, " ", "") Then
                f = f & ", Father Name"
                ntfname.BackColor = Color.LightGreen
            Else
                ntfname.BackColor = Color.White
            End If
        End If
        If Trim(tmname.Text) <> "" Then
            If Replace(tmname.Text, " ", "") = Replace(ntmname.Text, " ", "") Then
                f = f & ", Mother Name"
                ntmname.BackColor = Color.LightGreen
            Else
                ntmname.BackColor = Color.White
            End If
        End If
        If Trim(tsmo.Text) <> "" Then
            ' Mobile numbers, like the address fields below, must match exactly, including spaces
            ' and case.
            If tsmo.Text = ntsmo.Text Then
                f = f & ", Student Mobile"
                ntsmo.BackColor = Color.LightGreen
            Else
                ntsmo.BackColor = Color.White
            End If
        End If
        If Trim(tfmo.Text) <> "" Then
            If tfmo.Text = ntfmo.Text Then
                f = f & ", Father Mobile"
                ntfmo.BackColor = Color.LightGreen
            Else
                ntfmo.BackColor = Color.White
            End If
        End If
        If Trim(tmmo.Text) <> "" Then
            If tmmo.Text = ntmmo.Text Then
                f = f & ", Mother Mobile"
                ntmmo.BackColor = Color.LightGreen
            Else
                ntmmo.BackColor = Color.White
            End If

        End If
        If Trim(tsma.Text) <> "" Then
            ' Mail ids are compared in lower case; Button7 also stores them in lower case, so a
            ' saved value matches here afterwards.
            If LCase(tsma.Text) = LCase(ntsma.Text) Then
                f = f & ", Student Mail-id"
                ntsma.BackColor = Color.LightGreen
            Else
                ntsma.BackColor = Color.White
            End If

        End If
        If Trim(tfma.Text) <> "" Then
            If LCase(tfma.Text) = LCase(ntfma.Text) Then
                f = f & ", Father Mail-id"
                ntfma.BackColor = Color.LightGreen
            Else
                ntfma.BackColor = Color.White
            End If

        End If
        If Trim(tmma.Text) <> "" Then
            If LCase(tmma.Text) = LCase(ntmma.Text) Then
                f = f & ", Mother Mail-id"
                ntmma.BackColor = Color.LightGreen
            Else
                ntmma.BackColor = Color.White
            End If

        End If
        If Trim(tma1.Text) <> "" Then
            If tma1.Text = ntma1.Text Then
                f = f & ", Mailing Address 1"
                ntma1.BackColor = Color.LightGreen
            Else
                ntma1.BackColor = Color.White
            End If

        End If
        If Trim(tma2.Text) <> "" Then
            If tma2.Text = ntma2.Text Then
                f = f & ", Mailing Address 2"
                ntma2.BackColor = Color.LightGreen
            Else
                ntma2.BackColor = Color.White
            End If

        End If
        If Trim(tmc.Text) <> "" Then
            If tmc.Text = ntmc.Text Then
                f = f & ", Mailing City"
                ntmc.BackColor = Color.LightGreen
            Else
                ntmc.BackColor = Color.White
            End If

        End If
        If Trim(tms.Text) <> "" Then
            If tms.Text = ntms.Text Then
                f = f & ", Mailing State"
                ntms.BackColor = Color.LightGreen
            Else
                ntms.BackColor = Color.White
            End If

        End If
        If Trim(tmp.Text) <> "" Then
            If tmp.Text = ntmp.Text Then
                f = f & ", Mailing Pin"
                ntmp.BackColor = Color.LightGreen
            Else
                ntmp.BackColor = Color.White
            End If

        End If

        ' Labels are appended in field order. Every label carries a leading comma, and the first
        ' one is dropped here.
        lsuggest.Text = Mid(f, 3) & " Matches"

        ' Both counts range from 0 to 10. Here 0 to 4 filled key fields gives red, 5 to 7 yellow
        ' and 8 to 10 green, so 7 filled is yellow and 8 is green.
        o1 = countkeys1()
        o3 = countkeys2()
        If o1 <= 4 Then
            Label63.BackColor = Color.Red
        Else
            If o1 <= 7 Then
                Label63.BackColor = Color.Yellow
            Else
                Label63.BackColor = Color.Green
            End If
        End If
        If o3 <= 4 Then
            Label64.BackColor = Color.Red
        Else
            If o3 <= 7 Then
                Label64.BackColor = Color.Yellow
            Else
                Label64.BackColor = Color.Green
            End If
        End If

    End Sub
    ''' <summary>
    ''' Counts blank TextBoxes among C's direct children only; boxes inside nested containers are
    ''' not visited, and whitespace-only text counts as blank.
    ''' </summary>
    Private Function countempty(ByVal C As Control)
        Dim k As Control
        countempty = 0
        For Each k In C.Controls
            Select Case TypeName(k)
                Case "TextBox"
                    If Trim(k.Text) = "" Then
                        countempty = countempty + 1
                    End If
            End Select
        Next

    End Function
    ''' <summary>
    ''' Counts how many of ten stored key fields are not blank. Student name, mother name, mailing
    ''' city and state are not among them.
    ''' </summary>
    Private Function countkeys1()
        countkeys1 = 0
        If Trim(tfname.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tma1.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tma2.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tmp.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tsmo.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tfmo.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tmmo.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tsma.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tfma.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If
        If Trim(tmma.Text) <> "" Then
            countkeys1 = countkeys1 + 1
        End If

    End Function
    ''' <summary>
    ''' Mirrors countkeys1 field for field, but over the requested new values.
    ''' </summary>
    Private Function countkeys2()
        countkeys2 = 0
        If Trim(ntfname.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntma1.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntma2.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntmp.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntsmo.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntfmo.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntmmo.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntsma.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntfma.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If
        If Trim(ntmma.Text) <> "" Then
            countkeys2 = countkeys2 + 1
        End If

    End Function
    Private Sub lsuggest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsuggest.Click

    End Sub

    ''' <summary>
    ''' This routine and the two below carry no Handles clause.
    ''' </summary>
    Private Sub CheckedListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Button7.Enabled = True
    End Sub

    Private Sub CheckedListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim ocn As New OleDbConnection()
        Try

            Dim da As OleDbDataAdapter
            Dim ds As New DataSet
            ocn.ConnectionString = CN2

            ocn.Open()
            ' The student id is passed as a parameter here, while the copy statement below builds
            ' it into the SQL text with single quotes doubled.
            da = New OleDbDataAdapter("select * from studentid where studid=?", ocn)
            da.SelectCommand.Parameters.AddWithValue("studid", Me.lsid.Text)
            da.Fill(ds, "student") 'studentid
            'saving it to another table
            If ds.Tables(0).Rows.Count > 0 Then

                tempsql("insert into studdetailchanged select * from studentid where studid='" & Replace(Me.lsid.Text, "'", "''") & "'", "newt")
                ' The command builder generates the UPDATE that da.Update runs from this SELECT,
                ' which requires the selected columns to include a primary key or unique column.
                Dim cb As New OleDbCommandBuilder(da)

                ' Only the first row returned is edited. Columns are addressed by position, so
                ' these indices depend on the column order of studentid.
                With ds.Tables(0).Rows(0)
                    If CheckBox1.Checked = True Then
                        .Item(1) = Trim(ntsname.Text)
                    End If
                    If CheckBox4.Checked = True Then
                        .Item(7) = Trim(ntsmo.Text)
                    End If
                    If CheckBox7.Checked = True Then
                        ' Mail ids are lower-cased as well as trimmed; names, numbers and
                        ' addresses are only trimmed.
                        .Item(8) = LCase(Trim(ntsma.Text))
                    End If
                    If CheckBox2.Checked = True Then
                        .Item(2) = Trim(ntfname.Text)
                    End If

                    If CheckBox5.Checked = True Then
                        .Item(46) = Trim(ntfmo.Text)
                    End If
                    If CheckBox8.Checked = True Then
                        .Item(47) = LCase(Trim(ntfma.Text))
                    End If
                    If CheckBox3.Checked = True Then
                        .Item(35) = Trim(ntmname.Text)
                    End If

                    If CheckBox6.Checked = True Then
                        .Item(58) = Trim(ntmmo.Text)
                    End If
                    If CheckBox9.Checked = True Then
                        .Item(59) = LCase(Trim(ntmma.Text))
                    End If
                    ' Each address checkbox writes its whole block of five columns, including new
                    ' boxes left blank. Positions 20, 26 and 32 sit inside these blocks but are
                    ' never written.
                    If CheckBox10.Checked = True Then
                        .Item(16) = Trim(ntma1.Text)
                        .Item(17) = Trim(ntma2.Text)
                        .Item(18) = Trim(ntmc.Text)
                        .Item(19) = Trim(ntms.Text)
                        .Item(21) = Trim(ntmp.Text)

                    End If
                    If CheckBox11.Checked = True Then
                        .Item(22) = Trim(ntpa1.Text)
                        .Item(23) = Trim(ntpa2.Text)
                        .Item(24) = Trim(ntpac.Text)
                        .Item(25) = Trim(ntps.Text)
                        .Item(27) = Trim(ntpp.Text)
                    End If
                    If CheckBox12.Checked = True Then
                        .Item(28) = Trim(ntla1.Text)
                        .Item(29) = Trim(ntla2.Text)
                        .Item(30) = Trim(ntlac.Text)
                        .Item(31) = Trim(ntls.Text)
                        .Item(33) = Trim(ntlp.Text)


                    End If


                    ' Sends the edited row back to studentid. Rows with no ticked box are still
                    ' sent, but an unchanged row produces no UPDATE.
                    da.Update(ds, "student")

                    .AcceptChanges()

                    ' Runs only after the update returns. The status text joins the current time
                    ' and Form1.regby, and the request is found by columns 0 and 1 of the
                    ' dsMaster7 row, all with single quotes doubled.
                    temppub1("update fiitonlinetab set status='UPDATED PARTIALLY ON " & Now.ToString & " " & Replace(Form1.regby.Text, "'", "''") & "' where rno= '" & Replace(dsMaster7.Tables(0).Rows(x)(0).ToString, "'", "''") & "' and  rownum1= '" & Replace(dsMaster7.Tables(0).Rows(x)(1).ToString, "'", "''") & "'", "tee")
                    MsgBox("Updated Successfully.")

                End With
            Else
                ' Exit Sub still passes through Finally, so the connection is closed on this path
                ' too.
                MsgBox("Error in Retrieving the Student Details.")
                Exit Sub
            End If

        Catch
            MsgBox("Error in saving the data.")

        Finally
            ' Runs on every path, including the early exit above.
            ocn.Close()
        End Try

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Marks the request INVALID in the same way Button7 marks it updated, but leaves studentid
        ' unchanged and opens no connection of its own.
        temppub1("update fiitonlinetab set status='INVALID ON " & Now.ToString & " " & Replace(Form1.regby.Text, "'", "''") & "' where rno= '" & Replace(dsMaster7.Tables(0).Rows(x)(0).ToString, "'", "''") & "' and  rownum1= '" & Replace(dsMaster7.Tables(0).Rows(x)(1).ToString, "'", "''") & "'", "tee")
        MsgBox("Made it Invalid Request.")

    End Sub
End Class
