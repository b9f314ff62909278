' Builds the syllabus for one allotment ID from phase-plan data, narrowing the choice in stages.
' Load reads the paper's details from the TimeTable database and fills the phase and subject lists
' for the chosen lot from the PhasePlan database. Proceed turns the selected subjects and phases
' into OR filters and lists matching chapters. ProceedChap turns the selected chapters into code
' filters and lists their concept topics. Submit replaces the Syllabus rows for the ID with the
' selected topics. The handlers share the form-level query string, connection and reader, and
' Submit is enabled only after ProceedChap has run with at least one chapter selected.
Imports System.Data.SqlClient

Public Class Syllabus

    ''' <summary>
    ''' connString reaches the TimeTable database (Papers and Syllabus tables). connP reaches the
    ''' PhasePlan database (PhasePlan and Concepts tables).
    ''' </summary>
    Dim connString As String = My.Settings.TimeTable
    Dim connP As String = My.Settings.PhasePlan
    Dim st As String
    Dim st1 As String
    Dim connection As SqlConnection
    Dim connection1 As SqlConnection
    Dim dr As SqlDataReader
    ''' <summary>
    ''' Subj, Ph and ChapCode hold WHERE fragments joined with OR. Each is rebuilt from scratch each
    ''' time its handler runs.
    ''' </summary>
    Dim Subj As String
    Dim Ph As String
    Dim ChapCode As String
    Private Sub Syllabus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The ID and lot are copied from FilterOn. Load's own queries read FilterOn directly, and
        ' later handlers read these text boxes.
        txtID.Text = FilterOn.txtID.Text
        txtPPL.Text = FilterOn.cmbPPL.Text
        GB3.Visible = False
        st = "Select lot,class,ProgramType,PaperType,TestNo,Subject from Papers  where ID=@ID"

        connection = New SqlConnection
        connection.ConnectionString = connString
        Dim cmd As SqlCommand
        Dim cmd1 As New SqlCommand(st, connection)
        cmd1.Parameters.AddWithValue("@ID", FilterOn.txtID.Text)
        connection.Open()
        dr = cmd1.ExecuteReader
        ' The ID is expected to match one row. With several rows, the last one wins. With none,
        ' the boxes keep their current text.
        While dr.Read
            txtLot.Text = dr(0)
            ' Empty columns become blank text instead of raising a cast error from DBNull.
            If Not IsDBNull(dr(1)) Then txtClass.Text = dr(1) Else txtClass.Text = ""
            If Not IsDBNull(dr(2)) Then txtProgT.Text = dr(2) Else txtProgT.Text = ""
            If Not IsDBNull(dr(3)) Then txtPT.Text = dr(3) Else txtPT.Text = ""
            If Not IsDBNull(dr(4)) Then txtTNo.Text = dr(4) Else txtTNo.Text = ""
            If Not IsDBNull(dr(5)) Then txtSub.Text = dr(5) Else txtSub.Text = ""


        End While
        connection.Close()

        ' The phase and subject lists both come from the lot chosen on FilterOn, and their
        ' DISTINCT queries remove duplicate values.
        st = "Select distinct Phase from PhasePlan where PhasePlanLot=@Lot"
        connection = New SqlConnection
        connection.ConnectionString = connP
        cmd = New SqlCommand(st, connection)
        cmd.Parameters.AddWithValue("@Lot", FilterOn.cmbPPL.Text)
        connection.Open()
        dr = cmd.ExecuteReader
        cmbPh.Items.Clear()
        While dr.Read
            cmbPh.Items.Add(dr(0))
        End While

        ' The reader must be closed before connection runs a second command.
        dr.Close()

        st = "Select distinct Subject from PhasePlan where PhasePlanLot=@Lot"
        cmd = New SqlCommand(st, connection)
        cmd.Parameters.AddWithValue("@Lot", FilterOn.cmbPPL.Text)
        dr = cmd.ExecuteReader
        cmbSub.Items.Clear()
        While dr.Read
            cmbSub.Items.Add(dr(0))
        End While
        connection.Close()

        ' Submit and the all-topics box stay off until ProceedChap has filled the topic list.
        cmdSubmit.Enabled = False
        chkCon.Enabled = False
        chkChapAll.Checked = False
        chkCon.Checked = False
        chkAllSub.Checked = False
        chkAllPh.Checked = False

    End Sub

    ''' <summary>
    ''' Selects or clears every phase in the multi-select list. With an empty list, the loop does
    ''' not run.
    ''' </summary>
    Private Sub chkAllPh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllPh.CheckedChanged
        If chkAllPh.Checked = True Then
            Dim i As Integer
            For i = 0 To cmbPh.Items.Count - 1
                cmbPh.SetSelected(i, True)
            Next i
        Else
            Dim i As Integer
            For i = 0 To cmbPh.Items.Count - 1
                cmbPh.SetSelected(i, False)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Selects or clears every subject, in the same way as the phase box.
    ''' </summary>
    Private Sub chkAllSub_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllSub.CheckedChanged
        If chkAllSub.Checked = True Then
            Dim i As Integer
            For i = 0 To cmbSub.Items.Count - 1
                cmbSub.SetSelected(i, True)
            Next i
        Else
            Dim i As Integer
            For i = 0 To cmbSub.Items.Count - 1
                cmbSub.SetSelected(i, False)
            Next i
        End If
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        ' Earlier chapter and topic results are dropped first, so a new filter never leaves stale
        ' topics that Submit could use.
        cmbChC.Items.Clear()
        cmbCon.Items.Clear()
        chkChapAll.Checked = False
        chkCon.Checked = False
        chkCon.Enabled = False
        cmdSubmit.Enabled = False

        ' Both lists need at least one selection. Otherwise the WHERE clause below would have an
        ' empty pair of parentheses.
        If cmbSub.SelectedItems.Count > 0 And cmbPh.SelectedItems.Count > 0 Then
            GB3.Visible = True
            Dim i, j As Integer
            For j = 0 To cmbSub.SelectedItems.Count - 1
                If j = 0 Then
                    ' Selecting Math and Physics gives "Subject='Math' OR Subject='Physics'". A
                    ' quote inside a value is doubled, so Kid's becomes 'Kid''s'.
                    Subj = "Subject='" & Replace(cmbSub.SelectedItems(j).ToString, "'", "''") & "'"
                Else
                    Subj = Subj & " OR Subject='" & Replace(cmbSub.SelectedItems(j).ToString, "'", "''") & "'"
                End If
            Next
            For i = 0 To cmbPh.SelectedItems.Count - 1
                If i = 0 Then
                    Ph = "Phase='" & Replace(cmbPh.SelectedItems(i).ToString, "'", "''") & "'"
                Else
                    Ph = Ph & " OR Phase='" & Replace(cmbPh.SelectedItems(i).ToString, "'", "''") & "'"
                End If
            Next
            ' When chkMid is checked, only rows flagged MidPhaseTopic='1' are kept.
            If chkMid.Checked = True Then
                ' Each chapter is listed as "chapter-chaptercode". ProceedChap later splits this
                ' text on the last hyphen.
                st = "Select distinct chapter+'-'+chaptercode as tmp from PhasePlan Where (" & Subj & ") AND (" & Ph & ") AND MidPhaseTopic='1' AND PhasePlanLot=@Lot"
            Else
                st = "Select distinct chapter+'-'+chaptercode as tmp from PhasePlan Where (" & Subj & ") AND (" & Ph & ") AND PhasePlanLot=@Lot"
            End If
            connection = New SqlConnection
            connection.ConnectionString = connP
            Dim cmd As New SqlCommand(st, connection)
            ' txtPPL was filled from the same FilterOn lot at load, so this matches the lists
            ' built there.
            cmd.Parameters.AddWithValue("@Lot", txtPPL.Text)
            connection.Open()
            dr = cmd.ExecuteReader
            cmbChC.Items.Clear()
            While dr.Read
                cmbChC.Items.Add(dr(0))
            End While
            dr.Close()
            connection.Close()

        Else
            GB3.Visible = False
            MsgBox("Please select atleast one Subject and Phase.")
        End If

    End Sub

    ''' <summary>
    ''' Selects or clears every listed chapter.
    ''' </summary>
    Private Sub chkChapAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkChapAll.CheckedChanged
        If chkChapAll.Checked = True Then
            Dim i As Integer
            For i = 0 To cmbChC.Items.Count - 1
                cmbChC.SetSelected(i, True)
            Next i
        Else
            Dim i As Integer
            For i = 0 To cmbChC.Items.Count - 1
                cmbChC.SetSelected(i, False)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Selects or clears every concept topic.
    ''' </summary>
    Private Sub chkCon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If chkCon.Checked = True Then
            Dim i As Integer
            For i = 0 To cmbCon.Items.Count - 1
                cmbCon.SetSelected(i, True)
            Next i
        Else
            Dim i As Integer
            For i = 0 To cmbCon.Items.Count - 1
                cmbCon.SetSelected(i, False)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Enables Submit only when at least one chapter is chosen.
    ''' </summary>
    Private Sub cmdProceedChap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceedChap.Click
        If cmbChC.SelectedItems.Count > 0 Then
            cmdSubmit.Enabled = True
            chkCon.Checked = False
            chkCon.Enabled = True
            Dim i As Integer
            Dim st2 As String
            For i = 0 To cmbChC.SelectedItems.Count - 1
                ' Mid is 1-based while LastIndexOf is 0-based, so adding 2 starts just after the
                ' last hyphen. For "Algebra-AL-05", LastIndexOf gives 10 and Mid starts at 12,
                ' returning "05". Without a hyphen, the start is 1 and the whole text is taken.
                st2 = Mid(cmbChC.SelectedItems(i), cmbChC.SelectedItems(i).ToString.LastIndexOf("-") + 2, Len(cmbChC.SelectedItems(i).ToString))
                If i = 0 Then
                    ' LIKE '%05%' matches any ConceptCodes value that contains the code anywhere,
                    ' so one chapter code can match several concept rows.
                    ChapCode = "ConceptCodes LIKE '%" & Replace(st2, "'", "''") & "%'"
                Else
                    ChapCode = ChapCode & " OR ConceptCodes LIKE '%" & Replace(st2, "'", "''") & "%'"
                End If
            Next i
            ' No lot filter is applied here. Topics come from every Concepts row whose codes
            ' match.
            st = "Select distinct Topics from Concepts Where (" & ChapCode & ")"
            connection = New SqlConnection
            connection.ConnectionString = connP
            Dim cmd As New SqlCommand(st, connection)
            connection.Open()
            dr = cmd.ExecuteReader
            ' Every listed topic starts unselected, which matches chkCon being cleared above.
            cmbCon.Items.Clear()
            While dr.Read
                cmbCon.Items.Add(dr(0))
            End While
            dr.Close()
            connection.Close()
        Else
            cmdSubmit.Enabled = False
            chkCon.Enabled = False
            chkCon.Checked = False
            MsgBox("Please select atleast one Chapter.")
        End If
    End Sub

    ''' <summary>
    ''' Writes the syllabus rows only when at least one topic is selected.
    ''' </summary>
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim st2 As String = ""
        If cmbCon.SelectedItems.Count > 0 Then
            ' The old syllabus is deleted before the new rows are read. The delete and each insert
            ' run in one transaction on one connection. A failure later restores the old rows,
            ' and no matching concepts leaves the syllabus empty.
            st1 = "Delete Syllabus where AllotmentID=@ID"
            connection1 = New SqlConnection
            connection1.ConnectionString = connString
            Dim cmd2 As SqlCommand
            connection1.Open()
            Dim tr As SqlTransaction = connection1.BeginTransaction()
            Try
            Dim cmd1 As New SqlCommand(st1, connection1, tr)
            cmd1.Parameters.AddWithValue("@ID", txtID.Text)
            cmd1.ExecuteNonQuery()
            Dim i As Integer
            Dim cmd As SqlCommand
            For i = 0 To cmbCon.SelectedItems.Count - 1
                If i = 0 Then
                    ' Builds an exact-match OR filter on the selected topic texts, with quotes
                    ' doubled as in the other filters.
                    st2 = "Topics='" & Replace(cmbCon.SelectedItems(i), "'", "''") & "'"
                Else
                    st2 = st2 & " OR Topics='" & Replace(cmbCon.SelectedItems(i), "'", "''") & "'"
                End If
            Next i
            ' This read runs on the PhasePlan connection, outside the transaction. Only the
            ' Syllabus delete and inserts can be rolled back.
            st = "Select Class,[Level],Subject,Chapter,Topics,ConceptCodes From Concepts Where (" & st2 & ")"
            connection = New SqlConnection
            connection.ConnectionString = connP
            cmd2 = New SqlCommand(st, connection)
            connection.Open()
            dr = cmd2.ExecuteReader
            While dr.Read
                st1 = "Insert Into Syllabus(AllotmentID,Class,LEVEL,SUBJECT,CHAPTER,TOPICS,ConceptCodes) Values (@ID,@Class,@Level,@Subject,@Chapter,@Topics,@ConceptCodes)"
                ' Inserts need their own connection: they target the TimeTable database, and
                ' connection is busy with the open reader until the loop ends.
                cmd = New SqlCommand(st1, connection1, tr)
                cmd.Parameters.AddWithValue("@ID", txtID.Text)
                ' ToString turns a DBNull column into an empty string, so every insert gets a
                ' non-null text value for each column.
                cmd.Parameters.AddWithValue("@Class", dr(0).ToString)
                cmd.Parameters.AddWithValue("@Level", dr(1).ToString)
                cmd.Parameters.AddWithValue("@Subject", dr(2).ToString)
                cmd.Parameters.AddWithValue("@Chapter", dr(3).ToString)
                cmd.Parameters.AddWithValue("@Topics", dr(4).ToString)
                cmd.Parameters.AddWithValue("@ConceptCodes", dr(5).ToString)
                cmd.ExecuteNonQuery()
            End While
            ' The commit happens only after the reader is exhausted. Every matched concept is
            ' inserted, or none are.
            tr.Commit()
            connection.Close()
            connection1.Close()
            dr.Close()
            Catch
                ' On any error, the delete and inserts are rolled back and the exception is
                ' rethrown. The success message, clearing and hiding are then skipped.
                tr.Rollback()
                connection1.Close()
                Throw
            End Try
            MsgBox("You have Successfully Created the Syllabus for the allotment ID:" & txtID.Text)
            ' Clearing the lists means stale selections do not stay visible while the form is
            ' hidden.
            clearform()
            Me.Hide()
        Else
            MsgBox("Please select atleast one Topic.")
        End If
    End Sub

    Private Sub clearform()
        cmbSub.Items.Clear()
        cmbPh.Items.Clear()
        cmbChC.Items.Clear()
        cmbCon.Items.Clear()
    End Sub

    ''' <summary>
    ''' Selects or clears every concept topic. This is the handler wired to chkCon.
    ''' </summary>
    Private Sub chkCon_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCon.CheckedChanged
        If chkCon.Checked = True Then
            Dim i As Integer
            For i = 0 To cmbCon.Items.Count - 1
                cmbCon.SetSelected(i, True)
            Next i
        Else
            Dim i As Integer
            For i = 0 To cmbCon.Items.Count - 1
                cmbCon.SetSelected(i, False)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' A change to the subject, phase or mid-phase filter hides GB3. Proceed must then be clicked
    ''' again to make it visible with fresh chapters.
    ''' </summary>
    Private Sub chkAllSub_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllSub.Click
        GB3.Visible = False
    End Sub

    Private Sub chkAllPh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllPh.Click
        GB3.Visible = False
    End Sub

    Private Sub chkMid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMid.Click
        GB3.Visible = False
    End Sub
End Class
