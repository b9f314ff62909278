' Builds "Mid Phase" rows in the Papers table for the chosen study centre's batch lots. Load fills
' the centre combo. Submit lists the centre's lots that have no such paper yet. Insert maps each
' ticked lot to its phase-plan lot, then writes one Papers row for each mid-phase-topic row of
' that plan. The handlers share module fields such as con, con1, da and ds, and each handler
' recreates the connections and adapters it uses. Changing the centre empties the list, and the
' check handlers keep Insert enabled only while a lot is ticked.
Imports System.Data.SqlClient
Public Class InsertMidPhaseTest
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The Phaseplan table is read through conn. The centre list, the batch-lot tables and Papers
    ''' use conn1.
    ''' </summary>
    Public Shared ReadOnly conn As String = My.Settings.PhasePlan
    Public Shared ReadOnly conn1 As String = My.Settings.Sovereign
    Dim dr As SqlDataReader
    Dim cmd As New SqlCommand
    Dim con As New SqlConnection
    Dim ss, ss1, ss2, ss3 As String
    Dim BLot As String
    Dim Cls As String
    Dim Ph As String
    Dim PapType As String
    Dim TNo As String
    Dim Subj As String
    Dim PType As String
    Private ds As DataSet
    Private da As New SqlDataAdapter
    Private dss As DataSet
    Private daa As New SqlDataAdapter
    ''' <summary>
    ''' Collects the comma-joined lots inserted during one Insert click. It is reset at the start of
    ''' each run, and if it is still empty at the end, no rows were written.
    ''' </summary>
    Private BatLot As String = ""
    Private ds1 As DataSet
    Private da1 As New SqlDataAdapter
    Private con1 As New SqlConnection
    ''' <summary>
    ''' Field counters used by cmdInsert_Click. Load and Submit declare their own local i instead.
    ''' </summary>
    Dim i, j, k As Integer
    Private Sub InsertMidPhaseTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty centre list leaves the combo empty. "*" loads every centre from the database.
        ' Anything else is read as a comma-separated list of codes, added trimmed.
        If Not Mainfrm.txtCC.Text = "" Then
            If Not Mainfrm.txtCC.Text = "*" Then
                Dim ss, arr() As String
                ss = Mainfrm.txtCC.Text
                arr = ss.Split(",")
                Dim i As Integer
                For i = 0 To UBound(arr)
                    cmbCC.Items.Add(arr(i).Trim)
                Next
            Else
                ' These locals shadow the form fields of the same names, so this lookup leaves the
                ' shared con and dr untouched.
                Dim con As New SqlConnection
                Dim dr As SqlDataReader
                Dim str As String
                Dim cmd As SqlCommand
                con.ConnectionString = conn1
                str = "select distinct studycentrecode from studycentres"
                cmd = New SqlCommand(str, con)
                con.Open()
                dr = cmd.ExecuteReader
                If dr.HasRows Then
                    Do While dr.Read
                        cmbCC.Items.Add(dr(0).ToString.Trim)
                    Loop
                End If
                con.Close()
            End If
        End If
        ' Result controls stay hidden until Submit has found lots to show.
        PB1.Visible = False
        ChkLst.Visible = False
        cmdInsert.Visible = False
        lblBL.Visible = False
        lblTot.Visible = False
        lblCnt.Visible = False
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim exi As Integer
        ' The rest of the handler runs only when CentreChecking returns 1. Any other value makes
        ' the click do nothing here.
        exi = CentreChecking(cmbCC.Text)
        If exi = 1 Then
            If cmbCC.Text <> "" Then
                PB1.Visible = True
                con = New SqlConnection
                con.ConnectionString = conn1
                ' The one @CentCode parameter fills both placeholders. A lot is dropped if it is
                ' null or empty, or if Papers already has a 'Mid Phase' row for this centre with
                ' that lot.
                ss1 = "select distinct batchlot from batchlotdetailt where batchlot not in (select lot from papers where centcode=@CentCode And PaperType='Mid Phase') and centrecode=@CentCode and (batchlot is not null and batchlot<>'')"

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
                    ' Shows how many lots qualify, which is also the number of items added to
                    ' ChkLst below.
                    lblCnt.Text = ds.Tables(0).Rows.Count
                    ChkLst.Items.Clear()
                    Dim i As Integer
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        ChkLst.Items.Add(ds.Tables(0).Rows(i).Item(0))
                    Next
                    PB1.Visible = False
                    ChkLst.Visible = True
                    cmdInsert.Visible = True
                    ' Stays disabled until an item is ticked.
                    cmdInsert.Enabled = False
                Else
                    lblBL.Visible = False
                    PB1.Visible = False
                    lblTot.Visible = False
                    lblCnt.Visible = False
                    ChkLst.Visible = False
                    cmdInsert.Visible = False
                    MsgBox("Sorry,No batchlot is available for your centrecode:" & cmbCC.Text)
                End If
            Else
                MsgBox("Please select your centre code.")
                cmbCC.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both connections are opened up front and closed at the end, whether or not anything is
    ''' ticked.
    ''' </summary>
    Private Sub cmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInsert.Click
        con = New SqlConnection
        con.ConnectionString = conn
        con1 = New SqlConnection
        con1.ConnectionString = conn1
        con.Open()
        con1.Open()
        If ChkLst.CheckedItems.Count > 0 Then
            PB1.Visible = True
            BatLot = ""
            Dim done As New System.Collections.Generic.List(Of Object)
            System.Windows.Forms.MessageBox.Show("You have " & ChkLst.CheckedItems.Count & " batchlots to be inserted.", "Close Me", System.Windows.Forms.MessageBoxButtons.OK)
            ' Items are read by index from CheckedItems, and nothing is removed from the list
            ' until the loop ends, so the indexes stay valid throughout.
            For i = 0 To ChkLst.CheckedItems.Count - 1
                PB1.Visible = True
                BLot = ChkLst.CheckedItems(i)
                ss2 = "Select PhasePlanLot from BatchLotDetailt where BatchLot=@BatchLot"
                daa = New SqlDataAdapter(ss2, con1)
                daa.SelectCommand.Parameters.AddWithValue("@BatchLot", BLot)
                dss = New DataSet
                daa.Fill(dss, "BatchLotDetailt")
                ' If several detail rows share the lot, the last row's PhasePlanLot wins. A DBNull
                ' value becomes an empty string.
                For k = 0 To dss.Tables(0).Rows.Count - 1
                    If Not IsDBNull(dss.Tables(0).Rows(k).Item(0)) Then
                        PType = dss.Tables(0).Rows(k).Item(0)
                    Else
                        PType = ""
                    End If
                Next
                ' Only plan rows whose midphasetopic is '1' become papers. Ordering by Class sets
                ' the order of the inserts.
                ss = "Select distinct Phase,Class,Subject from Phaseplan where PhasePlanLot=@PhasePlanLot and (midphasetopic='1') order by Class Asc"
                da = New SqlDataAdapter(ss, con)
                da.SelectCommand.Parameters.AddWithValue("@PhasePlanLot", PType)
                ds = New DataSet
                da.Fill(ds, "Phaseplan")
                If ds.Tables(0).Rows.Count > 0 Then
                    For j = 0 To ds.Tables(0).Rows.Count - 1
                        Ph = ds.Tables(0).Rows(j).Item(0)
                        Cls = ds.Tables(0).Rows(j).Item(1)
                        Subj = ds.Tables(0).Rows(j).Item(2)
                        ' The last character of Phase is split off as the test number. For
                        ' example, "ABC3" (length 4) gives Mid(Ph,1,3) = "ABC" and Mid(Ph,4,4) =
                        ' "3", because Mid stops at the end of the string. A one-character phase
                        ' yields an empty PapType.
                        PapType = Mid(Ph, 1, Ph.Length - 1)
                        TNo = Mid(Ph, Ph.Length, Ph.Length)
                        ss1 = "Insert Into Papers(Lot,Class,PaperType,TestNo,Subject,ProgramType,CentCode) Values (@Lot,@Class,@PaperType,@TestNo,@Subject,@ProgramType,@CentCode)"
                        ' The INSERT runs through the adapter's SelectCommand when Fill is called.
                        ' It returns no result set, so ds1 stays empty. ProgramType receives the
                        ' phase-plan lot value held in PType.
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
                    ' A lot counts as done only when its plan produced at least one row. Lots
                    ' without plan rows stay in the list and stay ticked.
                    done.Add(ChkLst.CheckedItems(i))
                    If BatLot <> "" Then
                        BatLot = BatLot & "," & BLot
                    Else
                        BatLot = BLot
                    End If
                Else
                    ' A lot with no mid-phase plan rows is skipped without a message, and the loop
                    ' moves on to the next ticked lot.
                    PB1.Visible = False
                End If
            Next
            PB1.Visible = False
            If BatLot <> "" Then
                MsgBox("Midphase for the batchlots: " & BatLot & " have successfully been inserted into papers.")
                ' Inserted lots leave the list, so a second click cannot insert them again.
                For Each o As Object In done
                    ChkLst.Items.Remove(o)
                Next
                ' After the done lots are removed, only ticked lots that had no plan rows can
                ' remain. Insert stays enabled only if such lots are still ticked.
                cmdInsert.Enabled = ChkLst.CheckedItems.Count > 0
            Else
                MsgBox("Sorry, No Midphase is found in PhasePlan for your BatchLot(s).")
            End If
        End If
        con.Close()
        con1.Close()
    End Sub

    ''' <summary>
    ''' Fires on both click and text change. cmdInsert_Click reads cmbCC.Text when it inserts, so
    ''' clearing the list here stops lots found for one centre from being inserted under another
    ''' code.
    ''' </summary>
    Private Sub cmbCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCC.Click, cmbCC.TextChanged
        ChkLst.Items.Clear()
        cmdInsert.Enabled = False
        lblTot.Visible = False
        lblCnt.Visible = False
    End Sub

    Private Sub ChkLst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkLst.Click
        ' Enabling follows the ticks. cmdInsert_Click acts only on
        ' CheckedItems.
        If ChkLst.CheckedItems.Count > 0 Then
            cmdInsert.Enabled = True
        Else
            cmdInsert.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the tick changes, so CheckedItems.Count still holds the old count. n
    ''' adds the pending change: with one item ticked and that item being unticked, the count of 1
    ''' becomes 0 and Insert is disabled.
    ''' </summary>
    Private Sub ChkLst_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkLst.ItemCheck
        Dim n As Integer = ChkLst.CheckedItems.Count
        If e.CurrentValue = System.Windows.Forms.CheckState.Unchecked AndAlso e.NewValue <> System.Windows.Forms.CheckState.Unchecked Then n += 1
        If e.CurrentValue <> System.Windows.Forms.CheckState.Unchecked AndAlso e.NewValue = System.Windows.Forms.CheckState.Unchecked Then n -= 1
        cmdInsert.Enabled = n > 0
    End Sub
End Class
