''' <summary>
''' Rebuilds the class entries in InAndOut from the TimeTable for one centre code and an inclusive
''' date range. On load, the centre combo is filled from Mainfrm's comma-separated centre list, and
''' the calendars write the chosen dates into the date text boxes. On submit, the existing class
''' rows in the range are deleted and the timetable rows that have a faculty are read. For each of
''' those rows, the handler looks up a late-start override and the staff code, then inserts one row.
''' Each helper query fills a shared dataset (dsMaster0, dsMaster1, dsMaster1_1) that the code reads
''' straight after the call.
''' </summary>
Public Class DatewiseClassData
    ''' <summary>
    ''' These fields hold the query text built in the submit handler, and X is that handler's loop
    ''' index.
    ''' </summary>
    Dim st, stt, str1 As String
    Dim X As Integer
    Private Sub DatewiseClassData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainModule.Change_Resolution(Me, True)
        If Mainfrm.txtCC.Text <> "" Then
            ' Items are not trimmed, so "A, B" adds "A" and " B", with a leading space.
            Dim tstr() As String = Mainfrm.txtCC.Text.Split(","c)
            Dim i As Integer
            For i = 0 To UBound(tstr)
                cmbCC.Items.Add(tstr(i))
            Next
        End If
    End Sub
    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' The submit handler puts this text into the date comparisons exactly as written.
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub
    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtTD.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub
    ''' <summary>
    ''' Returns "" for Nothing or DBNull and doubles each single quote, so a'b becomes a''b inside a
    ''' SQL literal.
    ''' </summary>
    Private Function SqlQuote(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function
    Private Sub cmbSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubmit.Click
        Dim c, dt, fd, td, cc, ts, te, v As String
        Dim Type As String = "Class"
        ' The handler does anything only when CentreChecking returns 1.
        Dim J As Integer = CentreChecking(cmbCC.Text)
        If J = 1 Then
            If txtSD.Text <> "" And txtTD.Text <> "" And cmbCC.Text <> "" Then
                fd = txtSD.Text
                td = txtTD.Text
                ' Clearing the range first lets a re-run replace rows instead of duplicating them.
                ' This delete still happens if the timetable query below finds nothing.
                st = "Delete InAndOut where Dates>='" & SqlQuote(fd) & "' and Dates<='" & SqlQuote(td) & "' And Type='Class' And CentCode='" & SqlQuote(cmbCC.Text) & "'"
                mastersql(st, "InAndOut")
                ' Rows with an empty FacultyID are excluded because they cannot map to a staff
                ' code.
                stt = "Select classid,FacultyID,venue,dates,TimeStart,TimeEnd,CentCode from TimeTable where CentCode='" & SqlQuote(cmbCC.Text) & "' and (Dates>='" & SqlQuote(fd) & "' And Dates<='" & SqlQuote(td) & "') and FacultyID<>''"
                mastersql1(stt, "TimeTable")
                If dsMaster1.Tables(0).Rows.Count <= 0 Then
                    MsgBox("TimeTable has not yet been entered for your Request Date Parameters or Check your date/CentreCode parameters")
                    Exit Sub
                End If
                For X = 0 To dsMaster1.Tables(0).Rows.Count - 1
                    st = "Select ActualTS,ActualTE from ClassStartlate where ClassID='" & SqlQuote(dsMaster1.Tables(0).Rows(X)(0)) & "'"
                    mastersql0(st, "ClassStartLate")
                    If Not IsDBNull(dsMaster1.Tables(0).Rows(X)(2)) Then
                        v = dsMaster1.Tables(0).Rows(X)(2)
                    Else
                        v = ""
                    End If
                    dt = Format(dsMaster1.Tables(0).Rows(X)(3), "yyyy-MM-dd")
                    cc = dsMaster1.Tables(0).Rows(X)(6)
                    ' A ClassStartLate row for this class overrides the timetable times. Otherwise
                    ' the timetable times are used, with DBNull becoming "".
                    If dsMaster0.Tables(0).Rows.Count > 0 Then
                        ts = dsMaster0.Tables(0).Rows(0)(0)
                        te = dsMaster0.Tables(0).Rows(0)(1)
                    Else
                        If Not IsDBNull(dsMaster1.Tables(0).Rows(X)(4)) Then
                            ts = dsMaster1.Tables(0).Rows(X)(4)
                        Else
                            ts = ""
                        End If
                        If Not IsDBNull(dsMaster1.Tables(0).Rows(X)(5)) Then
                            te = dsMaster1.Tables(0).Rows(X)(5)
                        Else
                            te = ""
                        End If
                    End If
                    ' If no StaffDetails row matches the FacultyID, the class is skipped and no
                    ' row is inserted.
                    str1 = "Select ECode from StaffDetails where EmpId='" & SqlQuote(dsMaster1.Tables(0).Rows(X)(1)) & "'"
                    mastersql1_1(str1, "SatffDetails")
                    If dsMaster1_1.Tables(0).Rows.Count > 0 Then
                        c = dsMaster1_1.Tables(0).Rows(0)(0)
                    Else
                        Continue For
                    End If
                    stt = "Insert into InAndOut(Empcode,Venue,Dates,TimeIn,TimeOut,Centcode,Type) values('" & SqlQuote(c) & "','" & SqlQuote(v) & "','" & SqlQuote(dt) & "','" & SqlQuote(ts) & "','" & SqlQuote(te) & "','" & SqlQuote(cc) & "','" & Type & "')"
                    mastersql3(stt, "InAndOut")
                Next
                ' This message is shown even when every row was skipped.
                MsgBox("Successfully Saved.")
            Else
                MsgBox("Please check Start Date,End Date and Centre Code(s)")
                ' Focus goes to the first empty field, in the order start date, end date, centre.
                If txtSD.Text = "" Then
                    txtSD.Focus()
                ElseIf txtTD.Text = "" Then
                    txtTD.Focus()
                ElseIf cmbCC.Text = "" Then
                    cmbCC.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub DatewiseClassData_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

End Class
