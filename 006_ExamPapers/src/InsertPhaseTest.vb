' Lets an operator pick a study centre, list that centre's batch lots that have no Phase papers
' yet, tick some of them, and write Papers rows from the phase plan of each ticked lot. Load fills
' the centre combo, Submit fills the checklist, and Insert reads the phase plan and writes the
' rows. The combo and checklist handlers keep the Insert button enabled only while something is
' ticked. Form-level fields such as ds, da, PType and BatLot are reused and overwritten by each
' click rather than passed between methods.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class InsertPhaseTest
    ''' <summary>
    ''' Connection string for the database holding the Phaseplan table, which is only read.
    ''' </summary>
    Public Shared ReadOnly conn As String = My.Settings.PhasePlan
    ''' <summary>
    ''' Connection string for the database holding studycentres, batchlotdetailt and Papers; this is
    ''' where all inserts go.
    ''' </summary>
    Public Shared ReadOnly conn1 As String = My.Settings.Sovereign
    Dim dr As SqlDataReader
    Dim cmd As New SqlCommand
    Dim con As New SqlConnection
    Dim ss As String
    Dim ss1 As String
    Dim ss2 As String
    Dim ss3 As String
    Dim BLot As String
    Dim Cls As String
    Dim Ph As String
    Dim PapType As String
    Dim TNo As String
    Dim Subj As String
    Dim PType As String
    Dim ds As DataSet
    Dim da As New SqlDataAdapter
    Dim dss As DataSet
    Dim daa As New SqlDataAdapter
    Dim BatLot As String = ""
    Dim ds1 As DataSet
    Dim da1 As New SqlDataAdapter
    Dim ds2 As DataSet
    Dim da2 As New SqlDataAdapter
    Dim con1 As New SqlConnection
    Dim i, j, k As Integer
    Private Sub InsertPhaseTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty centre list leaves the combo with no items. "*" loads every centre code from
        ' the database, and any other text is taken as the list of codes.
        If Not Mainfrm.txtCC.Text = "" Then
            If Mainfrm.txtCC.Text <> "*" Then
                Dim ss As String = Mainfrm.txtCC.Text
                ' For a text of "A01, B02" the split gives "A01" and " B02", and Trim stores them
                ' as A01 and B02.
                Dim a() As String = ss.Split(",")
                For i As Integer = 0 To UBound(a)
                    cmbCC.Items.Add(a(i).Trim)
                Next
            Else
                Dim cn As New SqlConnection
                cn.ConnectionString = conn1
                Dim sss As String = "select distinct studycentrecode from studycentres"
                Dim cmd As New SqlCommand(sss, cn)
                Dim dr As SqlDataReader
                cn.Open()
                dr = cmd.ExecuteReader
                If dr.HasRows Then
                    Do While dr.Read
                        cmbCC.Items.Add(dr(0).ToString.Trim)
                    Loop
                End If
                cn.Close()
            End If
        End If
        PB1.Visible = False
        ChkLst.Visible = False
        cmdInsert.Visible = False
        lblBL.Visible = False
        lblTot.Visible = False
        lblCnt.Visible = False
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' The lookup runs only when CentreChecking returns 1; any other value ends the click with
        ' no message.
        Dim CCcc As Integer = CentreChecking(cmbCC.Text)
        If CCcc = 1 Then
            If cmbCC.Text <> "" Then
                PB1.Visible = True
                con = New SqlConnection
                con.ConnectionString = conn1
                Dim k As Integer
                ' Lists lots of the chosen centre that are non-empty and not yet used as a Lot in
                ' Papers rows with PaperType 'Phase' for that centre. This is why lots drop out of
                ' the list once inserted and a centre is resubmitted.
                ss1 = "select distinct batchlot from batchlotdetailt where batchlot not in (select lot from papers where centcode=@CentCode And PaperType='Phase') and centrecode=@CentCode and (batchlot is not null and batchlot<>'')"
                ds = New DataSet
                da = New SqlDataAdapter(ss1, con)
                da.SelectCommand.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                con.Open()
                da.Fill(ds, "batchlotdetailt")
                con.Close()
                If ds.Tables(0).Rows.Count > 0 Then
                    lblTot.Visible = True
                    lblCnt.Visible = True
                    lblBL.Visible = True
                    ' The count shown is the number of distinct lots returned before any are
                    ' ticked.
                    lblCnt.Text = ds.Tables(0).Rows.Count
                    ' The list is cleared here and when the centre combo is clicked or its text
                    ' changes, then items are added.
                    ChkLst.Items.Clear()
                    For k = 0 To ds.Tables(0).Rows.Count - 1
                        ChkLst.Items.Add(ds.Tables(0).Rows(k).Item(0))
                    Next
                    PB1.Visible = False
                    ChkLst.Visible = True
                    cmdInsert.Visible = True
                    ' Insert stays disabled until an item is ticked.
                    cmdInsert.Enabled = False
                Else
                    lblBL.Visible = False
                    PB1.Visible = False
                    lblTot.Visible = False
                    lblCnt.Visible = False
                    ChkLst.Visible = False
                    cmdInsert.Visible = False
                    MsgBox("Sorry,No batchlot is available for your centrecode:" & cmbCC.Text)
                    PB1.Visible = False
                    Exit Sub
                End If
            Else
                MsgBox("Please select your centre code.")
                cmbCC.Focus()
            End If
        End If
    End Sub

    Private Sub DataGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdInsert.Enabled = True
    End Sub
    Private Sub ChkLst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkLst.Click
        ' Enabling follows the ticks, as the insert works only on checked items.
        If ChkLst.CheckedItems.Count > 0 Then
            cmdInsert.Enabled = True
        Else
            cmdInsert.Enabled = False
        End If
    End Sub

    Private Sub cmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInsert.Click
        con = New SqlConnection
        con.ConnectionString = conn
        con1 = New SqlConnection
        con1.ConnectionString = conn1
        ' BatLot is reset on every click, so the success message lists only the lots handled in
        ' this click.
        BatLot = ""
        ' Collects the ticked items that produced inserts, so they can be removed after the loop
        ' instead of changing CheckedItems while it is being indexed.
        Dim done As New System.Collections.Generic.List(Of Object)
        con.Open()
        con1.Open()
        If ChkLst.CheckedItems.Count > 0 Then
            PB1.Visible = True
            PB1.BringToFront()
            For i = 0 To ChkLst.CheckedItems.Count - 1
                PB1.Visible = True
                ' The current text of each ticked lot feeds three steps: the plan lookup, the Lot
                ' column of the insert and the message.
                BLot = ChkLst.CheckedItems.Item(i)
                ss2 = "Select PhasePlanLot from BatchLotDetailt where BatchLot=@BatchLot"
                daa = New SqlDataAdapter(ss2, con1)
                daa.SelectCommand.Parameters.AddWithValue("@BatchLot", BLot)
                dss = New DataSet
                daa.Fill(dss, "BatchLotDetailt")
                ' When several rows come back, the last row wins. A DBNull value becomes an empty
                ' string.
                For k = 0 To dss.Tables(0).Rows.Count - 1
                    If IsDBNull(dss.Tables(0).Rows(k).Item(0)) = False Then
                        PType = dss.Tables(0).Rows(k).Item(0)
                    Else
                        PType = ""
                    End If
                Next
                ' Only rows with midphasetopic '0' or null are used. DISTINCT gives one insert per
                ' Phase, Class and Subject combination.
                ss = "Select distinct Phase,Class,Subject from Phaseplan where PhasePlanLot=@PhasePlanLot and (midphasetopic='0' or midphasetopic is null) order by Class Asc"
                da = New SqlDataAdapter(ss, con)
                da.SelectCommand.Parameters.AddWithValue("@PhasePlanLot", PType)
                ds = New DataSet
                da.Fill(ds, "Phaseplan")
                If ds.Tables(0).Rows.Count > 0 Then
                    For j = 0 To ds.Tables(0).Rows.Count - 1
                        Ph = ds.Tables(0).Rows(j).Item(0)
                        Cls = ds.Tables(0).Rows(j).Item(1)
                        Subj = ds.Tables(0).Rows(j).Item(2)
                        ' Splits the phase value at its last character. For Phase3, PapType
                        ' becomes Phase and TNo becomes 3. Ph needs at least one character for the
                        ' Mid length to be valid.
                        PapType = Mid(Ph, 1, Ph.Length - 1)
                        ' Starting at the last character, Mid returns only that character,
                        ' whatever the length argument is.
                        TNo = Mid(Ph, Ph.Length, Ph.Length)
                        ss1 = "Insert Into Papers(Lot,Class,PaperType,TestNo,Subject,ProgramType,CentCode) Values (@Lot,@Class,@PaperType,@TestNo,@Subject,@ProgramType,@CentCode)"
                        ' The INSERT runs on the Sovereign connection through the adapter's select
                        ' command. Fill executes it and gets no rows back, so ds1 stays empty.
                        da1 = New SqlDataAdapter(ss1, con1)
                        da1.SelectCommand.Parameters.AddWithValue("@Lot", BLot)
                        da1.SelectCommand.Parameters.AddWithValue("@Class", Cls)
                        da1.SelectCommand.Parameters.AddWithValue("@PaperType", PapType)
                        da1.SelectCommand.Parameters.AddWithValue("@TestNo", TNo)
                        da1.SelectCommand.Parameters.AddWithValue("@Subject", Subj)
                        da1.SelectCommand.Parameters.AddWithValue("@ProgramType", PType)
                        da1.SelectCommand.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                        ds1 = New DataSet
                        da1.Fill(ds1, "Papers")

                    Next

                    ' BatLot is a form field, reset at the start of each click. It only gains lots
                    ' that had at least one phase row.
                    done.Add(ChkLst.CheckedItems.Item(i))
                    If Not BatLot = "" Then
                        BatLot = BatLot & "," & BLot
                    Else
                        BatLot = BLot
                    End If

                Else


                    PB1.Visible = False

                End If
            Next
            PB1.Visible = False
            ' A non-empty BatLot means at least one ticked lot had phase rows. Only those lots are
            ' removed from the list. Lots with no phase rows stay ticked, so Insert is
            ' re-evaluated from what remains checked.
            If Not BatLot = "" Then
                MsgBox("Phase for the batchlots: " & BatLot & " have successfully been inserted into papers.")
                For Each o As Object In done
                    ChkLst.Items.Remove(o)
                Next
                cmdInsert.Enabled = ChkLst.CheckedItems.Count > 0
            Else
                ' Shown only when none of the ticked lots had any phase rows.
                MsgBox("Sorry, No Phase is found in PhasePlan for your BatchLots.")
            End If
        End If
        con.Close()
        con1.Close()
    End Sub

    ''' <summary>
    ''' Runs on both Click and TextChanged, so typing or choosing another centre clears the lots
    ''' listed for the previous one. A new Submit is then needed.
    ''' </summary>
    Private Sub cmbCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCC.Click, cmbCC.TextChanged
        ChkLst.Items.Clear()
        cmdInsert.Enabled = False
        lblTot.Visible = False
        lblCnt.Visible = False
    End Sub

    Private Sub ChkLst_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkLst.ItemCheck
        ' ItemCheck fires before the tick changes, so CheckedItems does not yet include this
        ' change. n is adjusted by one in the direction of the change: with no items checked,
        ' ticking one gives n = 1 and enables Insert.
        Dim n As Integer = ChkLst.CheckedItems.Count
        If e.CurrentValue = System.Windows.Forms.CheckState.Unchecked AndAlso e.NewValue <> System.Windows.Forms.CheckState.Unchecked Then n += 1
        ' Unticking the only checked item gives n = 1 - 1 = 0, which disables Insert.
        If e.CurrentValue <> System.Windows.Forms.CheckState.Unchecked AndAlso e.NewValue = System.Windows.Forms.CheckState.Unchecked Then n -= 1
        cmdInsert.Enabled = n > 0
    End Sub
End Class
