' Suspends the timetable for a date range by deleting rows from TimeTableF. On load, the form
' reads the comma-separated centre codes in Mainfrm.txtCC, adds them to the centre combo box and
' builds an OR filter over CentCode. The radio buttons choose between all of those centres or one
' centre picked from the combo. Proceed fetches the distinct batch codes of the chosen centres
' through mastersql0, joins them into an OR filter over BatchCode, and passes a delete for the
' picked dates to mastersql1.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Data.SqlClient

Public Class TimeTableStop
    Dim st As String
    Dim CentCode As Array
    Dim CentCode1 As Array
    ''' <summary>
    ''' Holds a SQL WHERE fragment over CentCode; it is built on load and rebuilt on every Proceed,
    ''' so later edits to Mainfrm.txtCC are picked up.
    ''' </summary>
    Public cc As String
    Public BatchStr As String
    Public st2 As String
    ''' <summary>
    ''' OR chain of BatchCode conditions, reset to empty at the start of each Proceed run so codes
    ''' from an earlier run do not carry over.
    ''' </summary>
    Dim TempBC As String

    Private Sub TimeTableStop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim n As Integer
        Call Change_Resolution(Me, True)
        If Mainfrm.txtCC.Text <> "" Then
            Dim my2() As String
            st = Mainfrm.txtCC.Text
            my2 = st.Split(New Char() {","c})
            Dim n1 As Integer
            For n1 = 0 To UBound(my2)
                cmbCC.Items.Add(my2(n1))
            Next n1
        End If
        ' For txtCC "A1,B2" this yields " CentCode='A1' OR CentCode= 'B2'"; any embedded quote is
        ' doubled, so O'K becomes 'O''K'.
        Me.cc = " CentCode="
        CentCode = Split(Trim(Mainfrm.txtCC.Text), ",")
        ' With a single code, n has not been assigned yet and is still 0, so the first element is
        ' used.
        If UBound(CentCode) = 0 Then
            Me.cc = Me.cc & "'" & Replace(CentCode(n), "'", "''") & "'"
        Else
            For n = 0 To UBound(CentCode)
                If n = UBound(CentCode) Then
                    Me.cc = Me.cc & "'" & Replace(CentCode(n), "'", "''") & "'"
                Else
                    Me.cc = Me.cc & "'" & Replace(CentCode(n), "'", "''") & "'" & " OR CentCode= "
                End If
            Next
        End If


        ' Defaults to all centres; the combo stays locked until the other option is clicked.
        OptComp.Checked = True
        cmbCC.Enabled = False
        ProgressBar1.Visible = False
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' The text box marks that a date was picked; Proceed checks it is non-empty but reads
        ' Calendar1.Value itself.
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        txtED.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub OptComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptComp.CheckedChanged
        If OptComp.Checked = True Then
            ' Clearing the combo text matters because Proceed passes it to CentreChecking and uses
            ' it to choose the message wording.
            cmbCC.Text = ""
            cmbCC.Enabled = False
        End If
    End Sub

    Private Sub OptComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptComp.Click
        If OptComp.Checked = True Then
            cmbCC.Text = ""
            cmbCC.Enabled = False
        End If
    End Sub

    Private Sub OptSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptSel.Click
        If OptSel.Checked = True Then
            cmbCC.Enabled = True
        End If
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim n As Integer
        Dim i As Integer
        Dim RetC As Integer
        Dim TempDS As String
        Dim TempDE As String
        Dim MyQuery As String
        ' Everything below runs only when CentreChecking returns 1; any other value ends the click
        ' silently.
        RetC = CentreChecking(cmbCC.Text)
        If RetC = 1 Then

            If txtSD.Text <> "" And txtED.Text <> "" Then

                Me.cc = " CentCode="
                CentCode1 = Split(Trim(Mainfrm.txtCC.Text), ",")
                If UBound(CentCode1) = 0 Then
                    Me.cc = Me.cc & "'" & Replace(CentCode1(n), "'", "''") & "'"
                Else
                    For n = 0 To UBound(CentCode1)
                        If n = UBound(CentCode1) Then
                            Me.cc = Me.cc & "'" & Replace(CentCode1(n), "'", "''") & "'"
                        Else
                            Me.cc = Me.cc & "'" & Replace(CentCode1(n), "'", "''") & "'" & " OR CentCode= "
                        End If
                    Next
                End If

                If OptSel.Checked = True Then
                    If cmbCC.Text <> "" Then
                        BatchStr = "Select distinct batchcode from batchdetails where CentCode='" & Replace(cmbCC.Text, "'", "''") & "'"
                    Else
                        MsgBox("Please select your centre code.")
                        Exit Sub
                    End If

                Else
                    ' All centres: the batch query reuses the CentCode OR chain rebuilt just
                    ' above.
                    BatchStr = "Select distinct batchcode from batchdetails where (" & Me.cc & ")"
                End If
                mastersql0(BatchStr, "BatchDetails")
                ' The batch codes are read from the first table of dsMaster0 after the call. With
                ' no rows, a message is shown and nothing is deleted.
                If dsMaster0.Tables(0).Rows.Count > 0 Then
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = 100
                    ProgressBar1.Value = 1

                    TempBC = ""
                    ' With rows X1 and X2 this builds " BatchCode='X1' OR  BatchCode='X2'"; the
                    ' last row gets no trailing OR.
                    For i = 0 To dsMaster0.Tables(0).Rows.Count - 1
                        If i = dsMaster0.Tables(0).Rows.Count - 1 Then
                            TempBC = TempBC & " BatchCode='" & Replace(dsMaster0.Tables(0).Rows(i).Item(0).ToString(), "'", "''") & "'"
                        Else
                            TempBC = TempBC & " BatchCode='" & Replace(dsMaster0.Tables(0).Rows(i).Item(0).ToString(), "'", "''") & "'" & " OR "
                        End If
                        ProgressBar1.PerformStep()
                    Next

                Else
                    If cmbCC.Text <> "" Then
                        MsgBox("There is no TimeTable Schedule for your controlling Centre: " & cmbCC.Text)
                        Exit Sub
                    Else
                        MsgBox("There is no TimeTable Schedule for your controlling Centre(s): " & Mainfrm.txtCC.Text)
                        Exit Sub
                    End If
                End If

                If txtSD.Text <> "" And txtED.Text <> "" Then

                    ' The SQL dates come from the calendar values in yyyy-MM-dd form, not from the
                    ' dd-MMM-yyyy text shown in the boxes.
                    TempDS = Format(Calendar1.Value, "yyyy-MM-dd")
                    TempDE = Format(Calendar2.Value, "yyyy-MM-dd")

                    ' The parentheses are required because AND binds tighter than OR; without
                    ' them, later batch codes would match rows on any date. BETWEEN includes both
                    ' end dates.
                    MyQuery = "Delete From TimeTableF where dates between '" & TempDS & "' and '" & TempDE & "' and (" & TempBC & ")"

                    mastersql1(MyQuery, "TimeTableF")
                    ProgressBar1.Visible = False

                    ' An empty combo means all centres were used, so the message lists the whole
                    ' centre string.
                    If cmbCC.Text <> "" Then
                        MsgBox("The Timetable for centre: " & cmbCC.Text & " have temporarily been Suspended on the Web for the Dates between '" & Format(Calendar1.Value, "dd-MM-yyyy") & "' and '" & Format(Calendar2.Value, "dd-MM-yyyy") & "'")
                    Else
                        MsgBox("The Timetable for centre(s) " & Mainfrm.txtCC.Text & " have temporarily been Suspended on the Web for the Dates between '" & Format(Calendar1.Value, "dd-MM-yyyy") & "' and '" & Format(Calendar2.Value, "dd-MM-yyyy") & "'")
                    End If

                End If
            Else
                ' Reached when either date box is empty, meaning a calendar was never changed.
                MsgBox("Please check your Start Date And End Date")
            End If
        End If
    End Sub

    Private Sub TimeTableStop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub
End Class
