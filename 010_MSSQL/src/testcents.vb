''' <summary>
''' A dialog that lists test centres in a grid and copies the first three characters of the chosen
''' row's second column, one per box, into t1, t2 and t3 on a registration form, then closes. Online
''' it fills the grid through a table adapter; offline it queries testcentres for the default
''' control centre through viewTable1. The shared offline flag and whether regform is visible decide
''' which form receives the characters.
''' </summary>
Public Class testcents

    Private Sub testcents_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Change_Resolution(Me, True)
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        If offline = False Then

            Me.TestcentresQTableAdapter.Fill(Me.SovereignDataSet6.testcentresQ)
        Else


            ' Doubling single quotes keeps DEFAULTRCCODE inside the SQL string literal.
            viewTable1("Select * from testcentres where controlcentre ='" & Replace(DEFAULTRCCODE, "'", "''") & "' ", "oq1", Me.DataGridView1)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Only a single selected row is accepted; full-row selection set at load makes one click
        ' select a whole row.
        If Me.DataGridView1.SelectedRows.Count() = 1 Then

            If offline = False Then

                If regform.Visible = True Then


                    With regform
                        ' Each Substring takes one character, so "ABC" gives A, B and C; a value
                        ' shorter than three characters throws.
                        .t1.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(0, 1)
                        .t2.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(1, 1)

                        .t3.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(2, 1)
                        Close()
                    End With

                Else


                    ' When regform is not visible, the characters go to Vital instead.
                    With Vital
                        .t1.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(0, 1)
                        .t2.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(1, 1)

                        .t3.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(2, 1)
                        Close()
                    End With

                End If

            Else
                If offline = True Then

                    ' In offline mode the characters always go to offreg.
                    With offreg
                        .t1.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(0, 1)
                        .t2.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(1, 1)

                        .t3.Text = Me.DataGridView1.SelectedRows.Item(0).Cells(1).Value.ToString.Substring(2, 1)
                        Close()
                    End With

                End If
            End If


        End If

    End Sub

    Private Sub testcents_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    Private Sub Label85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label85.Click

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
