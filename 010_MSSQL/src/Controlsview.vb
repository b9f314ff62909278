''' <summary>
''' Gives a user a filtered view of student-related tables. On load, two checks read the user's
''' 'AOR' row from the security table and fill the study-centre and program checklists from its
''' third and fourth columns. If no such row exists, a check clears the shared rights flag and the
''' form closes. The query button turns the checked entries into an SQL filter in the shared sqlq
''' field and shows the chosen table's rows in the grid. Both checklists must be filled first,
''' because the filter is built only from their checked items.
''' </summary>
Public Class Controlsview
    Dim rights, sqlq
    Private Sub Controlsview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' rights starts True, so only a missing security row in either check can deny access. Both
        ' checks run before the test, so both lists are filled first.
        rights = True
        xcentrecheck()
        xprogcheck()
        If rights = False Then
            MsgBox("Sorry you are not Authorised to Access Student Controls.")
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub xcentrecheck()
        Dim vck, fst, scd, thrd, fo, vk As Object
        Dim x2, vbc, vbss, vbs, bvs, vrr, prs As Object
        lstudy.Items.Clear()
        ' The user id is the first five characters of Form1.regby, with quotes doubled so it can
        ' sit inside the literal. The text needs at least five characters or Substring throws.
        mastersql1("Select * from security where userid='" & Form1.regby.Text.ToString.Substring(0, 5).Replace("'", "''") & "' and rights='AOR'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            ' Column index 2 of the security row holds the centre list. A lone "*" lists every
            ' centre.
            If dsMaster1.Tables(0).Rows(0)(2) = "*" Then
                mastersql("Select Studycentrecode + ' ' + shortname from studycentres order by studycentrecode", "studys")
                For vck = 0 To dsMaster.Tables(0).Rows.Count - 1
                    lstudy.Items.Add(dsMaster.Tables(0).Rows(vck)(0))
                Next
            ElseIf dsMaster1.Tables(0).Rows(0)(2) <> "" Then
                fst = "" : scd = "" : thrd = "" : fo = ""
                fo = 0 : x2 = "" : vk = ""
                fst = dsMaster1.Tables(0).Rows(0)(2).ToString
                ' Trimming and then appending leaves exactly one trailing comma, so the loop can
                ' treat every entry, the last included, as text followed by a comma.
                fst = fst.ToString.TrimEnd(",")
                fst = fst & ","
                If (InStr(fst, "*") > 0 Or InStr(fst, ",") > 0) Then
                    ' "*" becomes the SQL LIKE wildcard "%", so an entry "0*" matches every centre
                    ' code that starts with 0.
                    fst = Replace(fst, "*", "%")
                    While InStr(fst, ",") > 0
                        scd = Mid(fst, 1, InStr(fst, ",") - 1)
                        mastersql("Select Studycentrecode + ' ' + shortname from studycentres  where studycentrecode like '" & Replace(scd, "'", "''") & "' order by studycentrecode", "studys")
                        For vck = 0 To dsMaster.Tables(0).Rows.Count - 1
                            lstudy.Items.Add(dsMaster.Tables(0).Rows(vck)(0))
                        Next
                        ' Removes the first entry and its comma. For example, "01,0%," queries
                        ' '01' and becomes "0%,", then queries '0%' and becomes "", which ends the
                        ' loop.
                        fst = Replace(fst, Mid(fst, 1, InStr(fst, ",")), "", 1, 1)
                    End While
                End If
            End If
        Else
            ' No AOR row for this user means no access, and the load handler then closes the form.
            rights = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors xcentrecheck for programs, reading column index 3 and filling lprog. It issues the
    ''' same security query again.
    ''' </summary>
    Private Sub xprogcheck()
        Dim vck, fst, scd, thrd, fo, vk As Object
        Dim x2, vbc, vbss, vbs, bvs, vrr, prs As Object
        lprog.Items.Clear()
        mastersql1("Select * from security where userid='" & Form1.regby.Text.ToString.Substring(0, 5).Replace("'", "''") & "' and rights='AOR'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            If dsMaster1.Tables(0).Rows(0)(3) = "*" Then
                mastersql("Select programcode + ' ' + shortname from programs where shortname is not null order by shortname asc", "prgs")
                For vck = 0 To dsMaster.Tables(0).Rows.Count - 1
                    lprog.Items.Add(dsMaster.Tables(0).Rows(vck)(0))
                Next
            ElseIf dsMaster1.Tables(0).Rows(0)(3) <> "" Then
                fst = "" : scd = "" : thrd = "" : fo = ""
                fo = 0 : x2 = "" : vk = ""
                fst = dsMaster1.Tables(0).Rows(0)(3).ToString
                fst = fst.ToString.TrimEnd(",")
                fst = fst & ","
                If (InStr(fst, "*") > 0 Or InStr(fst, ",") > 0) Then
                    fst = Replace(fst, "*", "%")
                    While InStr(fst, ",") > 0
                        scd = Mid(fst, 1, InStr(fst, ",") - 1)
                        mastersql("Select programcode + ' ' + shortname from programs where shortname is not null  and programcode like '" & Replace(scd, "'", "''") & "' order by shortname asc", "prgs")
                        For vck = 0 To dsMaster.Tables(0).Rows.Count - 1
                            lprog.Items.Add(dsMaster.Tables(0).Rows(vck)(0))
                        Next
                        fst = Replace(fst, Mid(fst, 1, InStr(fst, ",")), "", 1, 1)
                    End While
                End If
            End If
        Else
            rights = False
        End If
    End Sub

    Private Sub Ltables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ltables.SelectedIndexChanged

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        sqlq = ""
        Dim v, v1, v2, v3
        v = ""
        v1 = ""
        v2 = ""
        v3 = ""
        ' The grid's source and columns are cleared first, so columns from a previously viewed
        ' table don't remain.
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        Dim vrr, prs As Object
        vrr = ""
        ' Each checked centre adds its first two characters, the code at the start of each "code
        ' shortname" entry. For example, "01 ABC" and "02 XYZ" give "( cstudy = '01' or cstudy =
        ' '02' ) ".
        For Each s As String In lstudy.CheckedItems
            If Trim(vrr) = "" Then
                vrr = "( cstudy = '" & Trim(s.ToString).Substring(0, 2).Replace("'", "''") & "'"
            Else
                vrr = vrr & " or cstudy = '" & Trim(s.ToString).Substring(0, 2).Replace("'", "''") & "'"
            End If
        Next
        If Trim(vrr) = "" Then
        Else
            vrr = vrr & " ) "
        End If
        If vrr <> "" Then
            If sqlq = "" Then
                sqlq = vrr
                v2 = vrr
            Else
                sqlq = sqlq & vrr
                v2 = vrr
            End If
        End If
        prs = ""
        For Each s As String In lprog.CheckedItems
            If Trim(prs) = "" Then
                ' A program code is the entry's first four characters, and it is compared with the
                ' first four characters of eno.
                prs = "( substring(eno,1,4) = '" & Trim(s.ToString).Substring(0, 4).Replace("'", "''") & "'"
            Else
                prs = prs & " or substring(eno,1,4) = '" & Trim(s.ToString).Substring(0, 4).Replace("'", "''") & "'"
            End If
        Next
        If Trim(prs) = "" Then
        Else
            prs = prs & " ) "
        End If
        If prs <> "" Then
            If sqlq = "" Then
                sqlq = prs
                v1 = prs
            Else
                ' When both lists have checks, the two groups are joined with " and ", so a row
                ' must match a checked centre and also a checked program.
                sqlq = sqlq & " and " & prs
                v1 = prs
            End If
        End If
        ' Only Adminbatches applies the filter, and it requires one. Accounts and Banks always
        ' return the whole table, since both branches of their If build the same query.
        Select Case Ltables.SelectedItem
            Case "Accounts"
                If sqlq <> "" Then
                    sqlq = "Select * from " & Ltables.SelectedItem
                Else
                    sqlq = "Select * from " & Ltables.SelectedItem
                End If
            Case "Adminbatches"
                If sqlq <> "" Then
                    sqlq = "Select * from " & Ltables.SelectedItem & " where " & sqlq
                Else
                    MsgBox("Please select the studycentre/Program.")
                    Exit Sub
                End If
            Case "Banks"
                If sqlq <> "" Then
                    sqlq = "Select * from " & Ltables.SelectedItem
                Else
                    sqlq = "Select * from " & Ltables.SelectedItem
                End If
            Case Else
                MsgBox("Please select Accounts, Adminbatches or Banks.")
                Exit Sub
        End Select

        ' viewTableMaster receives the finished SQL, a name and the grid that displays the result.
        viewTableMaster(sqlq, "vct", DataGridView1)
        DataGridView1.AutoResizeColumns()
        DataGridView1.Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
