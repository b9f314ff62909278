' Checks compare each entered field (the t boxes) with its counterpart (the nt boxes), colour the
' counterparts, and list the matches in lsuggest. countkeys1 and countkeys2 then count the filled
' key fields on each side, and Label63 and Label64 show those counts as red, yellow or green.
' fiittostud reads request row i of dsMaster7, copies the student's current StudentID row into
' studdetailchanged, and writes the request's filled fields over it by column position. It then
' stamps the request row in fiitonlinetab through CN13, so i and dsMaster7 must be set before it
' is called.
Imports System.Data.OleDb
Partial Public Class webedit1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A field is compared only when its t box holds more than spaces; a blank t box leaves its nt
    ''' box's colour as it was.
    ''' </summary>
    Private Sub checks()
        Dim o1
        Dim o3
        lsuggest.Text = ""
        ' f grows by one label per matching field; with no match it stays "", and lsuggest then
        ' reads just " Matches".
        Dim f As Object = ""
        If Trim(tsname.Text) <> "" Then
            ' Names are compared with every space removed but with case kept, so "Ram Kumar"
            ' matches "RamKumar" and "ram kumar" does not.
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
            ' Mobiles must match exactly, so a stray space makes them differ.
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
            ' Mail-ids ignore case through LCase, but spaces still count.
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
        ' Address lines, city, state and pin must match exactly, including case and spaces.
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

        ' With counts of 0 to 10, a count of 4 or less shows red, 5 to 7 yellow, and 8 or more
        ' green; for example, six filled fields give yellow.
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
    ''' Counts the entered fields that are not blank after Trim: father name, both mailing lines,
    ''' pin, three mobiles and three mail-ids, at most 10. Student name, mother name, city and state
    ''' are not counted. The untyped function returns its result as Object.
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
    ''' Counts the same ten fields on the nt side, so Label64's colour can be read against
    ''' Label63's.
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

    ''' <summary>
    ''' Applies a registration-number request (a 19-character rno, row i of dsMaster7 in the Load's
    ''' loop) to the student record sid, as webedit's field-by-field update does: the old row is kept
    ''' in studdetailchanged, every field the request fills is written to StudentID by position
    ''' (mail-ids in lower case), and the request is stamped updated, which takes it off the queue.
    ''' </summary>
    Private Sub fiittostud(ByVal sid As Object)
        ' i is not a parameter here; it is the row index held by the form at the time of the call.
        Dim req As DataRow = dsMaster7.Tables(0).Rows(i)
        ' Request column, StudentID column: names, mobiles, mail-ids, then the mailing, permanent
        ' and local addresses (line 1, line 2, city, state, pin), as webedit's display1 and Update
        ' pair them.
        Dim pairs(,) As Integer = {{1, 1}, {26, 2}, {27, 35}, {6, 7}, {48, 46}, {49, 58}, {7, 8}, {50, 47}, {51, 59}, _
                                   {8, 16}, {9, 17}, {10, 18}, {11, 19}, {13, 21}, {14, 22}, {15, 23}, {16, 24}, {17, 25}, {19, 27}, _
                                   {20, 28}, {21, 29}, {22, 30}, {23, 31}, {25, 33}}
        Try
            Using cn As New OleDbConnection(CN2)
                Dim da As New OleDbDataAdapter("select * from studentid where studid=?", cn)
                da.SelectCommand.Parameters.AddWithValue("?", Convert.ToString(sid))
                Dim ds As New DataSet
                da.Fill(ds, "student")
                ' When no student has this sid, nothing is copied, written or stamped, so the
                ' request keeps its status.
                If ds.Tables(0).Rows.Count = 0 Then Exit Sub
                ' The copy to studdetailchanged runs after Fill and before Update, so it keeps the
                ' values from before this change.
                cn.Open()
                Dim keep As New OleDbCommand("insert into studdetailchanged select * from studentid where studid=?", cn)
                keep.Parameters.AddWithValue("?", Convert.ToString(sid))
                keep.ExecuteNonQuery()
                ' The builder derives the update command from the select, which da.Update needs in
                ' order to write the edited row back.
                Dim cb As New OleDbCommandBuilder(da)
                For k = 0 To pairs.GetUpperBound(0)
                    ' Blank request fields are skipped, so a request never clears a stored value;
                    ' it only overwrites values with filled ones.
                    Dim v As String = Trim(req(pairs(k, 0)).ToString)
                    If v <> "" Then
                        ' Only request columns 7, 50 and 51 are lower-cased; for example, the pair
                        ' {50, 47} writes the lower-cased request column 50 into StudentID column
                        ' 47.
                        If pairs(k, 0) = 7 Or pairs(k, 0) >= 50 Then v = LCase(v)
                        ds.Tables(0).Rows(0)(pairs(k, 1)) = v
                    End If
                Next
                ' The request's values reach the database only here, after all the pairs are
                ' applied to the in-memory row.
                da.Update(ds, "student")
            End Using
            ' The stamp uses a second connection, opened after the student update; if it fails,
            ' the student row is already written but the request keeps its old status.
            Using cn As New OleDbConnection(CN13)
                cn.Open()
                ' OleDb parameters are positional, so they must be added in the order of the ?
                ' marks: status, then rno, then rownum1.
                Dim st As New OleDbCommand("update fiitonlinetab set status=? where rno=? and rownum1=?", cn)
                ' The status records the local time and the user in Form1.regby.
                st.Parameters.AddWithValue("?", "UPDATED ON " & Now.ToString & " " & Form1.regby.Text)
                st.Parameters.AddWithValue("?", req("rno").ToString)
                st.Parameters.AddWithValue("?", req("rownum1"))
                st.ExecuteNonQuery()
            End Using
        Catch
            MsgBox("Error in saving the data.")
        End Try
    End Sub
End Class
