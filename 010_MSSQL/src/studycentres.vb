''' <summary>
''' Study-centre help of the registration screens (regform, offreg, reguniv: their Button7), as
''' testcents and programs are: the study centres listed, the picked code handed into the caller's
''' study-centre boxes (s1, s2); offline it goes to offreg.
''' </summary>
Public Class studycentres

    Private Sub studycentres_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Change_Resolution(Me, True)
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        If offline = False Then
            Me.StudycentresQTableAdapter.Fill(Me.SovereignDataSet9.studycentresQ)
        Else
            viewTable1("Select * from studycentresq", "oq1", Me.DataGridView1)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Exactly one row must be selected; Cells(1) is StudyCentreCode, one character per box.
        If Me.DataGridView1.SelectedRows.Count() = 1 Then
            Dim code As String = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString

            If offline = True Then
                With offreg
                    .s1.Text = code.Substring(0, 1)
                    .s2.Text = code.Substring(1, 1)
                End With
            ElseIf regform.Visible = True Then
                With regform
                    .s1.Text = code.Substring(0, 1)
                    .s2.Text = code.Substring(1, 1)
                End With
            Else
                With reguniv
                    .s1.Text = code.Substring(0, 1)
                    .s2.Text = code.Substring(1, 1)
                End With
            End If
            Close()

        End If

    End Sub

    Private Sub studycentres_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
