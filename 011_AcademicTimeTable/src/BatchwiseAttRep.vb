''' <summary>
''' Builds a batch attendance report for a date range and shows it in four report viewers. On load,
''' the centre list is filled; leaving the centre box fills the batch list; the two date pickers
''' write into the date text boxes. Submit empties the three result tables, then works out an
''' attendance percentage for each enrolled student of the batch. Each student is filed in exactly
''' one of the three tables by percentage band. ReportDisp then binds four reports to those tables
''' and to the AttNotEntFID source, each filtered on the same batch and dates.
''' </summary>
Public Class BatchwiseAttRep
    Private Report32 As New CrystalReport32
    Private Report33 As New CrystalReport33
    Private Report34 As New CrystalReport34
    Private Report35 As New CrystalReport35


    Private Sub BatchwiseAttRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CentreCodes()
        ' The loop reads arr straight after CentreCodes() is called, and adds each element as one
        ' entry of the centre list.
        For i As Integer = 0 To UBound(arr)
            Me.cmbCC.Items.Add(arr(i))
        Next
        ' The viewers and progress boxes stay hidden until ReportDisp shows them after a
        ' successful Submit.
        CRViewer91.Visible = False
        CRViewer92.Visible = False
        CRViewer93.Visible = False
        CRViewer94.Visible = False
        PBox1.Visible = False
        PBox2.Visible = False
        PBox3.Visible = False
        PBox4.Visible = False
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' The text boxes are filled here or typed into. Submit requires them non-empty and sets the
        ' pickers from a typed date, as the queries read the picker values.
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub


    ''' <summary>
    ''' Runs four identical blocks: show the progress box, refresh the report, point it at the
    ''' TimeTable database, set a record filter, bind it to its viewer, then hide the box and show
    ''' the viewer.
    ''' </summary>
    Private Sub ReportDisp()

        'Report1
        PBox1.Visible = True
        Report32.Refresh()
        ' Index 0 is the only data source connection set for each report.
        Report32.DataSourceConnections(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "dbuser", "<password>")
        ' The filter uses Crystal date literals (#yyyy-MM-dd#) and doubles any quote in the batch
        ' code. Rows written by Submit carry SDat and EDat equal to the picker dates, so they fall
        ' inside this range.
        Report32.RecordSelectionFormula = "({BatchwiseRepDrp.SDat} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {BatchwiseRepDrp.EDat} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#) and {BatchwiseRepDrp.BatchCode}='" & Replace(cmbBC.Text, "'", "''") & "'"
        CRViewer91.ReportSource = Report32
        CRViewer91.RefreshReport()
        PBox1.Visible = False
        CRViewer91.Visible = True
        CRViewer91.Show()

        'Report2
        PBox2.Visible = True
        Report33.Refresh()
        Report33.DataSourceConnections(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "dbuser", "<password>")
        Report33.RecordSelectionFormula = "({BatchwiseRepIrr.SDat} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {BatchwiseRepIrr.EDat} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#) and {BatchwiseRepIrr.BatchCode}='" & Replace(cmbBC.Text, "'", "''") & "'"
        CRViewer92.ReportSource = Report33
        CRViewer92.RefreshReport()
        PBox2.Visible = False
        CRViewer92.Visible = True
        CRViewer92.Show()

        'Report3
        PBox3.Visible = True
        Report34.Refresh()
        Report34.DataSourceConnections(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "dbuser", "<password>")
        Report34.RecordSelectionFormula = "({BatchwiseRep.SDat} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {BatchwiseRep.EDat} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#) and {BatchwiseRep.BatchCode}='" & Replace(cmbBC.Text, "'", "''") & "'"
        CRViewer93.ReportSource = Report34
        CRViewer93.RefreshReport()
        PBox3.Visible = False
        CRViewer93.Visible = True
        CRViewer93.Show()

        'Report4
        PBox4.Visible = True
        Report35.Refresh()
        Report35.DataSourceConnections(0).SetConnection(My.Settings.SqlServerHost, "TimeTable", "dbuser", "<password>")
        ' This report filters one Dates field against both ends of the range. Submit does not
        ' write to its source.
        Report35.RecordSelectionFormula = "({AttNotEntFID.Dates} >= #" & Format(Calendar1.Value, "yyyy-MM-dd") & "# And {AttNotEntFID.Dates} <= #" & Format(Calendar2.Value, "yyyy-MM-dd") & "#) and {AttNotEntFID.BatchCode}='" & Replace(cmbBC.Text, "'", "''") & "'"
        CRViewer94.ReportSource = Report35
        CRViewer94.RefreshReport()
        PBox4.Visible = False
        CRViewer94.Visible = True
        CRViewer94.Show()

    End Sub

    Private Sub cmbSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubmit.Click
        Dim centcode, enrollno, batchcode, candname, sql3, sql, sql1, sql4, sql5, sql6, sql8, sql9 As String
        Dim totclass, totclsp, attper, attperpr As Double
        Dim dt As DateTime


        Dim sql10, sql11 As String

        ' All four inputs must be non-empty. Otherwise only the message at the end is shown and
        ' nothing is cleared or queried.
        If cmbCC.Text <> "" And cmbBC.Text <> "" And txtSD.Text <> "" And txtED.Text <> "" Then
            ' Dates typed into the text boxes are taken, as FollowupRep3 does.
            Dim sd, ed As Date
            ' When a typed date does not parse, the picker silently keeps its previous value, and
            ' that value is what the queries use.
            If Date.TryParse(txtSD.Text, sd) Then Calendar1.Value = sd
            If Date.TryParse(txtED.Text, ed) Then Calendar2.Value = ed
            CRViewer91.Visible = False
            CRViewer92.Visible = False
            CRViewer93.Visible = False
            CRViewer94.Visible = False
            enrollno = ""
            ' All three result tables are emptied on every run, so the reports hold only this
            ' batch and range.
            sql3 = "delete From batchwiserep"
            mastersql1(sql3, "batchwiserep")

            sql10 = "delete From batchwiserepIrr"
            mastersql2(sql10, "batchwiserepIrr")

            sql11 = "delete From batchwiserepDrp"
            mastersql3(sql11, "batchwiserepDrp")

            ' These distinct enrolment numbers drive the per-student loop. An empty result gives
            ' the "does not exist" message and returns focus to the batch box.
            sql4 = "select distinct eno From BatchAssociation where BatchCode='" & Replace(cmbBC.Text, "'", "''") & "'"
            mastersql4(sql4, "BatchAssociation")
            If dsMaster4.Tables(0).Rows.Count > 0 Then
                ' This only checks that some attendance exists for the batch in the range. Its
                ' rows are not read afterwards.
                sql5 = "select * from attendance where batchcode='" & Replace(cmbBC.Text, "'", "''") & "' and Dates>='" & Format(Calendar1.Value, "yyyy-MM-dd") & "' and  Dates<='" & Format(Calendar2.Value, "yyyy-MM-dd") & "'"
                mastersql5(sql5, "attendance")
                If dsMaster5.Tables(0).Rows.Count > 0 Then
                    For k As Integer = 0 To dsMaster4.Tables(0).Rows.Count - 1
                        enrollno = dsMaster4.Tables(0).Rows(k)(0)
                        sql6 = "select distinct Candidatename From StudentData where enrollmentno='" & Replace(enrollno, "'", "''") & "'"
                        mastersql6(sql6, "StudentData")
                        If dsMaster6.Tables(0).Rows.Count > 0 Then
                            ' The first matching name is used. A student missing from StudentData
                            ' is stored with a blank name.
                            candname = dsMaster6.Tables(0).Rows(0)(0)
                        Else
                            candname = ""
                        End If
                        ' These are the dates with at least one scheduled class that has a start
                        ' time. The result is the same for every student, so an empty result stops
                        ' at the first student.
                        sql8 = "select distinct Dates From TimeTable where BatchCode='" & Replace(cmbBC.Text, "'", "''") & "' and Dates>='" & Format(Calendar1.Value, "yyyy-MM-dd") & "' and  Dates<='" & Format(Calendar2.Value, "yyyy-MM-dd") & "' AND TimeStart IS NOT NULL AND TimeStart<>''"
                        mastersql8(sql8, "TimeTable")
                        ' The counters are reset per student, so totals never carry over from the
                        ' previous enrolment number.
                        totclass = 0
                        totclsp = 0
                        attper = 0
                        attperpr = 0
                        If dsMaster8.Tables(0).Rows.Count > 0 Then
                            For j As Integer = 0 To dsMaster8.Tables(0).Rows.Count - 1
                                ' Each TimeTable row with a start time on that date counts as one
                                ' scheduled class. Because the date came from the same condition,
                                ' totclass ends up at least 1.
                                sql1 = "select * From TimeTable where Dates='" & Format(dsMaster8.Tables(0).Rows(j)(0), "yyyy-MM-dd") & "' AND BATCHCODE='" & Replace(cmbBC.Text, "'", "''") & "' AND TimeStart IS NOT NULL AND TimeStart<>''"
                                mastersql0(sql1, "TimeTable")
                                totclass = totclass + dsMaster0.Tables(0).Rows.Count
                                ' This returns a single count row: the distinct classes on that
                                ' date where this student is marked 'P'.
                                sql = "select count(distinct classid) As CNT From Attendance where Dates='" & Format(dsMaster8.Tables(0).Rows(j)(0), "yyyy-MM-dd") & "' AND BATCHCODE='" & Replace(cmbBC.Text, "'", "''") & "' AND EnrollNo='" & Replace(enrollno, "'", "''") & "' AND Attendance='P'"
                                mastersql(sql, "Attendance")
                                totclsp = totclsp + dsMaster.Tables(0).Rows(0)(0)
                            Next
                            ' Example: 3 dates with 4, 4 and 2 scheduled classes give totclass 10.
                            ' Presence counts of 2, 3 and 2 give totclsp 7. 7/10*100 = 70, which
                            ' lands in the 30–80 band.
                            attper = (totclsp / totclass) * 100
                            ' The bands are at least 80, then 30 up to below 80, then below 30.
                            ' Exactly one insert runs per student: 80 goes to BatchwiseRep and
                            ' 29.9 goes to BatchwiseRepDrp.
                            If attper >= 80 Then
                                ' Mon is the month number of the start date, so a range starting
                                ' in March stores 3. SDat and EDat are stored as yyyy-MM-dd
                                ' strings.
                                sql9 = "insert into BatchwiseRep(eno,sname,batchcode,TotClsSch,TotClsP,AttPer,Mon,SDat,EDat) values('" & Replace(enrollno, "'", "''") & "','" & Replace(candname, "'", "''") & "','" & Replace(cmbBC.Text, "'", "''") & "'," & totclass & "," & totclsp & "," & attper & "," & Month(Format(Calendar1.Value, "yyyy-MMM-dd")) & ",'" & Format(Calendar1.Value, "yyyy-MM-dd") & "','" & Format(Calendar2.Value, "yyyy-MM-dd") & "')"
                                mastersql9(sql9, "BatchwiseRep")
                            End If
                            If attper >= 30 And attper < 80 Then
                                sql10 = "insert into BatchwiseRepIrr(eno,sname,batchcode,TotClsSch,TotClsP,AttPer,Mon,SDat,EDat) values('" & Replace(enrollno, "'", "''") & "','" & Replace(candname, "'", "''") & "','" & Replace(cmbBC.Text, "'", "''") & "'," & totclass & "," & totclsp & "," & attper & "," & Month(Format(Calendar1.Value, "yyyy-MMM-dd")) & ",'" & Format(Calendar1.Value, "yyyy-MM-dd") & "','" & Format(Calendar2.Value, "yyyy-MM-dd") & "')"
                                mastersql10(sql10, "BatchwiseRepIrr")
                            End If
                            If attper < 30 Then
                                sql11 = "insert into BatchwiseRepDrp(eno,sname,batchcode,TotClsSch,TotClsP,AttPer,Mon,SDat,EDat) values('" & Replace(enrollno, "'", "''") & "','" & Replace(candname, "'", "''") & "','" & Replace(cmbBC.Text, "'", "''") & "'," & totclass & "," & totclsp & "," & attper & "," & Month(Format(Calendar1.Value, "yyyy-MMM-dd")) & ",'" & Format(Calendar1.Value, "yyyy-MM-dd") & "','" & Format(Calendar2.Value, "yyyy-MM-dd") & "')"
                                mastersql11(sql11, "BatchwiseRepDrp")
                            End If
                        Else
                            ' Returning here skips ReportDisp. The result tables were already
                            ' emptied above and may hold rows for the students processed so far.
                            PBox1.Visible = False
                            PBox2.Visible = False
                            PBox3.Visible = False
                            PBox4.Visible = False
                            MsgBox("Sorry, No Classes for the Batch:" & cmbBC.Text & " during  " & Format(Calendar1.Value, "dd-MM-yyyy") & " and " & Format(Calendar2.Value, "dd-MM-yyyy") & "")
                            CRViewer91.Visible = False
                            CRViewer92.Visible = False
                            CRViewer93.Visible = False
                            CRViewer94.Visible = False
                            Exit Sub
                        End If
                    Next
                Else
                    PBox1.Visible = False
                    PBox2.Visible = False
                    PBox3.Visible = False
                    PBox4.Visible = False
                    MsgBox("Sorry, Attendance is not taken for the BatchCode: " & cmbBC.Text & " during  " & Format(Calendar1.Value, "dd-MM-yyyy") & " and " & Format(Calendar2.Value, "dd-MM-yyyy") & "")
                    CRViewer91.Visible = False
                    CRViewer92.Visible = False
                    CRViewer93.Visible = False
                    CRViewer94.Visible = False
                    Exit Sub
                End If
            Else
                PBox1.Visible = False
                PBox2.Visible = False
                PBox3.Visible = False
                PBox4.Visible = False
                MsgBox("Sorry, Batch Code: " & cmbBC.Text & " does not exist in the BatchAssociation. Please check your BatchCode.")
                CRViewer91.Visible = False
                CRViewer92.Visible = False
                CRViewer93.Visible = False
                CRViewer94.Visible = False
                cmbBC.Focus()
                Exit Sub
            End If

            ' Reached only after every enrolled student has been classified.
            ReportDisp()
        Else
            MsgBox("Please Check your CentreCode / BatchCode / Start Date / End Date")
        End If
    End Sub

    ''' <summary>
    ''' Leaving the centre box rebuilds the batch list from scratch, so batch codes from a
    ''' previously chosen centre do not remain. An empty centre leaves the list empty and prompts
    ''' for one.
    ''' </summary>
    Private Sub cmbCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.LostFocus
        cmbBC.Items.Clear()
        If cmbCC.Text <> "" Then
            Dim sql As String
            sql = "Select Distinct BatchCode from BatchDetails where CentCode='" & Replace(cmbCC.Text, "'", "''") & "'"
            mastersql(sql, "BatchDetails")
            If dsMaster.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To dsMaster.Tables(0).Rows.Count - 1
                    ' Column 0 holds the distinct BatchCode. Each one becomes a choice in the
                    ' batch box, which Submit and the report filters read.
                    cmbBC.Items.Add(dsMaster.Tables(0).Rows(i)(0))
                Next
            Else
                MsgBox("Sorry, No batchcodes are available in the batchDetails for the Centre Code: " & cmbCC.Text)
            End If
        Else
            MsgBox("Please select your Centre Code")
        End If
    End Sub

    ''' <summary>
    ''' Each repaint hands the form and its paint arguments to formback, which draws the form
    ''' background.
    ''' </summary>
    Private Sub BatchwiseAttRep_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub


    Private Sub CRViewer91_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CRViewer91.Load

    End Sub

End Class
