''' <summary>
''' Lets the user pick a row from a grid of programs and copies that row's code into another form's
''' entry boxes. On load, the grid is filled either from a typed table adapter or, when the shared
''' offline flag is set, by passing a query to viewTable1. The pick button splits the selected row's
''' first cell into four single characters and its third cell into two digits. It writes them into
''' p1 to p4 and c1 and c2 of regform, Vital or offreg, then closes. Load and pick branch on the
''' same offline flag, so an offline load sends its pick to offreg.
''' </summary>
Public Class programs

    Private Sub programs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' Full-row selection makes a click select the whole row, which the pick handler reads
        ' through SelectedRows.
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        If offline = False Then
            Me.ProgramsQTableAdapter.Fill(Me.ProgramsDataSet.programsQ)
        Else
            viewTable1("Select * from programsq", "oq1", DataGridView1)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only exactly one selected row is accepted; with none or several, no form is changed and
        ' this one stays open.
        If DataGridView1.SelectedRows.Count = 1 Then
            If offline = False Then
                ' When online, regform takes the pick if it is showing; otherwise the values go to
                ' Vital.
                If regform.Visible = True Then
                    With regform
                        ' The first cell needs at least four characters, since Substring throws on
                        ' a shorter value; characters past the fourth are ignored.
                        .p1.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(0, 1)
                        .p2.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(1, 1)
                        .p3.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(2, 1)
                        .p4.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(3, 1)
                        ' Val turns the third cell into a number so a one-digit value gets a
                        ' leading zero: 7 gives c1 "0" and c2 "7". A two-digit value such as 12 is
                        ' split from the raw text into "1" and "2", and 123 also yields only "1"
                        ' and "2".
                        If Val(DataGridView1.SelectedRows(0).Cells(2).Value).ToString.Length = 1 Then
                            .c1.Text = "0"
                            .c2.Text = Val(DataGridView1.SelectedRows(0).Cells(2).Value).ToString
                        Else
                            .c1.Text = DataGridView1.SelectedRows(0).Cells(2).Value.ToString.Substring(0, 1)
                            .c2.Text = DataGridView1.SelectedRows(0).Cells(2).Value.ToString.Substring(1, 1)
                        End If
                    End With
                    Me.Close()
                Else
                    With Vital
                        .p1.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(0, 1)
                        .p2.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(1, 1)
                        .p3.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(2, 1)
                        .p4.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(3, 1)
                        If Val(DataGridView1.SelectedRows(0).Cells(2).Value).ToString.Length = 1 Then
                            .c1.Text = "0"
                            .c2.Text = Val(DataGridView1.SelectedRows(0).Cells(2).Value).ToString
                        Else
                            .c1.Text = DataGridView1.SelectedRows(0).Cells(2).Value.ToString.Substring(0, 1)
                            .c2.Text = DataGridView1.SelectedRows(0).Cells(2).Value.ToString.Substring(1, 1)
                        End If
                    End With
                    Me.Close()
                End If
            ElseIf offline = True Then
                ' Offline picks always go to offreg, whether or not it is visible.
                With offreg
                    .p1.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(0, 1)
                    .p2.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(1, 1)
                    .p3.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(2, 1)
                    .p4.Text = DataGridView1.SelectedRows(0).Cells(0).Value.ToString.Substring(3, 1)
                    If Val(DataGridView1.SelectedRows(0).Cells(2).Value).ToString.Length = 1 Then
                        .c1.Text = "0"
                        .c2.Text = Val(DataGridView1.SelectedRows(0).Cells(2).Value).ToString
                    Else
                        .c1.Text = DataGridView1.SelectedRows(0).Cells(2).Value.ToString.Substring(0, 1)
                        .c2.Text = DataGridView1.SelectedRows(0).Cells(2).Value.ToString.Substring(1, 1)
                    End If
                End With
                Me.Close()
                'End of offline
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Draws the form background through the shared formback helper on every paint.
    ''' </summary>
    Private Sub programs_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    ''' <summary>
    ''' Closes without copying anything into another form.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
