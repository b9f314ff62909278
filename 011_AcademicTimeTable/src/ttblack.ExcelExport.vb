' Exports data from the ttblack form to Excel workbooks through Office interop. exportexcel writes
' any query result as a flat sheet under a bold header row. Button6_Click builds a grid for the
' centre in Main.sccode over the ttfrom to ttto range: one row per date, one row per slot under
' it, and one column per batch code after the Date, Slot Time and Other Duty columns. Both paths
' test the target file for writing, delete it, save, then reopen it in a visible Excel. The path
' is kept in the strfilename field, which only Button6_Click sets, from SaveFileDialog1, so
' exportexcel writes to whatever path was set there last.
Imports Microsoft.Office.Interop
Imports System.Reflection
Imports System.Drawing.Color
Imports System.IO

Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Untyped target path shared by both exports: Button6_Click fills it from the save dialog, and
    ''' exportexcel reuses whatever value it last held.
    ''' </summary>
    Dim strfilename

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal in the queries
    ''' below; for example St Mary's becomes St Mary''s. Other characters pass through unchanged.
    ''' </summary>
    Private Function sqltext(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Writes the result of the SQL in sqlst to a new Excel sheet: column names go in row 1, and
    ''' data row n of the result goes in sheet row n + 1.
    ''' </summary>
    Sub exportexcel(ByVal sqlst)
        ' Everything below reads this query's result from the first table of ttc1.dsMaster.
        ttc1.mastersql(sqlst, "eexport")
        Dim blnFileOpen As Boolean = False
        Dim iColumnCount As Integer
        Dim column As DataColumn
        Dim row As DataRow
        Dim rowCount As Integer
        Dim tbl As DataTable
        Dim dtbResultTable As New System.Data.DataTable
        For [iF] = 0 To ttc1.dsMaster.Tables(0).Columns.Count - 1
            dtbResultTable.Columns.Add(ttc1.dsMaster.Tables(0).Columns([iF]).ColumnName)
        Next

        For i = 0 To ttc1.dsMaster.Tables(0).Rows.Count - 1
            Dim drdrDataRow As DataRow
            drdrDataRow = Nothing
            drdrDataRow = dtbResultTable.NewRow
            For [iF] = 0 To ttc1.dsMaster.Tables(0).Columns.Count - 1
                drdrDataRow([iF]) = ttc1.dsMaster.Tables(0).Rows(i).ItemArray([iF])
            Next
            dtbResultTable.Rows.Add(drdrDataRow)
        Next
        ' Starts a separate Excel instance, which stays hidden until the saved file is reopened at
        ' the end; the early exit below closes the workbook and quits this instance.
        Dim app As New Excel.ApplicationClass
        Dim wb As Excel.Workbook = app.Workbooks.Add()
        Dim ws As Excel.Worksheet = wb.ActiveSheet

        tbl = ttc1.dsMaster.Tables(0)

        iColumnCount = 0
        rowCount = 0
        For Each column In tbl.Columns

            iColumnCount = iColumnCount + 1
            'write column name
            app.Cells(1, iColumnCount) = column.ColumnName
            ' Row 1 holds the headers, so it is made bold; repeating this for each column has the
            ' same effect as doing it once.
            app.Rows(1, Missing.Value).Font.Bold = True

        Next

        For Each row In tbl.Rows

            rowCount = rowCount + 1
            iColumnCount = 0

            For Each column In tbl.Columns
                iColumnCount = iColumnCount + 1
                ' insamount goes in as its raw value so Excel can treat it as a number. Every
                ' other column gets a leading apostrophe, which Excel takes as a text marker, so
                ' codes and date-like values stay as typed. instrumentid also has its long labels
                ' shortened, so Course Fee is written as 'CF and Books and Study Materials as 'BS.
                If column.ColumnName = "insamount" Then
                    app.Cells(rowCount + 1, iColumnCount) = row(column.ColumnName)
                ElseIf column.ColumnName = "instrumentid" Then
                    app.Cells(rowCount + 1, iColumnCount) = "'" & Replace(Replace(CStr(row(column.ColumnName)), "Books and Study Materials", "BS"), "Course Fee", "CF")
                Else
                    app.Cells(rowCount + 1, iColumnCount) = "'" & row(column.ColumnName)
                End If
            Next
        Next
        ws.Columns.AutoFit()

        Dim objFileStream As System.IO.FileStream
        blnFileOpen = False
        Try
            ' OpenWrite fails while another program holds the file, which is how a locked target
            ' is detected. It also creates the file if it is absent, leaving an empty file behind.
            objFileStream = File.OpenWrite(strfilename)
            objFileStream.Close()
        Catch ex As Exception
            blnFileOpen = True
        End Try
        If blnFileOpen Then
            MessageBox.Show("The file " & strfilename & " cannot be written. Close it in the other program and try again.")
            wb.Close(False)
            app.Quit()
            Exit Sub
        End If

        ' Deleting first means SaveAs never finds an existing file at the path, including the
        ' empty one the test may have just created.
        If File.Exists(strfilename) Then
            File.Delete(strfilename)
        End If
        wb.SaveAs(strfilename)
        wb.Close()
        ' The closed file is opened again in the same Excel instance, which is then shown, so the
        ' user receives the finished workbook.
        app.Workbooks.Open(strfilename)
        app.Visible = True

    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Panel14_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel14.Paint
    End Sub

    ''' <summary>
    ''' Builds the centre timetable grid, then asks where to save it. The button is disabled and the
    ''' wait cursor shown while the queries run, because each date and slot triggers further
    ''' queries.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim iColumnCount As Integer
        Dim app As New Excel.ApplicationClass
        Dim tblXL As DataTable = New DataTable
        tblXL.Columns.Add("Date")
        tblXL.Columns.Add("Slot Time")
        Dim m
        With ttc1
            ttc1.mastersql("select distinct batchcode from timestemp where centcode='" + sqltext(Main.sccode.Text) + "' and dates>='" + Convert.ToDateTime(ttfrom).ToString("yyyy-MM-dd") & "' and  dates<='" + Convert.ToDateTime(ttto).ToString("yyyy-MM-dd") & "' order by batchcode", "XL2")
            If ttc1.dsMaster.Tables(0).Rows.Count > 0 Then
                For m = 0 To ttc1.dsMaster.Tables(0).Rows.Count - 1
                    tblXL.Columns.Add(ttc1.dsMaster.Tables(0).Rows(m).Item(0).ToString)
                Next
            End If
        End With
        tblXL.Columns.Add("Final Column")

        Dim wb As Excel.Workbook = app.Workbooks.Add()
        Dim ws As Excel.Worksheet = wb.ActiveSheet
        Dim row As DataRow
        Dim i, ir

        'Fill Column Heading
        iColumnCount = 0
        ' Header layout: Date, Slot Time and Other Duty take columns 1 to 3, and batch codes start
        ' at column 4.
        Dim rowcount As Integer = 1
        iColumnCount = iColumnCount + 1
        app.Cells(rowcount, iColumnCount) = "Date"
        iColumnCount = iColumnCount + 1
        app.Cells(rowcount, iColumnCount) = "Slot Time"
        iColumnCount = iColumnCount + 1
        app.Cells(rowcount, iColumnCount) = "Other Duty"

        With ttc1
            ' Batch headings come from timestemp1 for the centre and range, ordered by batchcode,
            ' and a null code gets no column. The same query runs again for each slot below, so
            ' its order must stay the same for values to land under the right heading.
            ttc1.mastersql("select distinct batchcode from timestemp1 where centcode='" + sqltext(Main.sccode.Text) + "' and dates>='" + Convert.ToDateTime(ttfrom).ToString("yyyy-MM-dd") & "' and  dates<='" + Convert.ToDateTime(ttto).ToString("yyyy-MM-dd") & "' order by batchcode", "XL2")
            If ttc1.dsMaster.Tables(0).Rows.Count > 0 Then
                For m = 0 To ttc1.dsMaster.Tables(0).Rows.Count - 1
                    If IsDBNull(ttc1.dsMaster.Tables(0).Rows(m).Item(0)) = False Then
                        iColumnCount = iColumnCount + 1
                        app.Cells(rowcount, iColumnCount) = ttc1.dsMaster.Tables(0).Rows(m).Item(0).ToString
                    End If
                Next
            End If
        End With

        app.Rows(1, Missing.Value).Font.Bold = True
        'Filling Center wise row values
        With ttc1


            ' Each date takes its own row, with the date in column 1, and each of its slots takes
            ' the next row, with the slot in column 2. With two dates of two slots each, rows 2
            ' and 5 hold dates and rows 3, 4, 6 and 7 hold slots.
            ttc1.mastersql("select distinct Dates from timestemp1 where centcode='" + sqltext(Main.sccode.Text) + "' and dates>='" + Convert.ToDateTime(ttfrom).ToString("yyyy-MM-dd") & "' and  dates<='" + Convert.ToDateTime(ttto).ToString("yyyy-MM-dd") & "' order by dates", "XL2")
            'dates
            If ttc1.dsMaster.Tables(0).Rows.Count > 0 Then
                iColumnCount = 0
                row = Nothing
                For m = 0 To ttc1.dsMaster.Tables(0).Rows.Count - 1

                    rowcount = rowcount + 1
                    iColumnCount = 1
                    app.Cells(rowcount, iColumnCount) = ttc1.dsMaster.Tables(0).Rows(m).Item(0).ToString

                    ' Each query level reads from its own set: dsMaster for dates, dsMaster1 for
                    ' slots, dsMaster2 for batches and dsClient2 for bookings. The loops rely on
                    ' this to keep reading the outer rows by index after the inner queries have
                    ' run.
                    ttc1.mastersql1("select distinct slotlot from timestemp1 where centcode='" + sqltext(Main.sccode.Text) + "' and dates='" + Convert.ToDateTime(ttc1.dsMaster.Tables(0).Rows(m).Item(0)).ToString("yyyy-MM-dd") + "' order by slotlot", "XL3")
                    'Slot Lots
                    If ttc1.dsMaster1.Tables(0).Rows.Count > 0 Then
                        For i = 0 To ttc1.dsMaster1.Tables(0).Rows.Count - 1
                            rowcount = rowcount + 1
                            iColumnCount = 2
                            app.Cells(rowcount, iColumnCount).value = ttc1.dsMaster1.Tables(0).Rows(i).Item(0).ToString

                            ' Batches are listed for the whole range, in the same order as the
                            ' header row, and each one is then looked up for the current slot.
                            ttc1.mastersql2("select distinct batchcode from timestemp1 where centcode='" + sqltext(Main.sccode.Text) + "' and dates>='" + Convert.ToDateTime(ttfrom).ToString("yyyy-MM-dd") & "' and  dates<='" + Convert.ToDateTime(ttto).ToString("yyyy-MM-dd") & "' order by batchcode", "XL2")

                            'batches,rooms,invigilator
                            If ttc1.dsMaster2.Tables(0).Rows.Count > 0 Then
                                For ir = 0 To ttc1.dsMaster2.Tables(0).Rows.Count - 1
                                    If IsDBNull(ttc1.dsMaster2.Tables(0).Rows(ir).Item(0)) = False Then
                                        ' At the start of a slot the column is 2, so the first
                                        ' batch goes to column 4, and each later non-null batch
                                        ' moves one column right. With batches A, B and C, a
                                        ' booking for B is written to column 5, under B's heading.
                                        If iColumnCount < 3 Then
                                            iColumnCount = 3
                                        End If
                                        iColumnCount = iColumnCount + 1
                                        'Batccode is there
                                        clientsql2("Select * from timestemp1 where centcode='" + sqltext(Main.sccode.Text) + "' and dates='" + Convert.ToDateTime(ttc1.dsMaster.Tables(0).Rows(m).Item(0)).ToString("yyyy-MM-dd") & "' and slotlot='" & sqltext(ttc1.dsMaster1.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode='" & sqltext(ttc1.dsMaster2.Tables(0).Rows(ir).Item(0).ToString) & "'", "abc")
                                        ' Only the first matching booking row is used. If field 3
                                        ' is present, it is written as it stands. Otherwise field
                                        ' 8 decides: if it contains S, field 7 is written followed
                                        ' by field 6 in brackets; else if it contains R, field 6
                                        ' is written alone. S is checked first, so a value with
                                        ' both letters is treated as S.
                                        If dsClient2.Tables(0).Rows.Count > 0 Then
                                            ' The column moves on for every batch, so a batch with
                                            ' no booking here leaves its cell in this row empty.

                                            If IsDBNull(dsClient2.Tables(0).Rows(0).Item(3)) = False Then
                                                app.Cells(rowcount, iColumnCount) = dsClient2.Tables(0).Rows(0).Item(3)
                                            Else
                                                If InStr(dsClient2.Tables(0).Rows(0).Item(8), "S") > 0 Then
                                                    'staff
                                                    If IsDBNull(dsClient2.Tables(0).Rows(0).Item(7)) = False Then
                                                        app.Cells(rowcount, iColumnCount) = dsClient2.Tables(0).Rows(0).Item(7) & "(" & dsClient2.Tables(0).Rows(0).Item(6) & ")"
                                                    End If
                                                ElseIf InStr(dsClient2.Tables(0).Rows(0).Item(8), "R") > 0 Then
                                                    'room
                                                    If IsDBNull(dsClient2.Tables(0).Rows(0).Item(6)) = False Then
                                                        app.Cells(rowcount, iColumnCount) = dsClient2.Tables(0).Rows(0).Item(6)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Else
                                        'Only Staff or room
                                        'staff
                                        clientsql2("Select * from timestemp1 where centcode='" + sqltext(Main.sccode.Text) + "' and dates='" + Convert.ToDateTime(ttc1.dsMaster.Tables(0).Rows(m).Item(0)).ToString("yyyy-MM-dd") & "' and slotlot='" & sqltext(ttc1.dsMaster1.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode is null", "abc")
                                        ' A null entry in the batch list stands for bookings with
                                        ' no batch. All such bookings for this date and slot go
                                        ' into column 3, Other Duty.
                                        If dsClient2.Tables(0).Rows.Count > 0 Then
                                            iColumnCount = 3
                                            ' Each booking with field 3 set adds "field 6 for
                                            ' field 3" to the cell, joined by " , " after the
                                            ' first entry. Two bookings therefore give "X for P ,
                                            ' Y for Q".
                                            For k As Integer = 0 To dsClient2.Tables(0).Rows.Count - 1
                                                If IsDBNull(dsClient2.Tables(0).Rows(k).Item(3)) = False Then
                                                    If app.Cells(rowcount, iColumnCount).value <> "" Then
                                                        app.Cells(rowcount, iColumnCount).value = app.Cells(rowcount, iColumnCount).value & " , " & dsClient2.Tables(0).Rows(k).Item(6) & " for " & dsClient2.Tables(0).Rows(k).Item(3)
                                                    Else
                                                        app.Cells(rowcount, iColumnCount).value = dsClient2.Tables(0).Rows(k).Item(6) & " for " & dsClient2.Tables(0).Rows(k).Item(3)
                                                    End If
                                                End If
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        End With

        ' The button and cursor are restored before the save step, because the Exit Sub taken on a
        ' locked file would otherwise skip this.
        Button6.Enabled = True
        Me.Cursor = Cursors.Default


        ' Column widths are fitted to the finished grid.
        ws.Columns.AutoFit()


        Dim objFileStream As System.IO.FileStream
        Dim blnFileOpen As Boolean = False
        ' The chosen file is tried for writing first; a file open in another program is reported
        ' and nothing is saved. On cancel nothing is saved and the hidden Excel is closed.
        With SaveFileDialog1
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                strfilename = .FileName
                Try
                    objFileStream = File.OpenWrite(strfilename)
                    objFileStream.Close()
                Catch ex As Exception
                    blnFileOpen = True
                End Try
                If blnFileOpen Then
                    MessageBox.Show("The file " & strfilename & " cannot be written. Close it in the other program and try again.")
                    wb.Close(False)
                    app.Quit()
                    Exit Sub
                End If
                If File.Exists(strfilename) Then
                    File.Delete(strfilename)
                End If
                ' After saving, the file is opened in the same instance and Excel is shown.
                wb.SaveAs(strfilename)
                app.Workbooks.Open(strfilename)
                app.Visible = True
            Else
                ' Cancelling discards the built grid and ends the hidden Excel instance.
                wb.Close(False)
                app.Quit()
            End If
        End With
    End Sub
End Class
