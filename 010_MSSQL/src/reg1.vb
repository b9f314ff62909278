' Lets an operator find a candidate in one of three modes, registered, enrolled or new, and then
' opens Reg15 once a candidate is confirmed. Button1_Click reads which text boxes are filled and
' picks a lookup sequence. Each lookup goes through a check helper or an inline parameter array
' into filldatatable, which runs a stored procedure over a connection from OpenConnection and
' closes it with CloseConnection. A confirmed match is recorded in the shared fields sflag and
' sidt. A mobile-number match instead hands its rows to the selectstudent grid and returns. Load
' resets that shared state and may fill DEFAULTRCCODE from the registry.
Imports Microsoft.Win32
Public Class reg1

    ''' <summary>
    ''' Mode marker written by Button1_Click: "R" for registered, "E" for enrolled, "N" for new, or
    ''' "" when nothing was chosen. The check at the end of Button1_Click opens Reg15 only when it
    ''' is non-empty. Because it is Shared, it keeps its value across form instances, and Load
    ''' clears it for that reason.
    ''' </summary>
    Public Shared sflag = ""
    ''' <summary>
    ''' Student id of the confirmed candidate, shared like sflag. It is set either to the trimmed
    ''' sid text box or to column 3 of the first row returned by a registration or enrolment lookup.
    ''' </summary>
    Public Shared sidt = ""
    Public Shared schoolsearch As Integer
    ''' <summary>
    ''' Read from application settings when the form instance is created. Every connection built by
    ''' OpenConnection uses this string.
    ''' </summary>
    Dim CN3 As String = My.Settings.AgentConnectionString
    ''' <summary>
    ''' Builds a new connection and tries to open it. If Open throws, the exception is discarded and
    ''' the connection is returned unopened, so the caller gets no signal at this point.
    ''' </summary>
    Public Function OpenConnection() As SqlClient.SqlConnection
        Dim conn As New SqlClient.SqlConnection(CN3)
        Try
            conn.Open()
        Catch ex As Exception
        End Try
        Return conn
    End Function

    ''' <summary>
    ''' Closes only a connection whose state is Open, so passing an unopened connection does
    ''' nothing.
    ''' </summary>
    Public Sub CloseConnection(ByVal conn As SqlClient.SqlConnection)
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Runs the named stored procedure with the given parameters and returns every result row in a
    ''' new DataTable. With an empty array the procedure runs without parameters. Each caller builds
    ''' a fresh SqlParameter array per call, because a parameter can belong to only one command's
    ''' collection at a time.
    ''' </summary>
    Public Function filldatatable(ByVal sp_name As String, ByVal params() As SqlClient.SqlParameter) As DataTable
        Dim dt As New DataTable
        Dim sp As New SqlClient.SqlCommand(sp_name)
        sp.CommandType = CommandType.StoredProcedure

        For Each p As SqlClient.SqlParameter In params
            sp.Parameters.Add(p)
        Next
        Dim da = New SqlClient.SqlDataAdapter(sp)
        ' The adapter was built around this command as its SelectCommand, so it uses the
        ' connection set here when Fill runs. If OpenConnection returned it closed, the data
        ' adapter opens and closes it around the fill.
        sp.Connection = OpenConnection()
        ' Zero matching rows leave dt empty. Callers detect that case through Rows.Count rather
        ' than through an exception.
        da.Fill(dt)
        CloseConnection(sp.Connection)
        Return dt
    End Function
    ''' <summary>
    ''' Fills the whole client area with a diagonal gradient between two close pink tones. The
    ''' rectangle takes sender.Width and sender.Height late-bound from Object. The brush is disposed
    ''' at once because a new one is made on every paint.
    ''' </summary>
    Private Sub frmBG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim grfx As Graphics = e.Graphics
        Dim rec1 As New Rectangle(0, 0, sender.Width, sender.Height)
        Dim b1 As New Drawing2D.LinearGradientBrush(rec1, Color.FromArgb(240, 224, 224), Color.FromArgb(240, 218, 218), Drawing2D.LinearGradientMode.ForwardDiagonal)
        grfx.FillRectangle(b1, rec1)
        b1.Dispose()
    End Sub
    ''' <summary>
    ''' The gradient rectangle depends on the form size. Invalidating once resizing ends repaints
    ''' the whole surface, not only the newly exposed strips.
    ''' </summary>
    Private Sub frmBG_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Invalidate()
    End Sub

    ''' <summary>
    ''' Runs on every open of the form. It clears the Shared search state left by an earlier
    ''' instance and starts in "new" mode, with only GroupBox4 showing.
    ''' </summary>
    Private Sub reg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        schoolsearch = 7
        sflag = ""
        sidt = ""
        ' The other two radios are unchecked before rbnew is checked, so their CheckedChanged
        ' handlers hide their groups first. The explicit Visible lines below then fix the final
        ' layout whatever the handlers did.
        rbreg.Checked = False
        rbenr.Checked = False
        rbnew.Checked = True
        GroupBox2.Visible = False
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        ' The registry is consulted only while DEFAULTRCCODE is still empty, so a code already set
        ' elsewhere is kept.
        If DEFAULTRCCODE = "" Then
            ' OpenSubKey returns Nothing when the key is absent. The GetValue call below then
            ' fails, and the error handler turns that failure into an empty value. Errors raised
            ' by OpenSubKey itself come before On Error Resume Next and are not covered by it.
            Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Sovereign")
            On Error Resume Next
            ' GetValue returns Nothing when the value is missing. The late-bound comparison below
            ' treats Nothing as "", so a missing key or a missing value leaves DEFAULTRCCODE
            ' unchanged.
            Dim value As Object = key.GetValue("Centre")
            If Err.Number <> 0 Then
                value = ""
                Err.Number = 0
            End If
            If value <> "" Then
                DEFAULTRCCODE = value
            End If
        End If
    End Sub

    ''' <summary>
    ''' When checked, the handler shows its own group and hides the other two, so exactly one search
    ''' panel is visible. When unchecked, it only hides its own group. rbenr and rbnew follow the
    ''' same pattern for GroupBox3 and GroupBox4.
    ''' </summary>
    Private Sub rbreg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbreg.CheckedChanged
        If rbreg.Checked = True Then
            GroupBox2.Visible = True
            GroupBox3.Visible = False
            GroupBox4.Visible = False
        Else
            GroupBox2.Visible = False
        End If
    End Sub

    Private Sub rbenr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbenr.CheckedChanged
        If rbenr.Checked = True Then
            GroupBox3.Visible = True
            GroupBox2.Visible = False
            GroupBox4.Visible = False
        Else
            GroupBox3.Visible = False
        End If
    End Sub

    Private Sub rbnew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnew.CheckedChanged
        If rbnew.Checked = True Then
            GroupBox4.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
        Else
            GroupBox4.Visible = False
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Calls sp_getsid and returns the first column of the first row as text, or a string starting
    ''' with "Err:" when no row comes back. Callers test with InStr for "Err:", so any returned text
    ''' containing that marker is also treated as not found.
    ''' </summary>
    Private Function checksid(ByVal sid As String) As String
        Dim Retname = ""
        Dim p(0) As SqlClient.SqlParameter
        p(0) = New SqlClient.SqlParameter("@sid", SqlDbType.NVarChar, 13)
        p(0).Direction = ParameterDirection.Input
        p(0).Value = sid
        Dim dt As New DataTable
        dt = filldatatable("sp_getsid", p)
        If dt.Rows.Count = 0 Then
            Retname = "Err: No records found"
        Else
            Retname = dt.Rows(0).Item(0).ToString
        End If
        Return Retname
    End Function
    ''' <summary>
    ''' Returns the whole sp_getmobile result so the enrolment branch can bind it straight to the
    ''' selectstudent grid. checkmob1 does the same with sp_getmobile1 for the registered branch.
    ''' </summary>
    Private Function checkmob(ByVal mob As String) As DataTable
        Dim p(0) As SqlClient.SqlParameter
        p(0) = New SqlClient.SqlParameter("@mob", SqlDbType.NVarChar, 15)
        p(0).Direction = ParameterDirection.Input
        p(0).Value = mob
        Dim dt As New DataTable
        dt = filldatatable("sp_getmobile", p)
        Return dt
    End Function
    ''' <summary>
    ''' The parameter size of 19 matches the 19-character length check in Button1_Click. Callers
    ''' read column 0 of the first row as the name to confirm and column 3 as the student id.
    ''' </summary>
    Private Function checkregno(ByVal regno As String) As DataTable
        Dim p(0) As SqlClient.SqlParameter
        p(0) = New SqlClient.SqlParameter("@regno", SqlDbType.NVarChar, 19)
        p(0).Direction = ParameterDirection.Input
        p(0).Value = regno
        Dim dt As New DataTable
        dt = filldatatable("sp_getregno", p)
        Return dt
    End Function
    Private Function checkmob1(ByVal mob As String) As DataTable
        Dim p(0) As SqlClient.SqlParameter
        p(0) = New SqlClient.SqlParameter("@mob", SqlDbType.NVarChar, 15)
        p(0).Direction = ParameterDirection.Input
        p(0).Value = mob
        Dim dt As New DataTable
        dt = filldatatable("sp_getmobile1", p)
        Return dt
    End Function
  
    ''' <summary>
    ''' Both shared fields are cleared first, so a result from an earlier click cannot open Reg15 on
    ''' its own.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sflag = ""
        sidt = ""
        If rbreg.Checked = True Then
            Dim pat = ""
            ' Builds a three-character flag string in the order registration number, sid, mobile,
            ' with "1" for filled and "0" for blank. For example, a registration number and a
            ' mobile with a blank sid give "101". Trim makes a whitespace-only box count as blank.
            If Trim(tregno.Text) <> "" Then
                pat = pat & "1"
            Else
                pat = pat & "0"
            End If
            If Trim(tsid.Text) <> "" Then
                pat = pat & "1"
            Else
                pat = pat & "0"
            End If
            If Trim(tmobile.Text) <> "" Then
                pat = pat & "1"
            Else
                pat = pat & "0"
            End If
            ' Inside each case the lookups run in the order sid, registration number, mobile.
            ' Declining the Yes/No prompt or getting no match moves on to the next lookup. Exit
            ' Select after a confirmation skips the remaining lookups and goes to the Reg15 check.
            Select Case pat
                Case "111"
                    ' The sid must be exactly 6 characters after trimming before any database call
                    ' is made.
                    If Trim(tsid.Text).Length = 6 Then
                        Dim stat = checksid(Trim(tsid.Text))
                        If InStr(stat, "Err:") > 0 Then
                            MsgBox("No details found for sid")
                        Else
                            ' MessageBox.Show returns a DialogResult, which is compared with
                            ' MsgBoxResult.Yes. Both enumerations give Yes the value 6, so the
                            ' test holds.
                            Dim res = MessageBox.Show("Candidate name is " & stat.ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = Trim(tsid.Text)
                                sflag = "R"
                                Exit Select
                            End If
                        End If
                    Else
                        MsgBox("Studentid is invalid")
                    End If
                    If Trim(tregno.Text).Length = 19 Then
                        Dim dtc As New DataTable
                        dtc = checkregno(Trim(tregno.Text))
                        If dtc.Rows.Count = 0 Then
                            MsgBox("No details found for Regno")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & dtc.Rows(0).Item(0).ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                ' The id stored is column 3 of the registration-number row, not
                                ' the text typed in the box.
                                sidt = dtc.Rows(0).Item(3).ToString
                                sflag = "R"
                                Exit Select
                            End If
                        End If
                    Else
                        MsgBox("Registration number is 19 digits")
                    End If
                    ' A mobile match does not pick one candidate. sflag is set and the rows go to
                    ' the selectstudent grid, sidt stays empty, and Return skips the Reg15 check
                    ' below.
                    If Trim(tmobile.Text).Length > 0 Then
                        Dim dtc As New DataTable
                        dtc = checkmob1(Trim(tmobile.Text))
                        If dtc.Rows.Count > 0 Then
                            sflag = "R"
                            selectstudent.Show()
                            selectstudent.DataGridView1.DataSource = dtc
                            ' The count shown is the number of rows returned; 5 rows display
                            ' "Displaying 5 records".
                            selectstudent.Label2.Text = "Displaying " & dtc.Rows.Count & " records"
                            Return
                        Else
                            MsgBox("No records found for mobile number.")
                            Return
                        End If
                    End If
                ' Registration number and sid are filled. Unlike case "111", a sid of the wrong
                ' length is skipped silently here. The registration-number lookup is last, so it
                ' needs no Exit Select.
                Case "110"
                    If Trim(tsid.Text).Length = 6 Then
                        Dim stat = checksid(Trim(tsid.Text))
                        If InStr(stat, "Err:") > 0 Then
                            MsgBox("No details found for sid")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & stat.ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = Trim(tsid.Text)
                                sflag = "R"
                                Exit Select
                            End If
                        End If
                    End If
                    If Trim(tregno.Text).Length = 19 Then
                        Dim dtc As New DataTable
                        dtc = checkregno(Trim(tregno.Text))
                        If dtc.Rows.Count = 0 Then
                            MsgBox("No details found for Registration number")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & dtc.Rows(0).Item(0).ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = dtc.Rows(0).Item(3).ToString
                                sflag = "R"
                            End If
                        End If
                    End If

                ' With only a registration number, a missing record leaves the handler at once. A
                ' number that is not 19 characters shows nothing, and because sflag stays "" Reg15
                ' is not opened.
                Case "100"
                    If Trim(tregno.Text).Length = 19 Then
                        Dim dtc As New DataTable
                        dtc = checkregno(Trim(tregno.Text))
                        If dtc.Rows.Count = 0 Then
                            MsgBox("No details found for Registration number")
                            Exit Sub
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & dtc.Rows(0).Item(0).ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = dtc.Rows(0).Item(3).ToString
                                sflag = "R"
                            End If
                        End If
                    End If
                ' Registration number is tried first, then mobile. In this case the mobile box is
                ' always filled, so the handler returns from the mobile lookup only when rows are
                ' found. Otherwise it falls out with whatever sflag the registration step left.
                Case "101"
                    If Trim(tregno.Text).Length = 19 Then
                        Dim dtc As New DataTable
                        dtc = checkregno(Trim(tregno.Text))
                        If dtc.Rows.Count = 0 Then
                            MsgBox("No details found for Registration number")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & dtc.Rows(0).Item(0).ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = dtc.Rows(0).Item(3).ToString
                                sflag = "R"
                                Exit Select
                            End If
                        End If
                    End If
                    If Trim(tmobile.Text).Length > 0 Then
                        Dim dtc As New DataTable
                        dtc = checkmob1(Trim(tmobile.Text))
                        If dtc.Rows.Count > 0 Then
                            sflag = "R"
                            selectstudent.Show()
                            selectstudent.DataGridView1.DataSource = dtc
                            selectstudent.Label2.Text = "Displaying " & dtc.Rows.Count & " records"
                            Return
                        End If
                    Else
                        MsgBox("No details found for Mobile number")
                        Return
                    End If
                ' Sid first, then mobile. A confirmed sid exits before the mobile search runs.
                Case "011"
                    If Trim(tsid.Text).Length = 6 Then
                        Dim stat = checksid(Trim(tsid.Text))
                        If InStr(stat, "Err:") > 0 Then
                            MsgBox("No details found for sid")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & stat.ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = Trim(tsid.Text)
                                sflag = "R"
                                Exit Select
                            End If
                        End If
                    End If
                    If Trim(tmobile.Text).Length > 0 Then
                        Dim dtc As New DataTable
                        dtc = checkmob1(Trim(tmobile.Text))
                        If dtc.Rows.Count > 0 Then
                            sflag = "R"
                            selectstudent.Show()
                            selectstudent.DataGridView1.DataSource = dtc
                            selectstudent.Label2.Text = "Displaying " & dtc.Rows.Count & " records"
                            Return
                        Else
                            MsgBox("No details found")
                            Return
                        End If

                    End If
                ' With only a mobile number, the handler always returns. It either shows the grid
                ' or reports no match, so Reg15 is never opened from this case.
                Case "001"
                    If Trim(tmobile.Text).Length > 0 Then
                        Dim dtc As New DataTable
                        dtc = checkmob1(Trim(tmobile.Text))
                        If dtc.Rows.Count > 0 Then
                            sflag = "R"
                            selectstudent.Show()
                            selectstudent.DataGridView1.DataSource = dtc
                            selectstudent.Label2.Text = "Displaying " & dtc.Rows.Count & " records"
                            Return
                        Else
                            MsgBox("No details found for Mobile number")
                            Return
                        End If

                    End If
                ' With only a sid, an unknown sid leaves the handler. A declined name leaves sflag
                ' empty, so Reg15 stays closed.
                Case "010"
                    If Trim(tsid.Text).Length = 6 Then
                        Dim stat = checksid(Trim(tsid.Text))
                        If InStr(stat, "Err:") > 0 Then
                            MsgBox("No details found for sid")
                            Exit Sub
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & stat.ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = Trim(tsid.Text)
                                sflag = "R"
                            End If
                        End If
                    End If

                ' Nothing was entered, so sflag stays "" and Reg15 is not shown.
                Case "000"
                    MsgBox("Please fill atleast any one information.")
            End Select
        ElseIf rbenr.Checked = True Then
            ' Enrolment mode uses the same flag scheme over teno, tesid and temobile, and marks
            ' results with "E". Unlike the registered branch, a confirmed sid here does not end
            ' the case. Later lookups still run, and a later confirmation overwrites sidt. For
            ' example, in "111", confirming both sid and enrolment number leaves sidt set to
            ' column 3 of the enrolment row.
            Dim pat = ""
            If Trim(teno.Text) <> "" Then
                pat = pat & "1"
            Else
                pat = pat & "0"
            End If
            If Trim(tesid.Text) <> "" Then
                pat = pat & "1"
            Else
                pat = pat & "0"
            End If
            If Trim(temobile.Text) <> "" Then
                pat = pat & "1"
            Else
                pat = pat & "0"
            End If
            Select Case pat
                Case "111"
                    If Trim(tesid.Text).Length = 6 Then
                        Dim estat = checksid(Trim(tesid.Text))
                        If InStr(estat, "Err:") > 0 Then
                            MsgBox("No details found for sid")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & estat.ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = Trim(tesid.Text)
                                sflag = "E"
                            End If
                        End If
                    Else
                        MsgBox("Invalid sid")
                    End If

                    ' The enrolment-number lookup is built inline against sp_geteno. It takes a
                    ' 13-character parameter, matching the length check.
                    If Trim(teno.Text).Length = 13 Then
                        Dim p(0) As SqlClient.SqlParameter
                        p(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 13)
                        p(0).Direction = ParameterDirection.Input
                        p(0).Value = Trim(teno.Text)
                        Dim dtc As New DataTable
                        dtc = filldatatable("sp_geteno", p)
                        If dtc.Rows.Count = 0 Then
                            MsgBox("No details found for Enrollment number")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & dtc.Rows(0).Item(0).ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = dtc.Rows(0).Item(3).ToString
                                sflag = "E"
                            End If
                        End If
                    Else
                        MsgBox("Enrolment number will be of 13 digits.")
                    End If

                    ' A mobile match still returns before Reg15, even when a sid or enrolment
                    ' number was confirmed just before.
                    If Trim(temobile.Text).Length > 0 Then
                        Dim dtc As New DataTable
                        dtc = checkmob(Trim(temobile.Text))
                        If dtc.Rows.Count > 0 Then
                            sflag = "E"
                            selectstudent.Show()
                            selectstudent.DataGridView1.DataSource = dtc
                            selectstudent.Label2.Text = "Displaying " & dtc.Rows.Count & " records"
                            Return
                        Else
                            MsgBox("No details found for Mobile number")
                            ' When the mobile search finds nothing, the handler returns only if no
                            ' earlier lookup was confirmed. Otherwise it falls through and opens
                            ' Reg15 with that earlier confirmation.
                            If sflag = "" Then Return
                        End If
                    End If
                ' Sid and enrolment number both run in turn. When both are confirmed, the
                ' enrolment row's id is the one kept in sidt.
                Case "110"
                    If Trim(tesid.Text).Length = 6 Then
                        Dim estat = checksid(Trim(tesid.Text))
                        If InStr(estat, "Err:") > 0 Then
                            MsgBox("No details found for sid")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & estat.ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = Trim(tesid.Text)
                                sflag = "E"
                            End If

                        End If
                    Else
                        MsgBox("Invalid sid")
                    End If
                    If Trim(teno.Text).Length = 13 Then
                        Dim p(0) As SqlClient.SqlParameter
                        p(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 13)
                        p(0).Direction = ParameterDirection.Input
                        p(0).Value = Trim(teno.Text)
                        Dim dtc As New DataTable
                        dtc = filldatatable("sp_geteno", p)
                        If dtc.Rows.Count = 0 Then
                            MsgBox("No details found for Enrollment number")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & dtc.Rows(0).Item(0).ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = dtc.Rows(0).Item(3).ToString
                                sflag = "E"
                            End If
                           
                        End If
                    Else
                        MsgBox("Enrolment number will be of 13 digits.")
                    End If
                ' An enrolment number of the wrong length returns at once. A missing record or a
                ' declined name leaves sflag empty, so Reg15 stays closed.
                Case "100"
                    If Trim(teno.Text).Length = 13 Then
                        Dim p(0) As SqlClient.SqlParameter
                        p(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 13)
                        p(0).Direction = ParameterDirection.Input
                        p(0).Value = Trim(teno.Text)
                        Dim dtc As New DataTable
                        dtc = filldatatable("sp_geteno", p)
                        If dtc.Rows.Count = 0 Then
                            MsgBox("No details found for Enrollment number")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & dtc.Rows(0).Item(0).ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = dtc.Rows(0).Item(3).ToString
                                sflag = "E"
                            End If
                        End If
                    Else
                        MsgBox("Enrolment number will be of 13 digits.")
                        Return
                    End If
                ' The enrolment number is tried, then mobile. Mobile rows send the operator to the
                ' selectstudent grid. With no mobile rows, an already confirmed enrolment still
                ' reaches Reg15.
                Case "101"
                    If Trim(teno.Text).Length = 13 Then
                        Dim p(0) As SqlClient.SqlParameter
                        p(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 13)
                        p(0).Direction = ParameterDirection.Input
                        p(0).Value = Trim(teno.Text)
                        Dim dtc As New DataTable
                        dtc = filldatatable("sp_geteno", p)
                        If dtc.Rows.Count = 0 Then
                            MsgBox("No details found for Enrollment number")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & dtc.Rows(0).Item(0).ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = dtc.Rows(0).Item(3).ToString
                                sflag = "E"
                            End If
                        End If
                    Else
                        MsgBox("Enrolment number will be of 13 digits.")
                    End If
                    If Trim(temobile.Text).Length > 0 Then
                        Dim dtc As New DataTable
                        dtc = checkmob(Trim(temobile.Text))
                        If dtc.Rows.Count > 0 Then
                            sflag = "E"
                            selectstudent.Show()
                            selectstudent.DataGridView1.DataSource = dtc
                            selectstudent.Label2.Text = "Displaying " & dtc.Rows.Count & " records"
                            Return
                        Else
                            MsgBox("No details found for Mobile number")
                            If sflag = "" Then Return
                        End If
                    End If
                ' Sid, then mobile. The same fall-through rule on an empty mobile result applies
                ' as in case "111".
                Case "011"
                    If Trim(tesid.Text).Length = 6 Then
                        Dim estat = checksid(Trim(tesid.Text))
                        If InStr(estat, "Err:") > 0 Then
                            MsgBox("No details found for sid")
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & estat.ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = Trim(tesid.Text)
                                sflag = "E"
                            End If
                        End If
                    Else
                        MsgBox("Invalid sid")
                    End If
                    If Trim(temobile.Text).Length > 0 Then
                        Dim dtc As New DataTable
                        dtc = checkmob(Trim(temobile.Text))
                        If dtc.Rows.Count > 0 Then
                            sflag = "E"
                            selectstudent.Show()
                            selectstudent.DataGridView1.DataSource = dtc
                            selectstudent.Label2.Text = "Displaying " & dtc.Rows.Count & " records"
                            Return
                        Else
                            MsgBox("No details found for Mobile number")
                            If sflag = "" Then Return
                        End If

                    End If
                ' With only a mobile number, every path returns, either after showing the grid or
                ' after the message.
                Case "001"
                    If Trim(temobile.Text).Length > 0 Then
                        Dim dtc As New DataTable
                        dtc = checkmob(Trim(temobile.Text))
                        If dtc.Rows.Count > 0 Then
                            sflag = "E"
                            selectstudent.Show()
                            selectstudent.DataGridView1.DataSource = dtc
                            selectstudent.Label2.Text = "Displaying " & dtc.Rows.Count & " records"
                            Return
                        Else
                            MsgBox("No details found for Mobile number")
                            Return
                        End If

                    End If
                ' With only a sid, an unknown sid exits the handler. A wrong length shows a
                ' message and leaves sflag empty.
                Case "010"
                    If Trim(tesid.Text).Length = 6 Then
                        Dim estat = checksid(Trim(tesid.Text))
                        If InStr(estat, "Err:") > 0 Then
                            MsgBox("No details found for sid")
                            Exit Sub
                        Else
                            Dim res = MessageBox.Show("Candidate name is " & estat.ToString, "Veirfy the Name of the candidate", MessageBoxButtons.YesNo)
                            If res = MsgBoxResult.Yes Then
                                sidt = Trim(tesid.Text)
                                sflag = "E"

                            End If
                        End If
                    Else
                        MsgBox("Invalid sid")
                    End If
                ' Nothing was entered in enrolment mode, so no lookup runs and Reg15 stays closed.
                Case "000"
                    MsgBox("Please fill atleast any one information.")

            End Select

        ElseIf rbnew.Checked = True Then
            ' New mode runs no lookup. sflag becomes "N" while sidt stays empty.
            sflag = "N"
        End If
        ' This is reached only by paths that did not return early. Reg15 opens whenever some
        ' branch set sflag, and the shared sflag and sidt keep the result after this handler ends.
        If sflag <> "" Then
            Reg15.Show()
        End If
    End Sub

End Class
