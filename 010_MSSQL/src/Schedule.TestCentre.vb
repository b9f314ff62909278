' Looks up a test centre's code from the name in cmbtest and, with the date in cmbtdate, either
' exports that centre's live registrations to an Excel file or loads its control-sheet rows into
' the board grid. Both handlers repeat the same lookup and date conversion into the shared tccode
' and td fields, so neither depends on the other having run first. Leaving cmbtest loads the grid
' and then enables Button4.
Imports System.Data.OleDb
Imports System.Drawing.Graphics
Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the code from the most recent lookup; an empty result or "NO" counts as a failed
    ''' lookup.
    ''' </summary>
    Public tccode As Object
    Private td, i As Object

    Friend WithEvents omrs As System.Windows.Forms.TextBox
    Friend WithEvents sessions As System.Windows.Forms.TextBox


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        tccode = QuickMod.AssignTableServer("select testcentrecode from testcentres where testcentrename='" & Replace(cmbtest.Text, "'", "''") & "'", "testcentres")
        ' A failed lookup stops here, before the date is parsed or any query runs.
        If tccode = "" Or UCase(tccode) = "NO" Then
            MsgBox("Error in getting Test Centre code")
            Exit Sub
        End If
        ' Parses the date in the current culture and reformats it, so 7 March 2015 becomes
        ' 2015/03/07 and then 2015-03-07 for the testdate comparison.
        td = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
        td = Replace(td, "/", "-")
        ' The file is named from the trimmed code, so code TC01 writes c:\scheduleTC01.xls.
        exportReg.strFileName = "c:\schedule" & Trim(tccode) & ".xls"
        exportReg.exportexcel("select regno, roomno, seatno, omrno, omrno1, candidatename from registration where testcentre='" & Replace(tccode, "'", "''") & "' and testdate='" & td & "' and live=1")
    End Sub


    Private Sub cmbtest_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbtest.LostFocus
        Dim r As Object
        tccode = QuickMod.AssignTableServer("select testcentrecode from testcentres where testcentrename='" & Replace(cmbtest.Text, "'", "''") & "'", "testcentres")
        If tccode = "" Or UCase(tccode) = "NO" Then
            MsgBox("Error in getting Test Centre code")
            Exit Sub
        End If
        td = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
        td = Replace(td, "/", "-")
        fill()
        For i = 0 To dgfoot.Columns.Count - 1
            dgcol.Columns.Item(i).Width = 50
            dgcol.Columns.Item(i).DefaultCellStyle.Font = Me.Font
        Next
        mastersql("select * from cntlsheet where testdate='" & td & "' and tccode ='" & Replace(tccode, "'", "''") & "' order by sno", "cntlsheet")

        ' The grid is rebuilt only when the control sheet has rows. Tables(0) below is read as
        ' this same cntlsheet table.
        If dsMaster.Tables("cntlsheet").Rows.Count > 0 Then
            availroom.Text = dsMaster.Tables(0).Rows.Count
            sessions.Text = dsMaster.Tables(0).Rows(0).Item("session").ToString
            omrs.Text = dsMaster.Tables(0).Rows(0).Item("omr").ToString
            board.RowHeadersVisible = False
            board.ColumnHeadersVisible = False
            board.Rows.Clear()
            ' Makes one more row than there are records, so with 4 records, rows 0 to 3 hold data
            ' and row 4 stays blank.
            board.RowCount = availroom.Text + 1
            ' Three fixed columns come before one column per dgfoot column. Columns 3 to 12 are
            ' filled from record fields 5 to 14.
            board.ColumnCount = dgfoot.Columns.Count + 3
            For i = 3 To dgfoot.Columns.Count + 2
                board.Columns.Item(i).Width = 50
                board.Columns.Item(i).DefaultCellStyle.Font = Me.Font
            Next
            board.Columns.Item(0).Width = 35
            board.Columns.Item(1).Width = 120
            board.Columns.Item(2).Width = 35
            For r = 0 To dsMaster.Tables("cntlsheet").Rows.Count - 1
                ' Puts the 1-based serial number in column 0.
                board.Rows(r).SetValues(r + 1)
                board.Item(1, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(3).ToString
                board.Item(2, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(4).ToString
                board.Item(3, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(5).ToString
                board.Item(4, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(6).ToString
                board.Item(5, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(7).ToString
                board.Item(6, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(8).ToString
                board.Item(7, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(9).ToString
                board.Item(8, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(10).ToString
                board.Item(9, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(11).ToString
                board.Item(10, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(12).ToString
                board.Item(11, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(13).ToString
                board.Item(12, r).Value = dsMaster.Tables("cntlsheet").Rows(r).Item(14).ToString
            Next
            board.AllowUserToAddRows = False
            board.AllowUserToDeleteRows = False
        End If
        ' Enabled after any successful lookup, even when no control-sheet rows were found.
        Button4.Enabled = True
    End Sub


    Private Sub cmbtest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbtest.SelectedIndexChanged

    End Sub
End Class
