''' <summary>
''' Copies timetable slots for one centre and date range into IAO1, writing two rows for each slot.
''' On load, the centre combo box is filled from arr after CentreCodes runs. The calendars copy
''' their values into text boxes. Proceed checks the centre and the filled fields, then calls
''' Finals. Finals runs three nested queries through mastersql1 to mastersql3, which fill dsMaster1
''' to dsMaster3, and inserts rows through mastersql4 and mastersql5.
''' </summary>
Public Class ImportStaffTTInAndOut
    Private Sub ImportStaffTTInAndOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainModule.Change_Resolution(Me, True)

        ' Progress controls stay hidden until Finals finds at least one faculty row.
        ProgressBar1.Visible = False
        lblPercent.Visible = False
        Label3.Visible = False

        CentreCodes()
        Dim i As Integer
        For i = 0 To UBound(arr)

            cmbCC.Items.Add(arr(i))
        Next
    End Sub

    Private Sub Finals()

        Dim FacultyID As String
        Dim FName As String
        Dim sq1 As String
        Dim sq2 As String
        Dim FN As String
        Dim Dates As Date
        Dim mode As String
        Dim sq3 As String
        Dim sno As String
        Dim TMNo As String
        Dim TimeStart As String
        Dim sq4 As String
        Dim Times As String
        Dim ins1 As String
        Dim ins2 As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        ' Distinct pairs mean a faculty appears once for each different ReArrangedTo value. Rows
        ' missing a batch, start time, end time or faculty are excluded. CentCode LIKE '%text%'
        ' matches any code containing the chosen text, not just exact codes.
        Dim sql As String = "Select Distinct FacultyID,ReArrangedTo from timeTable where dates>='" & Format(Calendar1.Value, "yyyy-MM-dd") & "' And dates<='" & Format(Calendar2.Value, "yyyy-MM-dd") & "' and CentCode LIKE '%" & Replace(cmbCC.Text, "'", "''") & "%' And (BatchCode IS NOT NULL And BatchCode<>'') And (TimeStart IS NOT NULL And TimeStart<>'') AND (TimeEnd IS NOT NULL And TimeEnd<>'') AND FacultyID IS NOT NULL AND FacultyID<>''"

        mastersql1(sql, "TimeTable")

        If dsMaster1.Tables(0).Rows.Count > 0 Then

            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ' The bar advances one step per faculty pair, including pairs that yield no ECode.
            ProgressBar1.Maximum = dsMaster1.Tables(0).Rows.Count
            ProgressBar1.Value = 0
            lblPercent.Visible = True
            Label3.Visible = True

            For i = 0 To dsMaster1.Tables(0).Rows.Count - 1
                FacultyID = dsMaster1.Tables(0).Rows(i).Item(0)
                FN = dsMaster1.Tables(0).Rows(i).Item(1).ToString()

                ' ReArrangedTo counts as set only when it is longer than one character and is not
                ' "Null" in any letter case. For example, "E12" looks up E12's ECode, while "" or
                ' "NULL" falls back to FacultyID.
                If Len(FN) > 1 AndAlso Not String.Equals(FN, "Null", StringComparison.OrdinalIgnoreCase) Then
                    sq1 = "Select ECode from StaffDetailsView where EmpId='" & Replace(FN, "'", "''") & "'"
                Else
                    sq1 = "Select ECode from StaffDetailsView where EmpId='" & Replace(FacultyID, "'", "''") & "'"
                End If

                ' If dsMaster2 returns no ECode rows, the pair inserts nothing but still advances
                ' the progress bar.
                mastersql2(sq1, "TimeTable")
                If dsMaster2.Tables(0).Rows.Count > 0 Then

                    For j = 0 To dsMaster2.Tables(0).Rows.Count - 1

                        FName = dsMaster2.Tables(0).Rows(j).Item(0)
                        ' The same test picks the slot filter: slots rearranged exactly to FN, or
                        ' slots whose ReArrangedTo is null, empty or 'Null'. The query repeats for
                        ' each ECode row, so each slot is written once per ECode.
                        If Len(FN) > 1 AndAlso Not String.Equals(FN, "Null", StringComparison.OrdinalIgnoreCase) Then
                            sq2 = "Select CentCode+'A' as CCode,BatchCode,Dates,TimeStart,CentCode+'B' as CCode1,TimeEnd from TimeTable where dates>='" & Format(Calendar1.Value, "yyyy-MM-dd") & "' And dates<='" & Format(Calendar2.Value, "yyyy-MM-dd") & "' and CentCode LIKE '%" & Replace(cmbCC.Text, "'", "''") & "%' And (BatchCode IS NOT NULL And BatchCode<>'') And (TimeStart IS NOT NULL And TimeStart<>'') AND (TimeEnd IS NOT NULL And TimeEnd<>'') And FacultyID='" & Replace(FacultyID, "'", "''") & "' AND ReArrangedTo='" & Replace(FN, "'", "''") & "'"
                        Else
                            sq2 = "Select CentCode+'A' as CCode,BatchCode,Dates,TimeStart,CentCode+'B' as CCode1,TimeEnd from TimeTable where dates>='" & Format(Calendar1.Value, "yyyy-MM-dd") & "' And dates<='" & Format(Calendar2.Value, "yyyy-MM-dd") & "' and CentCode LIKE '%" & Replace(cmbCC.Text, "'", "''") & "%' And (BatchCode IS NOT NULL And BatchCode<>'') And (TimeStart IS NOT NULL And TimeStart<>'') AND (TimeEnd IS NOT NULL And TimeEnd<>'') And FacultyID='" & Replace(FacultyID, "'", "''") & "' AND (ReArrangedTo IS NULL OR ReArrangedTo='' OR ReArrangedTo='Null')"
                        End If
                        mastersql3(sq2, "TimeTable")
                        If dsMaster3.Tables(0).Rows.Count > 0 Then
                            For k = 0 To dsMaster3.Tables(0).Rows.Count - 1
                                ' Column 0 is CentCode+'A' and column 4 is CentCode+'B'. Each slot
                                ' therefore produces an A row with TimeStart and a B row with
                                ' TimeEnd. For example, centre X01 from 09:00 to 10:00 gives
                                ' X01A/09:00 and X01B/10:00, both with the same EnNo, BatchCode
                                ' and date.
                                TMNo = dsMaster3.Tables(0).Rows(k).Item(0)
                                mode = dsMaster3.Tables(0).Rows(k).Item(1)
                                Dates = dsMaster3.Tables(0).Rows(k).Item(2)
                                TimeStart = dsMaster3.Tables(0).Rows(k).Item(3)
                                sq3 = dsMaster3.Tables(0).Rows(k).Item(4)
                                sq4 = dsMaster3.Tables(0).Rows(k).Item(5)

                                ' DateTime and Dates both receive only the yyyy-MM-dd date; the
                                ' time goes only into Times.
                                ins1 = "Insert Into IAO1(TMNo,EnNo,Mode,DateTime,Dates,Times) values('" & Replace(TMNo, "'", "''") & "','" & Replace(FName, "'", "''") & "','" & Replace(mode, "'", "''") & "','" & Format(Dates, "yyyy-MM-dd") & "','" & Format(Dates, "yyyy-MM-dd") & "','" & Replace(TimeStart, "'", "''") & "')"
                                mastersql4(ins1, "IAO1")

                                ins2 = "Insert Into IAO1(TMNo,EnNo,Mode,DateTime,Dates,Times) values('" & Replace(sq3, "'", "''") & "','" & Replace(FName, "'", "''") & "','" & Replace(mode, "'", "''") & "','" & Format(Dates, "yyyy-MM-dd") & "','" & Format(Dates, "yyyy-MM-dd") & "','" & Replace(sq4, "'", "''") & "')"
                                mastersql5(ins2, "IAO1")
                            Next
                        End If
                    Next
                Else
                End If
                ProgressBar1.Value = ProgressBar1.Value + 1
                ' Int truncates the percentage, so 3 of 8 pairs shows 37. Refresh repaints the
                ' label while the loop keeps the form busy.
                lblPercent.Text = Int(ProgressBar1.Value * 100 / ProgressBar1.Maximum)
                Me.lblPercent.Refresh()
            Next
            ' This message appears only when the first query returned rows; otherwise Finals ends
            ' silently.
            MsgBox("Class TimeTable has Successfully been Uploaded for the period: " & Format(Calendar1.Value, "dd-MM-yyyy") & " To " & Format(Calendar2.Value, "dd-MM-yyyy"))
            ProgressBar1.Visible = False
            lblPercent.Visible = False
            Label3.Visible = False
        End If
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click

        Dim i As Integer
        ' Finals is reached only when CentreChecking returns 1; any other result does nothing
        ' here.
        i = CentreChecking(cmbCC.Text)

        If i = 1 Then
            ' Finals builds its date range from Calendar1 and Calendar2 directly, not from these
            ' text boxes.
            If (txtSD.Text <> "") And (txtED.Text <> "") And (cmbCC.Text <> "") Then
                Finals()
            Else
                MsgBox("Please enter CentreCode, Start Date and End Date")
            End If
        End If
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' The date is converted to text using the current culture's format.
        txtSD.Text = Calendar1.Value
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Calendar2.Value
    End Sub

    Private Sub ImportStaffTTInAndOut_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        MainModule.formback(Me, e)
    End Sub
End Class
