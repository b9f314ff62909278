Imports itextsharp
Imports itextsharp.text.Document
Imports itextsharp.text.Font
Imports itextsharp.text.Paragraph
Imports itextsharp.text.Table
Imports itextsharp.text
Imports itextsharp.text.pdf

Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When column 0 of dgdetails1 is named instrumentid (compared trimmed and case-insensitive),
    ''' the click lists the enrolment's receipt numbers on reprintbill. Otherwise it copies every
    ''' dgdetails1 row into Insid's grid. Both queries filter on enrollment.ENO, which is set from
    ''' eno first.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        enrollment.ENO = eno

        If UCase(Trim(dgdetails1.Columns(0).Name)) = UCase(Trim("instrumentid")) Then

            If enrollment.ENO <> "" Then

                tempsql("Select * from enrollments where enrollmentno='" & Replace(enrollment.ENO, "'", "''") & "'", "sr")

                ' Column 27 of the enrolment row is read as the enrolment date. If there is no row
                ' or the date is null, nothing is shown and enrollment.ENO keeps its value.
                If dsMaster2.Tables(0).Rows.Count > 0 AndAlso IsDBNull(dsMaster2.Tables(0).Rows(0).Item(27)) = False Then
                    reprintbill.enroldate.Text = dsMaster2.Tables(0).Rows(0).Item(27).ToString
                    Dim enrdate As DateTime = Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(27))
                    ' The yyyy-MM-dd strings compare in date order because the format has a fixed
                    ' width with the year first. Enrolments on or after the cutoff also leave out
                    ' receipt numbers stored as an empty string.
                    If enrdate.ToString("yyyy-MM-dd") >= "2012-01-29" Then
                        ' The receipt result is then read back from dsMaster2 as a single
                        ' receiptno column.
                        tempsql("Select distinct receiptno from payments where enrollmentno='" & Replace(enrollment.ENO, "'", "''") & "' and receiptno is not null and receiptno <> '' ", "sr")
                    Else
                        tempsql("Select distinct receiptno from payments where enrollmentno='" & Replace(enrollment.ENO, "'", "''") & "' and receiptno is not null", "sr")
                    End If

                    If dsMaster2.Tables(0).Rows.Count > 0 Then
                        ' Only the first receipt is tested for null. If it is null the form is not
                        ' shown, but Leno is still set below.
                        If IsDBNull(dsMaster2.Tables(0).Rows(0).Item(0)) = False Then
                            reprintbill.Show()
                            ' The list is cleared before it is filled, so a repeated click does
                            ' not add the same receipt numbers twice.
                            reprintbill.creceiptno.Items.Clear()
                            For i As Object = 0 To dsMaster2.Tables(0).Rows.Count - 1
                                reprintbill.creceiptno.Items.Add(dsMaster2.Tables(0).Rows(i).Item(0))
                            Next
                        End If

                        reprintbill.Leno.Text = enrollment.ENO
                    End If
                    enrollment.ENO = ""

                End If
            End If

        Else

            ' The copy loop below writes by column index, so these seven columns must keep their
            ' insert order.
            Insid.Show()
            With Insid

                ' Clearing first lets every click rebuild the grid without adding duplicate
                ' columns.
                .DataGridView1.Columns.Clear()
                .DataGridView1.Rows.Clear()

                Dim Colrecpt As New DataGridViewTextBoxColumn()
                Colrecpt.Name = "c1"
                Colrecpt.HeaderText = "S.No"
                .DataGridView1.Columns.Insert(0, Colrecpt)
                .DataGridView1.Columns(0).Visible = False
                Dim ColrMode As New DataGridViewTextBoxColumn()
                ColrMode.Name = "c7"
                ColrMode.HeaderText = "Mode"
                .DataGridView1.Columns.Insert(1, ColrMode)


                .DataGridView1.Columns(1).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
                Dim Colrcno As New DataGridViewTextBoxColumn()
                Colrcno.Name = "c9"

                Colrcno.HeaderText = "Ins. No."
                .DataGridView1.Columns.Insert(2, Colrcno)


                .DataGridView1.Columns(2).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
                Dim Colrdt As New DataGridViewTextBoxColumn()
                Colrdt.Name = "c8"
                Colrdt.HeaderText = "Dated"
                .DataGridView1.Columns.Insert(3, Colrdt)

                .DataGridView1.Columns(3).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
                Dim Colrdas As New DataGridViewTextBoxColumn()
                Colrdas.Name = "c6"
                Colrdas.HeaderText = "Amt. on Ins."
                .DataGridView1.Columns.Insert(4, Colrdas)

                .DataGridView1.Columns(4).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
                Dim Colrdate As New DataGridViewTextBoxColumn()
                Colrdate.Name = "Drawn From"

                .DataGridView1.Columns.Insert(5, Colrdate)

                .DataGridView1.Columns(5).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

                Dim Colrdas1 As New DataGridViewTextBoxColumn()
                Colrdas1.Name = "c12"
                Colrdas1.HeaderText = "Storage Sequence"
                .DataGridView1.Columns.Insert(6, Colrdas1)
                .DataGridView1.Columns(6).ReadOnly = True
                .DataGridView1.Columns(6).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
                .DataGridView1.Columns(6).Visible = True

                ' The row count starts at 0 and grows by one for each source row, so j always
                ' points at the row just added.
                .DataGridView1.RowCount = 0

                ' Source columns map as 6 to Mode, 8 to Ins. No., 7 to Dated, 5 to the amount, 9
                ' to Drawn From and 11 to Storage Sequence. savehpay reads these same dgdetails1
                ' columns.
                For j As Integer = 0 To dgdetails1.RowCount - 1

                    .DataGridView1.RowCount = .DataGridView1.RowCount + 1

                    .DataGridView1.Item(0, j).Value = dgdetails1.Item(0, j).Value

                    .DataGridView1.Item(1, j).Value = dgdetails1.Item(6, j).Value
                    .DataGridView1.Item(2, j).Value = dgdetails1.Item(8, j).Value

                    .DataGridView1.Item(3, j).Value = dgdetails1.Item(7, j).Value

                    .DataGridView1.Item(4, j).Value = dgdetails1.Item(5, j).Value

                    .DataGridView1.Item(5, j).Value = dgdetails1.Item(9, j).Value


                    .DataGridView1.Item(6, j).Value = dgdetails1.Item(11, j).Value

                Next

                .DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            End With

        End If

    End Sub

    ''' <summary>
    ''' When an edit starts on any row below the first, an empty column 9 is copied from the row
    ''' above, unless column 6 is NEFT. The row index comes from CurrentCell. Row 0 is skipped
    ''' because it has no row above it.
    ''' </summary>
    Private Sub dgdetails1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgdetails1.CellBeginEdit
        Dim r As Object = dgdetails1.CurrentCell.RowIndex
        If r > 0 Then
            If dgdetails1.Item(6, r).Value <> "NEFT" AndAlso String.IsNullOrEmpty(Convert.ToString(dgdetails1.Item(9, r).Value)) Then
                dgdetails1.Item(9, r).Value = dgdetails1.Item(9, r - 1).Value
            End If
        End If
    End Sub

End Class
