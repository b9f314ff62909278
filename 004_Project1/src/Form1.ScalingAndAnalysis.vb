' Scales a form's controls by separate horizontal and vertical factors, and holds Form1's menu
' handlers that run checks and recalculations against the con4 database through ADO recordsets or
' open other forms. Resize_For_Resolution scales the form's top-level controls and their fonts,
' and hands nested panels and group boxes to Resize_Encapsulations, which recurses through them.
' The analysis handlers read tables such as final, classes and performance, then append notes or
' write computed averages back. Several handlers fill another form's list before showing it.
' Shared state used here includes the connection con4 and the values CCIND, sid and rsts.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
    '********************************************************************************************************************************************
    '********************************** PROCEDURES FOR SCALING ROUTINE *****************************************
    '********************************************************************************************************************************************
    Public Sub Resize_Encapsulations(ByVal cc_Controls As Windows.Forms.Control, ByVal sin_SFX As Single, ByVal sin_SFY As Single)
        ' Scales each direct child of cc_Controls and recurses into Panels and GroupBoxes, so one
        ' call scales a whole nested layout; fonts are left alone. Each Integer coordinate times a
        ' Single factor is rounded back to Integer with banker's rounding: Left 100 × 1.25 gives
        ' 125, and Width 75 × 1.5 gives 112.5, which rounds to 112.
        Dim ii As Integer
        Try
            With cc_Controls
                ' An exception from any control ends the loop and is dropped by the empty Catch,
                ' so controls already visited stay scaled and the rest keep their old bounds.
                For ii = 0 To cc_Controls.Controls.Count - 1
                    ' A ComboBox's height is not multiplied; only its position and width change.
                    If TypeOf .Controls(ii) Is System.Windows.Forms.ComboBox Then
                        .Controls(ii).Left = .Controls(ii).Left * sin_SFX
                        .Controls(ii).Top = .Controls(ii).Top * sin_SFY
                        .Controls(ii).Width = .Controls(ii).Width * sin_SFX
                    ElseIf TypeOf .Controls(ii) Is System.Windows.Forms.Panel Then
                        .Controls(ii).Left = .Controls(ii).Left * sin_SFX
                        .Controls(ii).Top = .Controls(ii).Top * sin_SFY
                        .Controls(ii).Width = .Controls(ii).Width * sin_SFX
                        .Controls(ii).Height = .Controls(ii).Height * sin_SFY
                        ' The container is resized before its children. The children's coordinates
                        ' are relative to it, so scaling them by the same factors keeps their
                        ' proportions inside it.
                        Resize_Encapsulations(.Controls(ii), sin_SFX, sin_SFY)
                    ElseIf TypeOf .Controls(ii) Is System.Windows.Forms.GroupBox Then
                        .Controls(ii).Left = .Controls(ii).Left * sin_SFX
                        .Controls(ii).Top = .Controls(ii).Top * sin_SFY
                        .Controls(ii).Width = .Controls(ii).Width * sin_SFX
                        .Controls(ii).Height = .Controls(ii).Height * sin_SFY
                        Resize_Encapsulations(.Controls(ii), sin_SFX, sin_SFY)
                    Else
                        .Controls(ii).Left = .Controls(ii).Left * sin_SFX
                        .Controls(ii).Top = .Controls(ii).Top * sin_SFY
                        .Controls(ii).Width = .Controls(ii).Width * sin_SFX
                        .Controls(ii).Height = .Controls(ii).Height * sin_SFY
                    End If
                Next
            End With
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Scales a whole form: top-level controls are scaled the same way as in Resize_Encapsulations,
    ''' and nested containers are handed to it. Calling it twice compounds the factors, so 1.25
    ''' applied twice turns a 100-pixel width into 125 and then 156.
    ''' </summary>
    Public Sub Resize_For_Resolution(ByVal sin_SFX As Single, ByVal sin_SFY As Single, ByVal def_MyForm As System.Windows.Forms.Form)
        Dim ii As Integer
        Dim sin_SF As Single
        Try
            ' The font factor is the mean of both axes. For example, 1.2 and 0.8 give 1.0, so
            ' fonts keep their size when one axis grows by as much as the other shrinks.
            sin_SF = (sin_SFX + sin_SFY) / 2
            With def_MyForm
                For ii = 0 To .Controls.Count - 1
                    If TypeOf .Controls(ii) Is System.Windows.Forms.ComboBox Then
                        .Controls(ii).Left = .Controls(ii).Left * sin_SFX
                        .Controls(ii).Top = .Controls(ii).Top * sin_SFY
                        .Controls(ii).Width = .Controls(ii).Width * sin_SFX
                    ElseIf TypeOf .Controls(ii) Is System.Windows.Forms.Panel Then
                        .Controls(ii).Left = .Controls(ii).Left * sin_SFX
                        .Controls(ii).Top = .Controls(ii).Top * sin_SFY
                        .Controls(ii).Width = .Controls(ii).Width * sin_SFX
                        .Controls(ii).Height = .Controls(ii).Height * sin_SFY
                        Resize_Encapsulations(.Controls(ii), sin_SFX, sin_SFY)
                    ElseIf TypeOf .Controls(ii) Is System.Windows.Forms.GroupBox Then
                        .Controls(ii).Left = .Controls(ii).Left * sin_SFX
                        .Controls(ii).Top = .Controls(ii).Top * sin_SFY
                        .Controls(ii).Width = .Controls(ii).Width * sin_SFX
                        .Controls(ii).Height = .Controls(ii).Height * sin_SFY
                        Resize_Encapsulations(.Controls(ii), sin_SFX, sin_SFY)
                    Else
                        .Controls(ii).Left = .Controls(ii).Left * sin_SFX
                        .Controls(ii).Top = .Controls(ii).Top * sin_SFY
                        .Controls(ii).Width = .Controls(ii).Width * sin_SFX
                        .Controls(ii).Height = .Controls(ii).Height * sin_SFY
                    End If
                    ' Only top-level controls get a new font, because Resize_Encapsulations never
                    ' touches fonts. This constructor carries over name, size and style.
                    .Controls(ii).Font = New System.Drawing.Font(.Controls(ii).Font.Name, .Controls(ii).Font.Size * sin_SF, .Controls(ii).Font.Style)
                Next
            End With
        Catch ex As Exception
        End Try
    End Sub
    Sub addcondata()
        Dim i, t
        ' t is the last two digits of the year in field 228 of rsts minus characters 7 and 8 of
        ' sid. A 2009 date and "05" there give 9 − 5 = 4, which is then added to i.
        t = Val(Microsoft.VisualBasic.Right(Year(VB6.Format(rsts.Fields(228).Value, "Medium Date")), 2)) - Val(Mid(sid, 7, 2))
        ' i starts as the leading number of sid: the first two characters when they read 10, 11 or
        ' 12, otherwise only the first, so "11..." gives 11 and "9..." gives 9.
        If Val(Microsoft.VisualBasic.Left(sid, 2)) = 10 Or Val(Microsoft.VisualBasic.Left(sid, 2)) = 11 Or Val(Microsoft.VisualBasic.Left(sid, 2)) = 12 Then
            i = Val(Microsoft.VisualBasic.Left(sid, 2))
        Else
            i = Val(Microsoft.VisualBasic.Left(sid, 1))
        End If
        i = i + Val(t)
    End Sub
    Public Sub a1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles a1.Click

    End Sub

    ''' <summary>
    ''' Checks every row of the final table in two passes and appends a note to field 9 for each
    ''' mismatch. Field 9 is never cleared, so running this again appends the same notes again.
    ''' </summary>
    Public Sub a2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles a2.Click
        Dim rs As New ADOR.Recordset, ts As New ADOR.Recordset
        ' Client-side cursors make RecordCount report the real row count, which the RecordCount >
        ' 0 tests below depend on.
        rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ts.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ts.Open("select * from final", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

        Do While ts.EOF = False
            ' rs is reused for every lookup, so it is closed before each Open, because an open
            ' recordset cannot be opened again.
            If rs.State = 1 Then rs.Close()
            rs.Open("Select qpshort from classes where class='" & Replace(Convert.ToString(ts.Fields(5).Value), "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rs.RecordCount > 0 Then
                ' In pass one, the first two characters of field 0 must equal the qpshort of the
                ' class named in field 5; only the first matching classes row is compared.
                If Microsoft.VisualBasic.Left(Trim(ts.Fields(0).Value), 2) <> rs.Fields(0).Value Then
                    ts.Fields(9).Value = ts.Fields(9).Value & " Reg No. Allocation Error."
                    ts.Update()
                End If
            End If
            ts.MoveNext()
        Loop
        ' Pass two rewinds the rows and looks up the class whose qpshort matches the first two
        ' characters of field 1.
        ts.MoveFirst()
        Do While ts.EOF = False
            If rs.State = 1 Then rs.Close()
            rs.Open("Select class from classes where qpshort='" & Replace(Microsoft.VisualBasic.Left(ts.Fields(1).Value, 2), "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

            If rs.RecordCount > 0 Then
                ' These are string comparisons, so they order by characters. For example, field 5
                ' "11A" against paper class "10" compares "11" > "10" and records a lower-class
                ' paper.
                If Microsoft.VisualBasic.Left(Trim(ts.Fields(5).Value), 2) > rs.Fields(0).Value Then
                    ts.Fields(9).Value = ts.Fields(9).Value & " Student Attempted Lower class Paper."
                    ts.Update()
                ElseIf Microsoft.VisualBasic.Left(Trim(ts.Fields(5).Value), 2) < rs.Fields(0).Value Then
                    ts.Fields(9).Value = ts.Fields(9).Value & " Student Attempted Higher class Paper."
                    ts.Update()
                End If
            End If
            ts.MoveNext()
        Loop
        If rs.State = 1 Then rs.Close()
        ts.Close()
        MsgBox("Completed Analysis 2.")
    End Sub
    ''' <summary>
    ''' Fills Form42's level list from distinct concept levels and its bc list from distinct batch
    ''' codes, skipping Null values, then shows Form42. An empty batch table gives a message, but
    ''' the form is still shown with an empty bc list.
    ''' </summary>
    Public Sub abc_Click()
        Dim rsts As New ADOR.Recordset, rst As ADOR.Recordset
        rsts.Open("Select distinct level1 from concept", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        Form42.level.Items.Clear()
        Do While rsts.EOF = False
            If IsDBNull(rsts.Fields(0).Value) = False Then Form42.level.Items.Add(rsts.Fields(0).Value)
            rsts.MoveNext()
        Loop
        rsts.Close()
        rst = New ADOR.Recordset
        rst.Open("Select distinct batchcode from batchassociation", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rst.EOF = True Then MsgBox("Batch Association Table is Empty.")
        Form42.bc.Items.Clear()
        Do While rst.EOF = False
            If IsDBNull(rst.Fields(0).Value) = False Then Form42.bc.Items.Add(rst.Fields(0).Value)
            rst.MoveNext()
        Loop
        rst.Close()
        Form42.Show()
    End Sub

    Public Sub anb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Public Sub anc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The handlers anl, anc and ancp differ only in the CCIND value they set (1, 2 and 3)
        ' before showing Form16 with Frame1 hidden.
        CCIND = 2
        Form16.Frame1.Visible = False
        Form16.Show()
    End Sub

    Public Sub ancp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        CCIND = 3
        Form16.Frame1.Visible = False
        Form16.Show()
    End Sub

    Public Sub anl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        CCIND = 1
        Form16.Frame1.Visible = False
        Form16.Show()
    End Sub

    Public Sub at_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles at.Click
        Form28.Show()
    End Sub
    Private Sub ba_Click()

    End Sub

    Public Sub bda_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bda.Click
        Form44.Show()
    End Sub

    Public Sub br_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles br.Click
        Form17.Show()
    End Sub

    Public Sub caa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles caa.Click
        Dim rst As New ADOR.Recordset
        rst.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        ' When the table is empty, Form5's list is not cleared and keeps any earlier entries, and
        ' Form5 is shown either way.
        rst.Open("Select distinct qpcode from correctanswers", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rst.EOF = True Then
            MsgBox("Correct Answers table is Empty.")
        Else
            Form5.Text1.Items.Clear()
            Do While rst.EOF = False
                Form5.Text1.Items.Add(rst.Fields(0).Value)
                rst.MoveNext()
            Loop
        End If
        Form5.Show()
    End Sub

    ''' <summary>
    ''' Recomputes avg1 and high per subject for one question paper code. Only the first four
    ''' characters typed are used, and a blank entry exits.
    ''' </summary>
    Public Sub cam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cam.Click
        Dim avg, i, sum, high
        Dim qp
        qp = InputBox("Enter the 4 digit QpCode", "Recalculation of Average and High")
        If Trim(qp) = "" Then Exit Sub
        qp = Microsoft.VisualBasic.Left(Trim(qp), 4)
        Dim rst As ADOR.Recordset
        ' s starts with indexes 0 to 7 and grows by one slot for each subject beyond that.
        Dim s(7) As String
        For i = 0 To 6
            s(i) = ""
        Next
        i = 0

        rst = New ADOR.Recordset
        rst.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        If rst.State = 1 Then rst.Close()
        rst.Open("Select distinct subject from performance where qpcode like '" & Replace(qp, "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        Do While rst.EOF = False
            If i > UBound(s) Then ReDim Preserve s(i)
            s(i) = rst.Fields(0).Value
            i = i + 1
            rst.MoveNext()
        Loop
        rst.Close()
        For i = i - 1 To 0 Step -1
            If rst.State = 1 Then rst.Close()
            ' Both LIKE patterns end in %, so they match by prefix: code 1234 also matches 12345,
            ' and a subject also matches longer subjects that start with it. Only rows whose
            ' remarks are Null are read.
            rst.Open("Select * from performance where qpcode like '" & Replace(qp, "'", "''") & "%' and subject like '" & Replace(s(i), "'", "''") & "%' and remarks is null", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
            If rst.EOF = True Then MsgBox(qp & "   " & s(i) & "Not available in the table")
            high = -999
            Dim low As Object = 999
            sum = 0
            avg = 0
            Do While rst.EOF = False
                If Not IsDBNull(rst.Fields(3).Value) Then
                    ' high starts at −999 and ends as the largest non-Null value in field 3.
                    If rst.Fields(3).Value > high Then high = rst.Fields(3).Value
                    sum = sum + Val(rst.Fields(3).Value)
                End If
                rst.MoveNext()
            Loop
            ' The divisor is the full row count, including rows with a Null score, so scores 40,
            ' 60 and Null give 100 / 3 ≈ 33.33.
            If rst.RecordCount > 0 Then avg = sum / rst.RecordCount
            If rst.State = 1 Then rst.Close()
            ' The update covers every row with the prefix code and subject, whatever its remarks.
            ' When no rows were read, it writes avg1 0 and high −999.
            rst.Open("Update Performance set avg1 = " & Val(avg) & " , high = " & high & " where qpcode like '" & Replace(qp, "'", "''") & "%'  and subject like '" & Replace(s(i), "'", "''") & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        Next
        MsgBox("completed")
    End Sub

    Public Sub cap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cap.Click
        ' Form18 is shown before correct is called on it.
        Form18.Show()
        Form18.correct()
    End Sub

    Private Sub cbc_Click()
        Form55.Show()
    End Sub

    Public Sub cc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cc.Click
        Dim rst As New ADOR.Recordset
        ' As in caa_Click, an empty table leaves Form13's list unchanged, and the form is still
        ' shown.
        rst.Open("Select distinct qpcode from conceptcodes", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rst.EOF = True Then
            MsgBox("Conceptcodes table is Empty.")
        Else
            Form13.Text1.Items.Clear()
            Do While rst.EOF = False
                Form13.Text1.Items.Add(rst.Fields(0).Value)
                rst.MoveNext()
            Loop
        End If
        Form13.Show()
    End Sub

    Public Sub ccv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub


End Class
