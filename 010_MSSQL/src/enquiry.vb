' Looks a person up by e-mail or mobile number in two tables. If there is a match, it shows the
' matching records one at a time in a panel. If there is none, it lists the centre's enquiries in
' a grid. The search handler tries the eexportq table first, then registration, and reads each
' result from dsMaster2 right after the tempsql call that precedes it. rdisp and edisp copy the
' current row into ten text boxes by column position, and rmove and emove move rrecno or erecno
' within the row range and then redraw. All of these read dsMaster2, so the panels and the search
' share that table, and the panels show whatever the latest search left there.
Partial Class enquiry
    Inherits System.Windows.Forms.Form

    Friend WithEvents trcity As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tra2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tra1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents trmail As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents trmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents trfather As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents trname As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' trcnt holds the number of registration rows found, and trrec holds the 1-based position of
    ''' the row on screen; tecnt and terec do the same for the enrolment panel.
    ''' </summary>
    Friend WithEvents trcnt As System.Windows.Forms.Label
    Friend WithEvents trrec As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tecnt As System.Windows.Forms.Label
    Friend WithEvents terec As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents tecancel As System.Windows.Forms.Button
    Friend WithEvents teconfirm As System.Windows.Forms.Button
    Friend WithEvents tcname As System.Windows.Forms.ComboBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Shows GroupBox5 and hides the grid (GroupBox6) and GroupBox7, leaving the two record
        ' panels as they are.
        GroupBox5.Visible = True
        GroupBox6.Visible = False
        GroupBox7.Visible = False
    End Sub

    ''' <summary>
    ''' Trims the value, then doubles single quotes so it can sit between the quotes of a SQL
    ''' literal. For example, " O'Neil\x " becomes "O''Neil\x".
    ''' </summary>
    Private Function sqltext(ByVal value As String) As String
        Return Replace(Trim(value), "'", "''")
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Fourteen columns, whose order matters: edisp reads positions 0 to 9 only, so Regno, sid,
        ' cprogram and testdate are fetched but not shown.
        Dim fstring As Object = "Enrollmentno,enrollmentdate,candidatename,fathername,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingpin,Regno,sid,cprogram,testdate"
        ' Twelve columns read by position in rdisp; positions 10 and 11 (preference1, sid) are not
        ' shown.
        Dim rstring As Object = "Regno,dateregd,candidatename,fathername,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingpin,preference1,sid"
        ' A non-blank e-mail takes precedence, and the mobile box is then ignored. If both boxes
        ' are blank, no table is queried and the code goes straight to the grid.
        If Trim(Temail.Text) <> "" Then
            ' A row matches if any of the three e-mail columns equals the trimmed input, so the
            ' same family address can return several candidates.
            tempsql("select " & fstring & " from eexportq where candidatemailid='" & sqltext(Temail.Text) & "' or fathermail='" & sqltext(Temail.Text) & "' or mothermail='" & sqltext(Temail.Text) & "'", "ck1")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                GroupBox9.Visible = True
                tecnt.Text = dsMaster2.Tables(0).Rows.Count
                terec.Text = 1
                ' Starts at the first row, so the panel shows record 1 of tecnt and the move
                ' buttons work from there.
                erecno = 0
                edisp()
                Exit Sub
            Else
                ' Reached only when eexportq returned no rows; this query replaces the contents of
                ' dsMaster2 before the count is checked again.
                tempsql("select " & rstring & " from registration where candidatemailid='" & sqltext(Temail.Text) & "' or fathermail='" & sqltext(Temail.Text) & "' or mothermail='" & sqltext(Temail.Text) & "'", "ck1")
                If dsMaster2.Tables(0).Rows.Count > 0 Then
                    GroupBox8.Visible = True
                    trcnt.Text = dsMaster2.Tables(0).Rows.Count
                    trrec.Text = 1
                    rrecno = 0
                    rdisp()
                    Exit Sub
                End If
            End If
        Else
            ' As in the e-mail path, the first table with a match wins and exits early. Otherwise
            ' both tables are queried into dsMaster2 in turn, and showgp6 below runs.
            If Trim(Tmobile.Text) <> "" Then
                tempsql("select " & fstring & " from eexportq where candidatemobile='" & sqltext(Tmobile.Text) & "' or fathermobile='" & sqltext(Tmobile.Text) & "' or mothermobile='" & sqltext(Tmobile.Text) & "'", "ck2")
                If dsMaster2.Tables(0).Rows.Count > 0 Then
                    GroupBox9.Visible = True
                    tecnt.Text = dsMaster2.Tables(0).Rows.Count
                    terec.Text = 1
                    erecno = 0
                    edisp()
                    Exit Sub
                End If
                tempsql("select " & rstring & " from  registration where candidatemobile='" & sqltext(Tmobile.Text) & "' or fathermobile='" & sqltext(Tmobile.Text) & "' or mothermobile='" & sqltext(Tmobile.Text) & "'", "ck2")
                If dsMaster2.Tables(0).Rows.Count > 0 Then
                    GroupBox8.Visible = True
                    trcnt.Text = dsMaster2.Tables(0).Rows.Count
                    trrec.Text = 1
                    rrecno = 0
                    rdisp()
                    Exit Sub
                End If
            End If

        End If
        ' Reached only when no table matched or both search boxes were blank.
        showgp6()
    End Sub
    Private Sub showgp6()
        ' With the default fields, the query is "Select * from enquiry where 1=1 and centre=..."
        ' with the DEFAULTRCCODE value. Since 1=1 is always true, only the centre filter applies.
        viewTableMaster("Select " & forder & " from enquiry where " & upd & " and centre='" & DEFAULTRCCODE & "'", "q12", dgenquiry)
        dgenquiry.Refresh()

        GroupBox6.Visible = True
        GroupBox5.Visible = False
        GroupBox7.Visible = False
        GroupBox8.Visible = False
        GroupBox9.Visible = False
    End Sub
    Private Sub rdisp()
        ' Clearing every box first means that a DBNull column shows blank rather than the previous
        ' record's value.
        trno.Text = ""
        trdt.Text = ""
        trname.Text = ""
        trfather.Text = ""
        trmobile.Text = ""
        trmail.Text = ""
        tra1.Text = ""
        tra2.Text = ""
        trcity.Text = ""
        trpin.Text = ""

        ' Indexes 0 to 9 follow rstring's order: Regno to trno, dateregd to trdt, and so on
        ' through mailingpin to trpin.
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(0)) = False Then
            trno.Text = dsMaster2.Tables(0).Rows(rrecno)(0)
        End If
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(1)) = False Then
            trdt.Text = dsMaster2.Tables(0).Rows(rrecno)(1)
        End If
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(2)) = False Then
            trname.Text = dsMaster2.Tables(0).Rows(rrecno)(2)
        End If
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(3)) = False Then
            trfather.Text = dsMaster2.Tables(0).Rows(rrecno)(3)
        End If
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(4)) = False Then
            trmobile.Text = dsMaster2.Tables(0).Rows(rrecno)(4)
        End If
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(5)) = False Then
            trmail.Text = dsMaster2.Tables(0).Rows(rrecno)(5)
        End If
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(6)) = False Then
            tra1.Text = dsMaster2.Tables(0).Rows(rrecno)(6)
        End If

        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(7)) = False Then
            tra2.Text = dsMaster2.Tables(0).Rows(rrecno)(7)
        End If
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(8)) = False Then
            trcity.Text = dsMaster2.Tables(0).Rows(rrecno)(8)
        End If
        If IsDBNull(dsMaster2.Tables(0).Rows(rrecno)(9)) = False Then
            trpin.Text = dsMaster2.Tables(0).Rows(rrecno)(9)
        End If


    End Sub
    ' The 0-based rows of dsMaster2 shown in the enrolment (erecno) and registration (rrecno) panels.
    Private erecno, rrecno As Integer
    ' The enquiry grid's columns and condition (showgp6): every column of every enquiry.
    Private forder As String = "*"
    ''' <summary>
    ''' upd is pasted between "where" and "and" in showgp6, so it must always be a complete SQL
    ''' condition.
    ''' </summary>
    Private upd As String = "1=1"

    ''' <summary>Shows row erecno of dsMaster2 in the enrolment fields, as rdisp does for registrations.</summary>
    Private Sub edisp()
        ' The array order must match fstring's first ten columns, from Enrollmentno through
        ' mailingpin, because box k receives column k.
        Dim boxes() As TextBox = {teno, tedt, tename, tefather, temobile, temailid, tea1, tea2, tecity, tepin}
        For k = 0 To boxes.Length - 1
            boxes(k).Text = ""
            ' Each box is cleared before the DBNull check, so a null column leaves it empty
            ' instead of showing stale text.
            If IsDBNull(dsMaster2.Tables(0).Rows(erecno)(k)) = False Then boxes(k).Text = dsMaster2.Tables(0).Rows(erecno)(k)
        Next
    End Sub

    ' The record buttons of the two panels: <<, <, > and >> (first, previous, next, last).
    Private Sub rmove(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Click, Button16.Click, Button15.Click, Button14.Click
        ' Computed from whatever dsMaster2 holds now, so moving is only meaningful while it still
        ' holds the rows that opened this panel.
        Dim last As Integer = dsMaster2.Tables(0).Rows.Count - 1
        If sender Is Button17 Then rrecno = 0
        ' Previous and next stop at the ends instead of wrapping. For example, with 3 rows, last
        ' is 2, and pressing next on row index 2 leaves it at 2.
        If sender Is Button16 And rrecno > 0 Then rrecno = rrecno - 1
        If sender Is Button15 And rrecno < last Then rrecno = rrecno + 1
        If sender Is Button14 Then rrecno = last
        ' Shows the 1-based position, so index 0 appears as 1 and index 2 of 3 rows appears as 3.
        trrec.Text = rrecno + 1
        rdisp()
    End Sub

    Private Sub emove(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Click, Button18.Click, Button13.Click, Button11.Click
        Dim last As Integer = dsMaster2.Tables(0).Rows.Count - 1
        ' Same scheme as rmove for the enrolment panel: Button19 goes to the first row, Button18
        ' to the previous, Button13 to the next and Button11 to the last.
        If sender Is Button19 Then erecno = 0
        If sender Is Button18 And erecno > 0 Then erecno = erecno - 1
        If sender Is Button13 And erecno < last Then erecno = erecno + 1
        If sender Is Button11 Then erecno = last
        ' Updates the position label before redrawing, in step with erecno.
        terec.Text = erecno + 1
        edisp()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Closing the form is the only thing this button does; nothing is saved here.
        Me.Close()
    End Sub
End Class
