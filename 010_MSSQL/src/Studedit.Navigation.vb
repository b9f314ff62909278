Partial Public Class studedit
    Inherits System.Windows.Forms.Form

    ' The student ids of StudentID in the order they were entered; MREC is the one shown (-1 none).
    Private studids As New DataTable

    ''' <summary>Reads one StudentID row by studid (column order as Save writes it).</summary>
    Private Function readstudent(ByVal sid As String) As DataTable
        ' OleDb parameters are positional, so the "?" name is ignored and only the order counts.
        ' If several rows share the studid, showrecord uses the first one.
        Dim t As New DataTable
        Using cn As New OleDb.OleDbConnection(CN2)
            Dim da As New OleDb.OleDbDataAdapter("select * from studentid where studid=?", cn)
            da.SelectCommand.Parameters.AddWithValue("?", sid)
            da.Fill(t)
        End Using
        Return t
    End Function

    ''' <summary>
    ''' Shows record MREC in the boxes Save reads, each from the column position Save writes it to.
    ''' </summary>
    Private Sub showrecord()
        ' MREC must lie between 0 and studids.Rows.Count - 1, and every caller sets it in that
        ' range first. If the studid has no StudentID row, the boxes and lrec keep showing the
        ' previous record.
        Dim t As DataTable = readstudent(studids.Rows(MREC)(0).ToString)
        If t.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = t.Rows(0)
        ' boxes and cols are parallel arrays of 69 entries each: box k shows column cols(k).
        ' Adding or moving a box needs the matching column at the same index.
        Dim boxes() As Control = {tsname, tfname, tsmo, tsma, tschname, tschadd, tschcity, tma1, tma2, tmc, tms, tmp, tpa1, tpa2, tpc, tps, tpp, _
                                  tla1, tla2, tlc, tls, tlp, tmname, tfq, tfoc, tfd, tfog, tfo1, tfo2, tfo3, tfl, tfph, tfe, tfmo, tfma, _
                                  tmq, tmoc, tmd, tmog, tmo1, tmo2, tmo3, tml, tmph, tme, tmmo, tmma, tschid, tregby, _
                                  p5, p6, p7, p8, p9, p10, p11, p12, c5, c6, c7, c8, c9, c10, c11, c12, tpt, tct, tmt, tbt}
        Dim cols() As Integer = {1, 2, 7, 8, 11, 12, 13, 16, 17, 18, 19, 21, 22, 23, 24, 25, 27, _
                                 28, 29, 30, 31, 33, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, _
                                 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 64, _
                                 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84}
        For k = 0 To boxes.Length - 1
            boxes(k).Text = r(cols(k)).ToString
        Next
        ' Column 63 goes to a label. A null date of birth leaves dob1 unchanged. Any gender value
        ' other than the text "True", null included, shows Female.
        lsid.Text = r(63).ToString
        If Not IsDBNull(r(3)) Then dob1.Value = CDate(r(3))
        male.Checked = (r(4).ToString = "True")
        Female.Checked = Not male.Checked
        lrec.Text = "Record " & (MREC + 1) & " of " & studids.Rows.Count
    End Sub

    Private Sub studedit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' MREC starts at -1, so Prev does nothing and Next goes to record 0, showing the first
        ' student.
        MREC = -1
        studids = New DataTable
        Using cn As New OleDb.OleDbConnection(CN2)
            ' The srno order fixed here is the order First, Prev, Next and Last walk through. Rows
            ' with a null studid are left out.
            Dim da As New OleDb.OleDbDataAdapter("select studid from studentid where studid is not null order by srno", cn)
            da.Fill(studids)
        End Using
        lrec.Text = "Total Record(s) - " & studids.Rows.Count
    End Sub

    ' Find: the student of the enrollment number typed in teno.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ExecuteScalar returns null for an unknown enrollment number, and Convert.ToString turns
        ' that into "". The check below then skips every row and shows the message.
        Dim sid As String = ""
        Using cn As New OleDb.OleDbConnection(CN2)
            Dim cmd As New OleDb.OleDbCommand("select sid from enrollments where enrollmentno=?", cn)
            cmd.Parameters.AddWithValue("?", Trim(teno.Text))
            cn.Open()
            sid = Convert.ToString(cmd.ExecuteScalar())
        End Using
        ' The search runs only over the ids loaded at form load, so students added since then are
        ' not found.
        For k = 0 To studids.Rows.Count - 1
            If sid <> "" And studids.Rows(k)(0).ToString = sid Then
                MREC = k
                showrecord()
                Exit Sub
            End If
        Next
        MsgBox("Sorry no details available for - " & teno.Text)
    End Sub

    ' First, Prev, Next, Last over StudentID.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If studids.Rows.Count = 0 Then Exit Sub
        MREC = 0
        showrecord()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MREC > 0 Then
            MREC = MREC - 1
            showrecord()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If MREC < studids.Rows.Count - 1 Then
            MREC = MREC + 1
            showrecord()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If studids.Rows.Count = 0 Then Exit Sub
        MREC = studids.Rows.Count - 1
        showrecord()
    End Sub
End Class
