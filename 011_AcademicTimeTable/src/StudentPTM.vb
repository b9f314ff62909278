''' <summary>
''' Assigns a faculty member and a date range to every student of a batch by writing one SPTM row
''' per enrolment number. On load the centre codes fill the first combo. Leaving that combo loads
''' the centre's batch codes, and focusing the faculty combo loads the faculty IDs recorded for the
''' chosen centre and batch. The two calendars copy their dates into text boxes that act only as
''' filled-in checks, while the inserted dates come from the calendars themselves. Each query result
''' is read from dsMaster, dsMaster2 or dsMaster3 right after the matching mastersql call.
''' </summary>
Public Class StudentPTM

    Private Sub cmbSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubmit.Click
        Dim Count As Integer
        Dim ENo As String
        Dim sql3 As String
        Dim SqlQuery As String
        Dim i As Integer
        ' Nothing happens unless CentreChecking returns exactly 1 for the typed centre code, and
        ' no message is shown here otherwise.
        Count = CentreChecking(cmbCC.Text)
        If Count = 1 Then
            ' The date text boxes are filled by the calendar ValueChanged handlers below, so
            ' requiring them non-empty checks that both dates were picked.
            If cmbCC.Text <> "" And cmbBC.Text <> "" And cmbFID.Text <> "" And txtSD.Text <> "" And txtED.Text <> "" Then
                ' Doubling single quotes keeps a value such as AB'C inside the SQL literal as
                ' 'AB''C'. The same escaping is used for every text value in this form.
                sql3 = "Select Eno from BatchAssociation where BatchCode='" & Replace(cmbBC.Text, "'", "''") & "'"
                mastersql3(sql3, "BatchAssociation")
                If dsMaster3.Tables(0).Rows.Count > 0 Then
                    ProgressBar1.Visible = True
                    ProgressBar1.Value = 1
                    ProgressBar1.Minimum = 0
                    ' The maximum is the row count plus 50, so with 10 students it is 60, and the
                    ' bar is hidden again before it can fill.
                    ProgressBar1.Maximum = dsMaster3.Tables(0).Rows.Count + 50
                    For i = 0 To dsMaster3.Tables(0).Rows.Count - 1
                        ENo = CStr(dsMaster3.Tables(0).Rows(i).Item(0))
                        ' The dates are written as yyyy-MM-dd straight from the calendars, not
                        ' from the dd-MMM-yyyy text shown in txtSD and txtED.
                        SqlQuery = "Insert Into SPTM(ENo,FacID,CentCode,SDat,EDat) values('" & Replace(ENo, "'", "''") & "','" & Replace(cmbFID.Text, "'", "''") & "','" & Replace(cmbCC.Text, "'", "''") & "','" & Format(Calendar1.Value, "yyyy-MM-dd") & "','" & Format(Calendar2.Value, "yyyy-MM-dd") & "')"
                        mastersql4(SqlQuery, "SPTM")
                        ProgressBar1.PerformStep()
                    Next
                    ProgressBar1.Visible = False
                    MsgBox("Successfully Submitted. Thank you.")
                Else
                    MsgBox("Sorry, Students of the BatchCode: " & cmbBC.Text & " is not available in the BatchAssociation.")
                End If
            Else
                MsgBox("All the Fields are Mandatory")
                cmbCC.Focus()
            End If
        End If

    End Sub

    Private Sub cmbCC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.Click
        ' A new centre makes the batch, faculty and date choices stale, so they are cleared. Only
        ' the date text boxes are emptied, and the calendar values stay as they were.
        cmbBC.Text = ""
        cmbBC.Items.Clear()
        cmbFID.Text = ""
        cmbFID.Items.Clear()
        txtSD.Text = ""
        txtED.Text = ""
    End Sub

    Private Sub cmbCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.LostFocus
        Dim i As Integer
        Dim sql As String
        ' The list is cleared even when the centre is empty, so batch codes from a previous centre
        ' never remain.
        cmbBC.Items.Clear()
        If cmbCC.Text <> "" Then
            ' Distinct keeps each batch code only once in the list.
            sql = "Select Distinct BatchCode from BatchDetails where CentCode='" & Replace(cmbCC.Text, "'", "''") & "'"
            mastersql(sql, "BatchDetails")
            If dsMaster.Tables(0).Rows.Count > 0 Then
                For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                    cmbBC.Items.Add(dsMaster.Tables(0).Rows(i).Item(0))
                Next
            Else
                MsgBox("Sorry, No batchcodes are available in the batchDetails for the Centre Code: " & cmbCC.Text)
            End If
        Else
            MsgBox("Please select your Centre Code")
        End If
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub cmbFID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFID.GotFocus
        Dim SqlQuery As String
        Dim i As Integer
        ' The list is rebuilt on every focus so it always follows the current centre and batch.
        cmbFID.Items.Clear()
        If cmbBC.Text <> "" And cmbCC.Text <> "" Then
            ' Each of the six columns may hold a faculty ID, so one row can add up to six entries.
            ' An ID repeated across columns or rows is listed again each time.
            SqlQuery = "Select CPFID,CCFID,CMFID,CBFID,CSFID,CEFID from BatchDetails where CentCode='" & Replace(cmbCC.Text, "'", "''") & "' AND BatchCode='" & Replace(cmbBC.Text, "'", "''") & "'"
            mastersql2(SqlQuery, "BatchDetails")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                For i = 0 To dsMaster2.Tables(0).Rows.Count - 1
                    ' AndAlso skips the string comparison when the value is DBNull.
                    If Not IsDBNull(dsMaster2.Tables(0).Rows(i).Item(0)) AndAlso dsMaster2.Tables(0).Rows(i).Item(0) <> "" Then
                        cmbFID.Items.Add(dsMaster2.Tables(0).Rows(i).Item(0))
                    End If
                    If Not IsDBNull(dsMaster2.Tables(0).Rows(i).Item(1)) AndAlso dsMaster2.Tables(0).Rows(i).Item(1) <> "" Then
                        cmbFID.Items.Add(dsMaster2.Tables(0).Rows(i).Item(1))
                    End If
                    If Not IsDBNull(dsMaster2.Tables(0).Rows(i).Item(2)) AndAlso dsMaster2.Tables(0).Rows(i).Item(2) <> "" Then
                        cmbFID.Items.Add(dsMaster2.Tables(0).Rows(i).Item(2))
                    End If
                    If Not IsDBNull(dsMaster2.Tables(0).Rows(i).Item(3)) AndAlso dsMaster2.Tables(0).Rows(i).Item(3) <> "" Then
                        cmbFID.Items.Add(dsMaster2.Tables(0).Rows(i).Item(3))
                    End If
                    If Not IsDBNull(dsMaster2.Tables(0).Rows(i).Item(4)) AndAlso dsMaster2.Tables(0).Rows(i).Item(4) <> "" Then
                        cmbFID.Items.Add(dsMaster2.Tables(0).Rows(i).Item(4))
                    End If
                    If Not IsDBNull(dsMaster2.Tables(0).Rows(i).Item(5)) AndAlso dsMaster2.Tables(0).Rows(i).Item(5) <> "" Then
                        cmbFID.Items.Add(dsMaster2.Tables(0).Rows(i).Item(5))
                    End If
                Next
            Else
                MsgBox("Sorry, No Faculties are available in the batchDetails for the Centre Code: " & cmbCC.Text & " AND for the BatchCode: " & cmbBC.Text)
            End If
        Else
            MsgBox("Please select a batchcode")
        End If
    End Sub

    Private Sub StudentPTM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        Dim i As Integer
        CentreCodes()
        ' CentreCodes must run first because it fills arr, which is then walked up to its last
        ' index with UBound.
        For i = 0 To UBound(arr)
            cmbCC.Items.Add(arr(i))
        Next
        ProgressBar1.Visible = False
    End Sub

    Private Sub cmbCC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.SelectedIndexChanged

    End Sub

    Private Sub StudentPTM_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Painting is handed to formback along with the paint event arguments.
        formback(Me, e)
    End Sub
End Class
