' Lets a user with the right security entry pick study centres, list and prune duplicate batch
' rows for those centres, and associate one enrollment number with a batch. Load calls
' xcentrecheck, which fills the lstudy checklist from the user's allowed centre patterns and
' clears the rights flag when no entry exists. Button4 builds a centre filter into sqlq and shows
' matching batchduplicates rows, and Button1 reuses that same filter to delete duplicates, so
' Button4 must run first. Button3 opens the add panel for one centre, and Button2 checks the
' student's centre before writing to three targets in a fixed order.
Imports MSSQL.m1
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class batchassociate3
    ''' <summary>
    ''' rights is set by xcentrecheck during Load, and sqlq holds the centre filter that Button4
    ''' builds and Button1 reuses.
    ''' </summary>
    Dim rights, sqlq, tn
    Private Sub batchassociate3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Change_Resolution(Me, True)
       
        ' Starts as True so that only xcentrecheck finding no security row can deny access.
        rights = True
        xcentrecheck()
        If rights = False Then
            MsgBox("Sorry you are not Authorised to Access Student Controls.")
            Me.Close()
            Exit Sub
        End If
        GroupBox1.Enabled = False
       
    End Sub

    Private Sub xcentrecheck()
        Dim s, s1, s2, i, j, k, st, ss
        Dim t As String
        Dim ar As Char()
        lstudy.Items.Clear()


        ' The user id is the first five characters of Form1.regby, so a shorter text makes
        ' Substring throw; only rows with rights 'BAX' count.
        mastersql1("Select * from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='BAX'", "scentre")

        If dsMaster1.Tables(0).Rows.Count > 0 Then

            ' The third column of the security row lists allowed centres, and a bare "*" loads
            ' every centre.
            If dsMaster1.Tables(0).Rows(0).Item(2) = "*" Then
                mastersql("Select Studycentrecode + ' ' + shortname from studycentres order by studycentrecode", "studys")
                For s1 = 0 To dsMaster.Tables(0).Rows.Count - 1
                    lstudy.Items.Add(dsMaster.Tables(0).Rows(s1).Item(0))

                Next
            Else

                If dsMaster1.Tables(0).Rows(0).Item(2) <> "" Then
                    st = ""
                    s1 = ""
                    s2 = ""
                    s = ""
                    i = 0

                    j = ""
                    k = ""
                    ' Example: "A*,B1,," has its trailing commas trimmed to "A*,B1", then gets one
                    ' comma back as "A*,B1,", so every entry, the last included, ends with a
                    ' comma.
                    st = dsMaster1.Tables(0).Rows(0).Item(2).ToString()
                    ar = New Char(0) {}
                    ar(0) = ","
                    st = st.ToString.TrimEnd(ar)
                    st = st & ","
                    If InStr(st, "*") > 0 Or InStr(st, ",") > 0 Then
                        ' Turns "*" into the SQL LIKE wildcard, giving "A%,B1," in the example.
                        st = Replace(st, "*", "%")
                        ' Each pass takes the text before the first comma as a LIKE pattern and
                        ' adds its centres to the list. The example queries 'A%' and then 'B1'.
                        Do While InStr(st, ",") > 0
                            s1 = Mid(st, 1, InStr(st, ",") - 1)
                            mastersql("Select Studycentrecode + ' ' + shortname from studycentres  where studycentrecode like '" & Replace(s1, "'", "''") & "' order by studycentrecode", "studys")
                            For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                                lstudy.Items.Add(dsMaster.Tables(0).Rows(i).Item(0))
                            Next
                            ' Removes only the first "pattern," from the front (start 1, count 1),
                            ' so the loop stops once no comma is left.
                            st = Replace(st, Mid(st, 1, InStr(st, ",")), "", 1, 1)
                        Loop
                    End If
                End If
            End If
        Else

            ' No BAX row for this user, so Load shows the refusal and closes the form.
            rights = False
        End If

      
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Turns enddate values stored as the text 'NULL' or as empty strings into real nulls
        ' before the grid is filled.
        tempsql50("update batchassociation set enddate=null where upper(enddate)='NULL' or enddate=''", "sst")
        sqlq = ""

        DataGridView1.DataSource = Nothing
        Dim sl As Object = ""
        Dim tempsql2 As Object
        ' Builds an OR filter on cstudy from the first two characters of each checked item, for
        ' example "( cstudy = 'AB' or cstudy = 'CD' ) ". Items shorter than two characters make
        ' Substring throw.
        For Each itemChecked As String In lstudy.CheckedItems

            If Trim(sl) = "" Then
                sl = "( cstudy = '" & Replace(Trim(itemChecked.ToString).Substring(0, 2), "'", "''") & "'"
            Else
                sl = sl & " or cstudy = '" & Replace(Trim(itemChecked.ToString).Substring(0, 2), "'", "''") & "'"
            End If

        Next

        If Trim(sl) = "" Then
        Else
            sl = sl & " ) "
        End If

        If sl <> "" Then
            If sqlq = "" Then
                sqlq = sl
            Else
                sqlq = sqlq & sl
            End If
        End If

        ' With nothing checked, sqlq stays empty and the grid is left cleared.
        If sqlq <> "" Then
            tempsql2 = "select * from batchduplicates where " & sqlq & " order by eno,sno"

            Try
                viewTableMaster(tempsql2, "baa", DataGridView1)

            Catch ex As Exception
                MsgBox(ex.Message.ToString)
                Exit Sub
            End Try
            DataGridView1.AutoResizeColumns()
            ' The first two columns are locked against editing in the grid.
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim sql2
        ' Does nothing until Button4 has set sqlq.
        If sqlq <> "" Then

            sql2 = "select * from batchduplicates where " & sqlq & " order by eno,sno"
            tempsql50(sql2, "bcv")
            If dsMaster50.Tables(0).Rows.Count > 0 Then
                ' Refetches the filtered rows after every delete. Each pass deletes the other rows
                ' that share the first row's eno and whose sno differs from that row's fifth
                ' column.
                Do While dsMaster50.Tables(0).Rows.Count > 0
                    tempsql51("delete from batchduplicates where eno='" & Replace(dsMaster50.Tables(0).Rows(0).Item(0).ToString, "'", "''") & "' and sno <> " & dsMaster50.Tables(0).Rows(0).Item(4), "xcv")
                    tempsql50(sql2, "bcv")

                Loop
                MsgBox("Completed.")
            End If
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox1.Enabled = True
        tstudy.Text = ""
        For Each itemChecked As String In lstudy.CheckedItems
            ' Each checked item overwrites the text, so with "AB…" and "CD…" checked the panel
            ' gets "CD", the last one.
            tstudy.Text = (Trim(itemChecked.ToString).Substring(0, 2))
        Next
        If tstudy.Text = "" Then
            GroupBox1.Visible = False
        Else
            GroupBox1.Visible = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim rowsaffected, cstudy
        cstudy = 0
        rowsaffected = ""
        ' All three fields must be filled in; otherwise nothing is written and the panel stays
        ' open.
        If teno.Text <> "" And tbatch.Text <> "" And tstudy.Text <> "" Then

            mastersql1("Select enrollmentno, candidatename, cstudycentre from studentdata where enrollmentno = '" & Replace(Trim(teno.Text), "'", "''") & "'", "sdata")
            If dsMaster1.Tables(0).Rows.Count > 0 Then
                ' The student's cstudycentre must equal the selected centre code exactly, after
                ' the code is trimmed.
                If dsMaster1.Tables(0).Rows(0).Item(2) = Trim(tstudy.Text) Then

                    ' The three inserts run in order, and a failure ends the method at once,
                    ' leaving the earlier inserts in place and skipping the panel reset.
                    Try
                        tempsql("insert into batchassociation(eno,batchcode,cstudy) values('" & Replace(Trim(teno.Text), "'", "''") & "','" & UCase(Replace(Trim(tbatch.Text), "'", "''")) & "','" & Replace(tstudy.Text, "'", "''") & "')", "bax1")
                    Catch ex As Exception
                        MsgBox("Error in updating Sovereign Server.")
                        Exit Sub
                    End Try

                    Try
                        tempexam("Insert into batchassociation(eno,batchcode,cstudy) values('" & Replace(Trim(teno.Text), "'", "''") & "','" & UCase(Replace(Trim(tbatch.Text), "'", "''")) & "','" & Replace(tstudy.Text, "'", "''") & "')", "inst1")
                    Catch ex As Exception
                        MsgBox("Error in updating Exam Server.")
                        Exit Sub
                    End Try

                    Try
                        ' Copies the student's details to the exam server. Phone numbers lose
                        ' dashes and spaces and keep their rightmost 10 characters; mobiles, pin,
                        ' ids and extensions keep their leftmost characters up to each column's
                        ' limit.
                        tempsql("Insert into [203.0.113.10].examinations.dbo.studentdetailst(candidatename,fathername,candidatephone,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,mailingpin,mothername,fatherphone,fatheroffphone,fatheroffphoneextn,fathermobile,fathermail,motherphone,motheroffphone,motheroffphoneextn,mothermobile,mothermail,studid,enrollmentno,regno,batchcode,cstudy)  select candidatename,fathername,right(replace(replace(candidatephone,'-',''),' ',''),10),left(rtrim(ltrim(candidatemobile)),10),candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,left(ltrim(rtrim(mailingpin)),10),mothername,right(replace(replace(fatherphone,'-',''),' ',''),10),right(replace(replace(fatheroffphone,'-',''),' ',''),10),left(fatheroffphoneextn,10),left(fathermobile,10),fathermail,right(replace(replace(motherphone,'-',''),' ',''),10),right(replace(replace(motheroffphone,'-',''),' ',''),10),left(motheroffphoneextn,10),left(mothermobile,10),mothermail,left(studid,20),left(enrollmentno,20),left(regno,20),left('" & UCase(Replace(Trim(tbatch.Text), "'", "''")) & "',80),left('" & Replace(tstudy.Text, "'", "''") & "',10) from sovereign.dbo.studentdetails where enrollmentno='" & Replace(Trim(teno.Text), "'", "''") & "'", "instab")

                    Catch ex As Exception
                        MsgBox("Error in updating student detail on exam server.")
                        Exit Sub
                    End Try
                    MsgBox("Added Successfully.")
                Else
                    MsgBox("Student " & Trim(dsMaster1.Tables(0).Rows(0).Item(1).ToString) & " (" & dsMaster1.Tables(0).Rows(0).Item(0).ToString & ") does not belong to selected centre. Cannot associate")
                End If

            Else
                MsgBox("Enrollment does not exist")

            End If
            ' Reached after success, a centre mismatch or a missing enrollment, so the panel is
            ' cleared and hidden in each of those cases.
            ClearAll(GroupBox1)
            GroupBox1.Visible = False
        Else
            MsgBox("Please give sufficient information to add.")
        End If


    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lstudy_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstudy.LostFocus

    End Sub

    Private Sub lstudy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstudy.SelectedIndexChanged
        ' Enables Button3 only; unchecking every item does not disable it again.
        If lstudy.CheckedItems.Count > 0 Then
            Button3.Enabled = True
        End If

    End Sub

    Private Sub batchassociate3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DataGridView1.Paint
        ' Refreshes the record count on each repaint, and draws the form background only when the
        ' grid is empty.
        If DataGridView1.RowCount = 0 Then
            formback(DataGridView1, e)
            Label7.Text = "Displaying 0 Records."
        Else
            Label7.Text = "Displaying " & DataGridView1.RowCount & " Records."
        End If

    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
