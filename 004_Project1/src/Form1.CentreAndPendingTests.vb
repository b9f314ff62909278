' Drives the main form's centre-code selection and its drill-down views over pending test tables.
' Clicking the centre combo looks up the logged-in user's active row in security and fills the
' combo from that row's third column. Leaving the combo stores the chosen code in defaultsccode
' and calls fill1. Each link label opens Noteval and fills two grids from a per-link table,
' filtered by defaultsccode, so a centre should be chosen first. The code reads offdsMaster2 and
' offdsMaster3 straight after calling tempserver, tempclient1 and tempclient, so it relies on
' those calls leaving their results there.
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.data
Imports system
Imports run = run.controllercore
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports pkg = System.Windows.Forms
Imports xl = Microsoft.Office.Interop.Excel
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Ccentre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ccentre.Click
        ' The user id is the part of regby before its first hyphen: InStr is 1-based, so for
        ' "abc-xyz" it returns 4 and Substring(0, 3) gives "abc". If there is no hyphen, InStr
        ' returns 0 and Substring gets a length of -1, which throws. Single quotes are doubled so
        ' the id stays inside the SQL literal. Only rows with activated=1 count, so a deactivated
        ' user leaves the combo unchanged.
        tempserver("select * from security where userid='" + regby.ToString.Substring(0, InStr(regby, "-") - 1).Replace("'", "''") + "' and  activated=1", "cu")
        ' The code reads table 0 of offdsMaster2 right after tempserver, so it depends on that
        ' call leaving the "cu" result there. Column index 2 of the first matching row holds the
        ' user's centre list.
        If offdsMaster2.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(offdsMaster2.Tables(0).Rows(0).Item(2)) Then
                ' "*" stands for every centre. The list is cleared and the style becomes DropDown,
                ' so the user can type a code instead of picking from a list.
                If offdsMaster2.Tables(0).Rows(0).Item(2).ToString = "*" Then
                    Ccentre.Items.Clear()
                    Ccentre.Text = "*"
                    Ccentre.DropDownStyle = ComboBoxStyle.DropDown
                Else
                    ' Otherwise the value is a comma-separated list, for example "C01,C02" gives
                    ' the items "C01" and "C02". Split does not trim, so "C01, C02" yields " C02"
                    ' with a leading space. An empty string still gives one empty item, so the
                    ' Items(0) read below does not fail.
                    Dim dstr As String = offdsMaster2.Tables(0).Rows(0).Item(2).ToString
                    Dim words As String
                    Dim delimstr As Char() = New Char(0) {}
                    Dim x As String
                    Ccentre.Items.Clear()
                    delimstr(0) = ","c
                    words = dstr
                    For Each x In words.Split(delimstr)
                        Ccentre.Items.Add(x)
                    Next
                    ' The first centre in the list is preselected, so leaving the combo without
                    ' choosing still gives a code.
                    Ccentre.Text = Ccentre.Items(0)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' With "*", defaultsccode keeps whatever value it had before, but fill1 still runs. The wait
    ''' cursor is set only around fill1, which runs on the UI thread and blocks the form until it
    ''' returns. If the text is empty, only a message is shown and fill1 is not called.
    ''' </summary>
    Private Sub Ccentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ccentre.LostFocus
        If Ccentre.Text <> "" Then
            If Ccentre.Text = "*" Then
            Else
                defaultsccode = Ccentre.Text
            End If
            Me.Cursor = Cursors.WaitCursor
            fill1()
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select centre code.")
        End If
    End Sub

    Private Sub Ccentre_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ccentre.SelectedIndexChanged

    End Sub

    Private Sub ca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ca.Click
    End Sub

    ''' <summary>
    ''' Loads distinct batch codes from batchassociation over con4 into markentry's combo, then
    ''' shows that form. An empty table only raises a message. The combo is still cleared and
    ''' markentry still opens, with no items.
    ''' </summary>
    Private Sub ReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportToolStripMenuItem.Click
        Dim rs As New ADOR.Recordset
        rs.Open("Select distinct batchcode from batchassociation order by batchcode", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            MsgBox("Batch Association Table is Empty.")
        End If
        markentry.Combo1.Items.Clear()
        Do While Not rs.EOF
            ' Null batch codes are skipped, so the combo holds only real values. The values arrive
            ' already sorted by the query's order by.
            If Not IsDBNull(rs.Fields(0).Value) Then
                markentry.Combo1.Items.Add(rs.Fields(0).Value)
            End If
            rs.MoveNext()
        Loop
        ' The recordset is closed before markentry is shown, so the form never holds an open
        ' cursor on con4.
        rs.Close()
        markentry.Show()
    End Sub
    ''' <summary>
    ''' Link handlers share one pattern. The top grid (DataGridView1, "note2", via tempclient1 into
    ''' offdsMaster2) gets rows whose templatecode is empty, null or starts with "Sub". The bottom
    ''' grid (DataGridView2, "note1", via tempclient into offdsMaster3) gets every other row. Style
    ''' 107 turns testdate into month-abbreviation, day and year text under the alias Date, while
    ''' order by still sorts on the real datetime column, newest first.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval31y where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        ' The count reads Tables(0), which matches the bound grid only if "note2" is the first
        ' table in offdsMaster2.
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        ' This condition is the exact complement of the one above, so each row with the centre's
        ' code appears in exactly one grid.
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval31y where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        ' As with Label3, this count assumes "note1" is table 0 of offdsMaster3.
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    ''' <summary>
    ''' Same two-grid split as LinkLabel1, over noteval36m.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval36m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval36m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    ''' <summary>
    ''' Same two-grid split as LinkLabel1, over noteval33m.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval33m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval33m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    ''' <summary>
    ''' Same two-grid split as LinkLabel1, over noteval31m.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval31m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval31m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub
    ''' <summary>
    ''' Same two-grid split as LinkLabel1, over noteval30m.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval30m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        ' The extra parentheses do not change the logic, because every term is joined by and. The
        ' filter matches the other handlers' bottom-grid filter.
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from noteval30m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode<>'' and templatecode is not null )and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    ''' <summary>
    ''' Same two-grid split, over notfinal41y rather than a noteval table. The columns and template
    ''' filters are identical.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal41y where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal41y where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    ''' <summary>
    ''' Same two-grid split, over notfinal46m.
    ''' </summary>
    Private Sub LinkLabel9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal46m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal46m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    ''' <summary>
    ''' Same two-grid split, over notfinal43m.
    ''' </summary>
    Private Sub LinkLabel10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal43m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal43m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    ''' <summary>
    ''' Same two-grid split, over notfinal41m.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal41m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal41m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    ''' <summary>
    ''' Same two-grid split, over notfinal40m. Noteval is shown before the queries run, so its grids
    ''' update in place once they finish.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        Noteval.Show()
        tempclient1("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal40m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and (templatecode='' or templatecode is null or templatecode like 'Sub%') order by testdate desc", "note2")
        Noteval.DataGridView1.DataSource = offdsMaster2
        Noteval.DataGridView1.DataMember = "note2"
        Noteval.Label3.Text = offdsMaster2.Tables(0).Rows.Count & " records found."
        tempclient("Select centrecode,convert(varchar(15),testdate,107) as Date,qpcode from notfinal40m where centrecode='" & Replace(defaultsccode, "'", "''") & "' and templatecode<>'' and templatecode is not null and  templatecode not like 'Sub%' order by testdate desc", "note1")
        Noteval.DataGridView2.DataSource = offdsMaster3
        Noteval.DataGridView2.DataMember = "note1"
        Noteval.Label4.Text = offdsMaster3.Tables(0).Rows.Count & " records found."
    End Sub

    Private Sub LocalToCentralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalToCentralToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Opens the Synchronise1 form without passing any state. That form works from whatever shared
    ''' values it reads itself.
    ''' </summary>
    Private Sub FullToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullToolStripMenuItem.Click
        Synchronise1.Show()
    End Sub

    ''' <summary>
    ''' Opens synchronise2 in the same way, with no arguments.
    ''' </summary>
    Private Sub FullToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullToolStripMenuItem1.Click
        synchronise2.Show()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if an event is wired to it elsewhere.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub qw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qw.Click
    End Sub

    ''' <summary>
    ''' No Handles clause ties this to a worker, and its body does nothing.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)


    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

    End Sub

    Private Sub PPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PPD.Click

    End Sub

    ''' <summary>
    ''' No Handles clause is attached, so clicking LinkLabel11 does not reach this method unless it
    ''' is wired elsewhere.
    ''' </summary>
    Private Sub LinkLabel11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub


    Private Sub ConvertOldDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertOldDataToolStripMenuItem.Click

    End Sub
End Class
