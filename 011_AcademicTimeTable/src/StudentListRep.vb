''' <summary>
''' Lets a user pick a centre code, then one of that centre's batch codes, and shows a batch report
''' for it. On load the centre combo is filled from arr after CentreCodes runs. Leaving the centre
''' combo fills the batch combo with that centre's distinct batch codes. Submit goes ahead only when
''' CentreChecking returns 1 and a BatchDetails row exists, then connects the report to the
''' TimeTable database and filters it by batch code. Each focus event hides the viewer and picture
''' box, so an old report is not left showing beside changed selections.
''' </summary>
Public Class StudentListRep


    Private Sub StudentListRep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CentreCodes()
        Dim i As Integer
        For i = 0 To UBound(arr)
            cmbCC.Items.Add(arr(i))
        Next
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim Err As Integer
        ' Any result other than 1 leaves the form as it is and returns at once.
        Err = CentreChecking(cmbCC.Text)
        If Err = 1 Then
            If cmbCC.Text <> "" And cmbBC.Text <> "" Then
                ' Single quotes are doubled so that a batch code containing an apostrophe stays
                ' inside the SQL literal; the report selection formula escapes the same way.
                Str = "Select * from BatchDetails where BatchCode='" & cmbBC.Text.Replace("'", "''") & "'"
                mastersql(Str, "BatchDetails")
                CRViewer91.Visible = False
                PBox1.Visible = True
                If dsMaster.Tables(0).Rows.Count > 0 Then
                    Report21.Refresh()
                    Report21.DataSourceConnections.Item(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "DB_USER", "DB_PASSWORD")
                    Report21.RecordSelectionFormula = "{Atts.BatchCode} = '" + cmbBC.Text.Replace("'", "''") + "'"
                    CRViewer91.ReportSource = Report21
                    CRViewer91.RefreshReport()
                    PBox1.Visible = False
                    CRViewer91.Visible = True
                    CRViewer91.Show()
                Else
                    CRViewer91.Visible = False
                    PBox1.Visible = False
                    MsgBox("Sorry, No Batch Detail is found for the BatchCode: " & cmbBC.Text)
                    CRViewer91.Visible = False
                    cmbBC.Focus()
                End If
            Else
                CRViewer91.Visible = False
                PBox1.Visible = False
                MsgBox("Please check your centrecode/BatchCode")
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub cmbCC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.GotFocus
        CRViewer91.Visible = False
        PBox1.Visible = False
        cmbBC.Items.Clear()
        ' Clearing the batch codes here makes the list rebuild for whichever centre is chosen when
        ' focus leaves.
        cmbBC.Text = ""
    End Sub

    Private Sub cmbCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.LostFocus
        cmbBC.Items.Clear()
        CRViewer91.Visible = False
        PBox1.Visible = False
        ' This local hides the form-level Str field, so this query does not change the text used
        ' by submit.
        Dim Str As String
        Dim i As Integer
        If cmbCC.Text <> "" Then
            Str = "Select Distinct BatchCode from BatchDetails where CentCode='" & cmbCC.Text.Replace("'", "''") & "'"
            mastersql(Str, "BatchDetails")
            If dsMaster.Tables(0).Rows.Count > 0 Then
                For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                    cmbBC.Items.Add(dsMaster.Tables(0).Rows(i).Item(0))
                Next
            Else
                MsgBox("Sorry, No batchcodes are available in the batchDetails for the Centre Code: " & cmbCC.Text)
                Exit Sub
            End If
        Else
            MsgBox("Please select your Centre Code")
            Exit Sub
        End If
    End Sub

    Private Sub cmbBC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBC.GotFocus
        CRViewer91.Visible = False
        PBox1.Visible = False
    End Sub
    Private Sub StudentListRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    ''' <summary>
    ''' One report object is reused for every submit; it is refreshed, reconnected and filtered
    ''' again each time.
    ''' </summary>
    Dim Report21 As New CrystalReport21
    Dim Str As String
End Class
