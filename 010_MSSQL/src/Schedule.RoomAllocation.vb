Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button7_Click sets this to 1, 2 or 3 on each spreadsheet row, by the last answer-sheet
    ''' column (3, 4 or 5) that row fills. After the loop it holds the value from the last row that
    ''' had any of those columns.
    ''' </summary>
    Public nsession

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox

    ''' <summary>
    ''' Reads the seating spreadsheet for the chosen centre back into registration. It then rebuilds
    ''' the board from registrationQ's per-room counts and stores that plan with savecntlsheet. Both
    ''' the date and the centre boxes must hold text, or only the prompt at the end runs.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            tccode = AssignTableServer("select testcentrecode from testcentres where testcentrename='" & Replace(cmbtest.Text, "'", "''") & "'", "testcentres")
            If tccode = "" Or UCase(tccode) = "NO" Then
                MsgBox("Error in getting Test Centre code")
                Exit Sub
            End If
            td = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
            td = Replace(td, "/", "-")
            Dim csha As OleDb.OleDbConnection
            Dim cdad As OleDb.OleDbDataAdapter
            Dim cbui As OleDb.OleDbCommandBuilder
            Dim cdsi As OleDb.OleDbCommand

            csha = New OleDb.OleDbConnection
            cdad = New OleDb.OleDbDataAdapter
            cbui = New OleDb.OleDbCommandBuilder
            cdsi = New OleDb.OleDbCommand

            ' This is the same c:\schedule<code>.xls name that Button6_Click gives exportReg.
            ' HDR=Yes treats the first sheet row as headers. Columns are read by position: 0 is
            ' the regno key, and 1 to 5 go to roomno, seatno, omrno, omrno1 and omrno2.
            csha.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=c:\schedule" & Trim(tccode) & ".xls;Extended Properties=""Excel 8.0;HDR=Yes"""
            csha.Open()

            cdsi = New OleDb.OleDbCommand("Select * from [sheet1$]", csha)

            cdad.SelectCommand = cdsi

            Dim dts As New DataSet

            dts.Clear()
            cdad.Fill(dts, "sheet1")
            ' The connection is closed once Fill has copied the sheet. Everything below works on
            ' the in-memory DataSet.
            csha.Close()
            Dim dtscp As New DataSet
            Dim stddoucount = 0
            Dim rmno
            Dim rno
            ' Rows with an empty first cell are skipped. Each other row builds a SET list from its
            ' non-empty cells, with a comma only after the first one. For example, regno R1 with
            ' room A, no seat and omrno 101 gives "update registration set  roomno ='A' , omrno
            ' ='101' where regno='R1'".
            For stddoucount = 0 To dts.Tables(0).Rows.Count - 1
                If Not IsDBNull(dts.Tables(0).Rows(stddoucount)(0)) Then
                    rmno = ""
                    If Not IsDBNull(dts.Tables(0).Rows(stddoucount)(1)) Then
                        rmno = rmno & " roomno ='" & Replace(dts.Tables(0).Rows(stddoucount)(1).ToString, "'", "''") & "'"
                    End If
                    If Not IsDBNull(dts.Tables(0).Rows(stddoucount)(2)) Then

                        If rmno = "" Then
                            rmno = rmno & "  seatno ='" & Replace(dts.Tables(0).Rows(stddoucount)(2).ToString, "'", "''") & "'"
                        Else
                            rmno = rmno & " , seatno ='" & Replace(dts.Tables(0).Rows(stddoucount)(2).ToString, "'", "''") & "'"
                        End If
                    End If
                    If Not IsDBNull(dts.Tables(0).Rows(stddoucount)(3)) Then
                        nsession = 1
                        If rmno = "" Then
                            rmno = rmno & "  omrno ='" & Replace(dts.Tables(0).Rows(stddoucount)(3).ToString, "'", "''") & "'"
                        Else
                            rmno = rmno & " , omrno ='" & Replace(dts.Tables(0).Rows(stddoucount)(3).ToString, "'", "''") & "'"
                        End If
                    End If
                    If Not IsDBNull(dts.Tables(0).Rows(stddoucount)(4)) Then
                        nsession = 2
                        If rmno = "" Then
                            rmno = rmno & "  omrno1 ='" & Replace(dts.Tables(0).Rows(stddoucount)(4).ToString, "'", "''") & "'"
                        Else
                            rmno = rmno & " , omrno1 ='" & Replace(dts.Tables(0).Rows(stddoucount)(4).ToString, "'", "''") & "'"
                        End If
                    End If
                    If Not IsDBNull(dts.Tables(0).Rows(stddoucount)(5)) Then
                        nsession = 3
                        If rmno = "" Then
                            rmno = rmno & "  omrno2 ='" & Replace(dts.Tables(0).Rows(stddoucount)(5).ToString, "'", "''") & "'"
                        Else
                            rmno = rmno & " , omrno2 ='" & Replace(dts.Tables(0).Rows(stddoucount)(5).ToString, "'", "''") & "'"
                        End If
                    End If

                    ' A row that holds only a regno builds no update, so that candidate's stored
                    ' room, seat and sheet numbers stay as they were.
                    If rmno <> "" Then
                        rmno = "update registration set " & rmno & " where regno='" & Replace(dts.Tables(0).Rows(stddoucount)(0).ToString, "'", "''") & "'"
                        mastersql(rmno, "registration")
                    End If
                End If
            Next

            ' Fourteen columns are used: 0 holds the serial number, 1 the room name, and 3 to 13
            ' the per-prefix counts filled below.
            board.RowHeadersVisible = False
            board.ColumnHeadersVisible = False
            board.ColumnCount = 14
            board.Columns(0).Width = 35
            board.Columns(1).Width = 120
            board.Columns(2).Width = 35
            Dim j
            For j = 3 To 13
                board.Columns.Item(j).Width = 50
                board.Columns.Item(j).DefaultCellStyle.Font = Me.Font
            Next


            ' The room list comes from registrationQ, not from registration, which the updates
            ' above wrote to. It gives one board row per distinct non-null room at this centre and
            ' date.
            mastersql("select distinct roomno from registrationQ where testcentre='" & tccode & "' and testdate='" & td & "' and roomno is not null", "registrationQ")

            If dsMaster.Tables(0).Rows.Count > 0 Then
                ' The board gets exactly one row per room here, so savecntlsheet, which saves rows
                ' 0 to availroom - 1, stores every row.
                board.RowCount = dsMaster.Tables(0).Rows.Count
                availroom.Text = dsMaster.Tables(0).Rows.Count
                For stddoucount = 0 To board.RowCount - 1
                    board.Rows(stddoucount).SetValues(stddoucount + 1)
                Next

                ' For each room, rno runs from 4 to 14. The query counts regnos whose leading
                ' characters equal rno as text, using len('4') = 1 and len('12') = 2. For example,
                ' rno 12 counts regnos starting "12" and writes the count to column 11. A count
                ' query returns one row, so the If holds whenever the query runs.
                For j = 0 To dsMaster.Tables(0).Rows.Count - 1
                    rno = 0
                    If dsMaster.Tables(0).Rows(j)(0).ToString <> "" Then
                        For rno = 4 To 14
                            mastersql1("select count(regno) as counter from registrationQ where testcentre='" & tccode & "' and testdate='" & td & "' and  roomno='" & Replace(dsMaster.Tables(0).Rows(j)(0).ToString, "'", "''") & "' and substring(regno,1,len('" & rno & "'))='" & rno & "'", "registration")
                            If dsMaster1.Tables(0).Rows.Count > 0 Then
                                board.Item(rno - 1, j).value = dsMaster1.Tables(0).Rows(0)(0).ToString
                                board.Item(1, j).Value = dsMaster.Tables(0).Rows(j)(0).ToString
                                board.CurrentCell = board.Rows(j).Cells.Item(rno - 1)
                            End If
                        Next
                    End If
                Next
            Else
                ' The registration updates above have already been applied by the time this branch
                ' exits. The save and Button4 are skipped.
                MsgBox("No Records found")
                Exit Sub
            End If
            ' Button4 is enabled only on this path, after the room plan has been saved.
            savecntlsheet()
            Button4.Enabled = True
            MsgBox("Seating Arrangement Imported.")
        Else
            MsgBox("Please select Test Date and Test Centre to Proceed.")

        End If

    End Sub

    ''' <summary>
    ''' Lays out an empty board for the room count typed in availroom. The four boxes checked here
    ''' must all be non-blank first.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If Trim(cmbtdate.Text) = "" Or Trim(cmbtest.Text) = "" Or Trim(availroom.Text) = "" Or Trim(sessions.Text) = "" Then
            MsgBox("Please Fill the necessary data to Proceed.")
            Exit Sub
        End If

        tccode = AssignTableServer("select testcentrecode from testcentres where testcentrename='" & Replace(cmbtest.Text, "'", "''") & "'", "testcentres")
        If tccode = "" Or UCase(tccode) = "NO" Then
            MsgBox("Error in getting Test Centre code")
            Exit Sub
        End If
        td = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
        td = Replace(td, "/", "-")
        ' Shrinking to one row and one column first drops the old cells. The enlarged grid then
        ' starts empty except cell (0,0), which the loop below overwrites.
        board.RowCount = 1
        board.ColumnCount = 1
        board.RowHeadersVisible = False
        board.ColumnHeadersVisible = False
        ' Late binding turns availroom's text into a number, and non-numeric text throws. With "5"
        ' the board gets 6 rows, and the loop fills rows 0 to 5 as Room1 to Room6. Only the first
        ' five are saved by savecntlsheet.
        board.RowCount = availroom.Text + 1
        ' Once fill has given dgfoot 11 columns, this yields the same 14-column layout that
        ' Button7_Click uses.
        board.ColumnCount = dgfoot.Columns.Count + 3
        For i = 3 To dgfoot.Columns.Count + 2
            board.Columns.Item(i).Width = 50
            board.Columns.Item(i).DefaultCellStyle.Font = Me.Font
        Next
        board.Columns(0).Width = 35
        board.Columns(1).Width = 120
        board.Columns(2).Width = 35

        For i = 0 To Val(availroom.Text)
            board.Rows(i).SetValues(i + 1)
            board.Item(1, i).Value = "Room" & Trim(i + 1)
        Next

        board.AllowUserToAddRows = False
        board.AllowUserToDeleteRows = False
        If Trim(omrs.Text) = "" Then

        Else

        End If

    End Sub

    Private Sub dgcol_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgcol.CellContentClick

    End Sub

    Private Sub dgcol_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgcol.CellValidated

    End Sub

    ''' <summary>
    ''' Keeps column 10 of dgcol's single row equal to the sum of columns 0 to 9. Empty cells add as
    ''' zero under late binding. Writing column 10 raises this event again, and that pass finds the
    ''' same sum.
    ''' </summary>
    Private Sub dgcol_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgcol.CellValueChanged
        Dim j
        Dim su = 0

        For j = 0 To 9
            su = su + dgcol.Item(j, 0).value
        Next

        ' Set only on a change: Mono's grid raises CellValueChanged even for the same value.
        If dgcol.Item(10, 0).Value <> su Then dgcol.Item(10, 0).Value = su
    End Sub

    Private Sub dgfoot_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgfoot.CellContentClick

    End Sub


    Private Sub dg2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellContentClick

    End Sub

    Private Sub board_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles board.Leave

    End Sub

    ''' <summary>
    ''' When unchecked, lists the distinct program codes for the chosen date and centre, read from
    ''' testdatehelp3 through tempsql into dsMaster2. When checked, empties the list. Nothing
    ''' happens unless both boxes hold text.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim f3
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            If CheckBox1.Checked = False Then
                tempsql("Select distinct Programcode from testdatehelp3 where testdate='" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd") & "' and testcentrename='" & Replace(cmbtest.Text, "'", "''") & "'", "ab1")
                CheckedListBox1.Items.Clear()
                For f3 = 0 To dsMaster2.Tables(0).Rows.Count - 1
                    CheckedListBox1.Items.Add(dsMaster2.Tables(0).Rows(f3).Item(0))
                Next
            Else
                CheckedListBox1.Items.Clear()
            End If
        Else
            Exit Sub
        End If
    End Sub
End Class
