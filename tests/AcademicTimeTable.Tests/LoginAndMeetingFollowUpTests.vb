Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' Cases of 011's Login and Meeting Follow Up (Mainfrm's menu Follow Up), on rows each
' test puts in through the SQL Server stand-in.
Public Class LoginAndMeetingFollowUpTests
    ''' <summary>
    ''' My.Forms keeps one set of default instances per thread. This property must therefore be read
    ''' inside a RunUi body to reach the forms the UI thread shows.
    ''' </summary>
    Private Shared ReadOnly Property Screens As Academic_TimeTable.My.MyProject.MyForms
        Get
            Return Academic_TimeTable.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Unlike the helpers in the other files, this one always calls ExecuteNonQuery, so it serves
    ''' only for deletes and inserts.
    ''' </summary>
    Private Shared Function Run(ByVal cn As String, ByVal sql As String) As Object
        Using con As New SqlConnection(cn)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Calls a private instance event handler by name with the given sender and empty arguments.
    ''' This covers focus events that setting Text or PerformClick does not raise; a wrong name
    ''' leaves GetMethod with Nothing, and the call throws.
    ''' </summary>
    Private Shared Sub Handler(ByVal f As Form, ByVal name As String, ByVal sender As Object)
        f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {sender, EventArgs.Empty})
    End Sub

    ' The launcher passes a critical version older than release's: the updater stays up, modal,
    ' until the user closes it (Login's close, which ends the program, comes after it).
    <Fact>
    Public Sub CriticalVersionMismatchShowsTheUpdaterModal()
        ' The two shared version fields are saved here and restored in Finally, because every
        ' later login reads them.
        Dim crit = Mod1.CritUpdt, noncrit = Mod1.NoncritUpdt
        Dim seen As String = Nothing
        Try
            LoginTests.RunUi(Sub()
                                 Dim login = Screens.Login
                                 ' While the updater is shown modally, login2012 does not return.
                                 ' Only a timer ticking in the same thread's message loop can
                                 ' inspect and close the updater.
                                 Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
                                 AddHandler t.Tick, Sub()
                                                        Dim u = Application.OpenForms.OfType(Of updater)().FirstOrDefault()
                                                        ' If no updater is up yet, the next tick looks again
                                                        ' 200 ms later.
                                                        If u Is Nothing Then Return
                                                        t.Stop()
                                                        ' Records three facts at the moment the updater is
                                                        ' up: whether it is modal, whether its critical
                                                        ' group shows, and whether Login was already
                                                        ' disposed.
                                                        seen = u.Modal & "," & u.gpcritical.Visible & "," & login.IsDisposed
                                                        u.Close()
                                                    End Sub
                                 t.Start()
                                 login.txtLogin.Text = "ttadmin"
                                 login.txtPass.Text = "tt2012"
                                 ' "2" differs from the critical version 3 that LauncherLogin
                                 ' passes for the seeded user, and that difference is what brings
                                 ' up the updater.
                                 Mod1.CritUpdt = "2"
                                 Mod1.NoncritUpdt = "7"
                                 ' login2012 is private, so it is reached by reflection, the way
                                 ' the launcher's load would call it.
                                 GetType(Login).GetMethod("login2012", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(login, Nothing)
                                 ' The timer is also stopped here in case no updater ever
                                 ' appeared. In that case seen stays Nothing and the assertion
                                 ' below fails.
                                 t.Stop()
                             End Sub)
        Finally
            Mod1.CritUpdt = crit
            Mod1.NoncritUpdt = noncrit
        End Try
        ' "True,True,False" means the updater was modal, its critical group was visible, and Login
        ' was still alive while the updater waited.
        Assert.Equal("True,True,False", seen)
    End Sub

    ' A meeting of today (a date column, so midnight) is offered with its time.
    <Fact>
    Public Sub MeetingFollowUpOffersTodaysMeetingAndItsTime()
        Run(Mod1.CN1, "Delete from WebConTT where Class='MFU'")
        ' The date goes in as yyyy-MM-dd, which the server reads the same way under any culture;
        ' 07:45 is the time slot.
        Run(Mod1.CN1, "Insert into WebConTT(SchedDat,TS,Class,MeetType) values('" & Format(Date.Today, "yyyy-MM-dd") & "','07:45','MFU','PTM')")
        Try
            LoginTests.RunUi(Sub()
                                 LoginTests.OpenMainfrm().FollowUpToolStripMenuItem1.PerformClick()
                                 Dim f = Screens.MeetingFollowup
                                 ' The combo lists dates as dd-MMM-yyyy. Format runs here on the
                                 ' UI thread under the en-IN culture that RunUi sets.
                                 Dim today = Format(Date.Today, "dd-MMM-yyyy")
                                 Assert.Contains(today, f.cmbMD.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                                 f.cmbMD.Text = today
                                 ' Setting the date's Text does not fill the time list, but the
                                 ' time combo's GotFocus handler does, so that handler is invoked
                                 ' directly.
                                 Handler(f, "cmbMT_GotFocus", f.cmbMT)
                                 Assert.Contains("07:45", f.cmbMT.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                             End Sub)
        Finally
            ' The row is removed in Finally so that a failed assertion does not leave it behind
            ' for later runs.
            Run(Mod1.CN1, "Delete from WebConTT where Class='MFU'")
        End Try
    End Sub

    ' Date, time and type chosen: Last, Previous, Next and First move through the registrations
    ' found (the seat count no longer replaces them), each with the date's confirmed seats, which
    ' pass over a confirmed registration without seats; the same after a search finds them.
    <Fact>
    Public Sub MeetingFollowUpNavigatesWithDateTimeAndTypeChosen()
        ' Three registrations share one date, time and type. The first is unconfirmed with 3
        ' seats, the second is confirmed with 2, and the third is confirmed with no seat count.
        Run(Mod1.CN3, "Delete from webconference where dateconf='2030-11-06'")
        Run(Mod1.CN3, "Insert into webconference(nameofstudent,class,nameofschool,schooladdress,fathername,mailingadd1,city,pin,state1,mobile,contactno,email,dateconf,TimeConf,TypeConf,Seats,confirm) values" &
            "('Chitra','10','GHS','Main Rd','Ravi','1 Main Rd','Pune','411001','MH','93','20','chitra@parents.test','2030-11-06','10:00','PTM',3,'No')," &
            "('Deepa','9','GHS','Main Rd','Mohan','2 Main Rd','Pune','411001','MH','94','21','deepa@parents.test','2030-11-06','10:00','PTM',2,'Yes')," &
            "('Esha','9','GHS','Main Rd','Gopal','3 Main Rd','Pune','411001','MH','92','22','esha@parents.test','2030-11-06','10:00','PTM',NULL,'Yes')")
        Dim names As New List(Of String)
        LoginTests.RunUi(Sub()
                             LoginTests.OpenMainfrm().FollowUpToolStripMenuItem1.PerformClick()
                             Dim f = Screens.MeetingFollowup
                             f.cmbMD.Text = "06-Nov-2030"
                             f.cmbMT.Text = "10:00"
                             f.cmbType.Text = "PTM"
                             ' After Submit the label reads 2: the seats of the only confirmed
                             ' registration that has a count. The unconfirmed 3 and the null are
                             ' left out.
                             f.cmdSubmit.PerformClick()
                             names.Add(f.txtName.Text & " " & f.lblCnt.Text)
                             f.cmdLast.PerformClick()
                             ' txtMoveCnt shows position over total, so Last gives 3/3. Each step
                             ' below moves one place: Previous gives 2/3, Next 3/3, First 1/3.
                             names.Add(f.txtName.Text & " " & f.txtMoveCnt.Text & " " & f.lblCnt.Text)
                             f.cmdPrevious.PerformClick()
                             names.Add(f.txtName.Text & " " & f.txtMoveCnt.Text & " " & f.lblCnt.Text)
                             f.cmdNext.PerformClick()
                             names.Add(f.txtName.Text & " " & f.txtMoveCnt.Text & " " & f.lblCnt.Text)
                             f.cmdFirst.PerformClick()
                             names.Add(f.txtName.Text & " " & f.txtMoveCnt.Text & " " & f.lblCnt.Text)
                             ' The search box's GotFocus handler is invoked before the search text
                             ' is set, as a user clicking into the box would raise it.
                             Handler(f, "TextBox1_GotFocus", f.txtSearch)
                             f.txtSearch.Text = "a@parents.test"
                             f.cmdSearch.PerformClick()
                             ' After the search, the position starts at the first registration.
                             ' The steps then give Next 2/3, Previous 1/3, Last 3/3, First 1/3,
                             ' and Next 2/3 again.
                             For Each b In {f.cmdNext, f.cmdPrevious, f.cmdLast, f.cmdFirst, f.cmdNext}
                                 b.PerformClick()
                                 names.Add(f.txtName.Text & " " & f.txtMoveCnt.Text & " " & f.lblCnt.Text)
                             Next
                         End Sub)
        ' The seat count 2 appears in every entry, so moving never replaces it, and the name
        ' changes with each move.
        Assert.Equal({"Deepa 2", "Esha 3/3 2", "Chitra 2/3 2", "Esha 3/3 2", "Deepa 1/3 2",
                      "Chitra 2/3 2", "Deepa 1/3 2", "Esha 3/3 2", "Deepa 1/3 2", "Chitra 2/3 2"}, names.ToArray())
    End Sub
End Class
