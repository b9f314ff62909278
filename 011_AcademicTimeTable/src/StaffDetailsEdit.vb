' Lists staff records whose cost centre matches any of the centres typed on the main form, one
' record at a time. The view handler builds the query, loads it into the shared dataset
' dsMaster1_1, resets the shared row index inc and shows the first row through Disp. Navigation,
' edit and delete buttons stay off until a search returns rows.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.data.OleDb
Imports System.data.sqlClient
Imports CrystalDecisions.Shared
Partial Public Class StaffDetailsEdit
    Inherits System.Windows.Forms.Form

    Private Sub StaffDetailsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Change_Resolution(Me, True)
        cmdFirst.Enabled = False
        cmdNext.Enabled = False
        cmdPrevious.Enabled = False
        cmdLast.Enabled = False
        cmdEdit.Enabled = False
        lblMove.Visible = False
        lblCnt.Visible = False
        cmdDelete.Enabled = False

        Disable()
    End Sub
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click

        ' "1=0" matches no row, so an empty centre list returns no records rather than all of
        ' them.
        Dim sI As String = "1=0"
        Dim xC As String, q1 As Integer
        Dim St1 As String() ' Into varible 
        ' inc is the row index shared with Disp and the navigation handlers, so resetting it
        ' starts the view at the first record.
        inc = 0
        If Mainfrm.txtCC.Text <> "" Then
            xC = Mainfrm.txtCC.Text
            St1 = xC.Split(CType(",", Char))
            For q1 = 0 To UBound(St1)
                If q1 = 0 Then
                    ' Single quotes are doubled so each entry stays inside its SQL literal; for
                    ' "A,B" the filter is CCentre LIKE '%A%' OR CCentre LIKE '%B%'.
                    sI = "CCentre LIKE '%" & St1(q1).Replace("'", "''") & "%'"
                Else
                    sI = sI & " OR CCentre LIKE '%" & St1(q1).Replace("'", "''") & "%'"
                End If
            Next

        End If

        s1 = "Select EmpID,ECode,EName,ShortName,Cat,Email,Gender,CDept,CCentre,dojC,CDesig,dobA,dobP,dojF,WeekOff,ShiftSA,ContinueF,LeftOn,ProbDueD,ProbActD,ConDueD,ConActD,MAdd,MCity,MState,MPin,MPh,MMob,CAdd,CCity,CState,CPin,CPh,CMob,PAdd,PCity,PState,PPin,PPh,PMob,FaN,FaM1,FaM2,FaE1,FaE2,FaLL1,FaLL2,MoN,MoM1,MoM2,MoE1,MoE2,MoLL1,MoLL2,Mary,SpN,SpM1,SpM2,SpE1,SpE2,SpLL1,SpLL2,ChN1,Ch1LL1,Ch1LL2,ChN2,Ch2LL1,Ch2LL2,ChN3,Ch3LL1,Ch3LL2,ChN4,Ch4LL1,Ch4LL2 from StaffDetails where (" & sI & ") AND EmpID is NOT NULL order by EmpID asc"

        mastersql1_1(s1, "Staffdetails")
        lblCnt.Text = dsMaster1_1.Tables(0).Rows.Count
        If dsMaster1_1.Tables(0).Rows.Count > 0 Then

            lblMove.Visible = True
            lblCnt.Visible = True
            Disp(inc)
            cmdPrevious.Enabled = False
            cmdFirst.Enabled = False
            If inc = 0 Then
                ' The position label is 1-based, so the first of 7 rows reads "1/7".
                lblMove.Text = (inc + 1).ToString & "/" & dsMaster1_1.Tables(0).Rows.Count
            Else
                lblMove.Text = inc.ToString & "/" & dsMaster1_1.Tables(0).Rows.Count
            End If

        End If
        If dsMaster1_1.Tables(0).Rows.Count = 1 Then
            cmdNext.Enabled = False
            cmdPrevious.Enabled = False
            cmdLast.Enabled = False
        End If

        ' Next and Last need more than one row, while Edit and Delete need at least one.
        Disable()
        cmdFirst.Enabled = False
        cmdNext.Enabled = dsMaster1_1.Tables(0).Rows.Count > 1
        cmdPrevious.Enabled = False
        cmdLast.Enabled = dsMaster1_1.Tables(0).Rows.Count > 1
        cmdEdit.Enabled = dsMaster1_1.Tables(0).Rows.Count > 0
        cmdDelete.Enabled = dsMaster1_1.Tables(0).Rows.Count > 0
    End Sub
End Class
