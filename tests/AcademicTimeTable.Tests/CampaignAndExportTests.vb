Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' Cases of the eCampaign download, the Update Local screen and ttblack's Excel export
' of 011, each opened from Mainfrm's menu as a user with the centres SC01 and SC02 would, on rows
' each test puts in.
Public Class CampaignAndExportTests
    Private Shared ReadOnly Property Screens As Academic_TimeTable.My.MyProject.MyForms
        Get
            Return Academic_TimeTable.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Opens a new connection for each statement on the given connection string, Mod1.CN1 or
    ''' Mod1.CN2 here, and closes it when the Using block ends.
    ''' </summary>
    Private Shared Function Run(ByVal cn As String, ByVal sql As String) As Object
        Using con As New SqlConnection(cn)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            ' Text beginning with "Select" (case-sensitive) returns the first column of the first
            ' row, and any other text returns the affected row count, both boxed as Object.
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Goes through LoginTests' login, so the tests here all start from its Mainfrm.
    ''' </summary>
    Private Shared Function OpenMainfrm() As Mainfrm
        Return LoginTests.OpenMainfrm()
    End Function

    ' The father's address matches a student, the second address none: the second row gets no
    ' father name, not the one of the address before it.
    <Fact>
    Public Sub ECampaignGivesAnUnmatchedAddressNoFatherName()
        ' Rows left by a run that failed before its closing deletes are removed first, so the
        ' inserts below add no duplicate addresses.
        Run(Mod1.CN1, "Delete from ECampaignCallBack where EMailID like '%@callback.test'")
        ' Two call-backs on the same day with the same message, so one checked subject selects
        ' both rows.
        Run(Mod1.CN1, "Insert into ECampaignCallBack(EMailID,AccessTime,CallBackMsg) values('dad@callback.test','2030-11-05 10:00','Evening course'),('none@callback.test','2030-11-05 11:00','Evening course')")
        Run(Mod1.CN2, "Delete from StudentID where studID='ECF1'")
        ' The student is in the CN2 database, and only the first address equals its FatherMail.
        Run(Mod1.CN2, "Insert into StudentID(studID,CandidateName,FatherName,FatherMail) values('ECF1','Nila','Raman','dad@callback.test')")
        ' boxes collects the message texts shown while the action runs, as the assertions below
        ' compare it with them.
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().DownloadToolStripMenuItem.PerformClick()
                                         Dim f = Screens.eCampaign
                                         ' Both calendar ends are the same day, which covers the
                                         ' 10:00 and 11:00 access times of the two rows.
                                         f.Calendar1.Value = New Date(2030, 11, 5)
                                         f.Calendar2.Value = New Date(2030, 11, 5)
                                         ' cmdSubject fills EMailSubjects for the range. It must
                                         ' come first, or IndexOf returns -1 and SetItemChecked
                                         ' throws.
                                         f.cmdSubject.PerformClick()
                                         f.EMailSubjects.SetItemChecked(f.EMailSubjects.Items.IndexOf("Evening course"), True)
                                         f.cmdSubmit.PerformClick()
                                         Assert.Equal(2, f.DG1.RowCount)
                                     End Sub)
        ' No message box appeared during the download.
        Assert.Empty(boxes)
        Assert.Equal("Raman", Run(Mod1.CN1, "Select FName from ECampaignStudentDetails where EMailID='dad@callback.test'"))
        ' The second row must hold an empty string. A NULL would come back as DBNull and a missing
        ' row as Nothing, and neither equals "".
        Assert.Equal("", Run(Mod1.CN1, "Select FName from ECampaignStudentDetails where EMailID='none@callback.test'"))
        ' These deletes run only when every assertion above has passed; the deletes at the start
        ' cover the other case.
        Run(Mod1.CN1, "Delete from ECampaignCallBack where EMailID like '%@callback.test'")
        Run(Mod1.CN1, "Delete from ECampaignStudentDetails where EMailID like '%@callback.test'")
        Run(Mod1.CN2, "Delete from StudentID where studID='ECF1'")
    End Sub

    ' Upload and Replace with no table checked: nothing is sent and the screen stays.
    <Fact>
    Public Sub UpdateLocalWithNoTableCheckedDoesNothing()
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().UpdateLocalToolStripMenuItem.PerformClick()
                                         Dim f = Screens.local
                                         ' Precondition: the screen opens with no table of
                                         ' cbcentraltolocal checked.
                                         Assert.Equal(0, f.cbcentraltolocal.CheckedItems.Count)
                                         f.Button3.PerformClick()
                                         f.Button2.PerformClick()
                                         Assert.True(f.Visible)
                                     End Sub, answerYes:=True)
        ' The two clicks together show exactly one message, the erase question, compared character
        ' for character.
        Assert.Equal({"This will erase all the related information available centrally and you will loose all the data that are already uploaded to central server. Do you really want to do it?"}, boxes.ToArray())
    End Sub

    ' A week of two batches: on its second day only the second batch has a class in the slot, and
    ' two duties of no batch share it. The class stays under its own batch's header, and both
    ' duties are in Other Duty.
    <Fact>
    Public Sub ExcelExportKeepsEachBatchUnderItsHeaderWithEveryOtherDuty()
        ' Runs on MainModule.CON1, a different connection string from Mod1.CN1, where the
        ' timestemp, batchdetails0 and facultybatchassociationt rows live.
        Dim local = Sub(sql As String) Run(MainModule.CON1, sql)
        ' The whole week of SC01 is cleared, not only the two batches, so no other row of that
        ' week adds a column or duty to the sheet.
        local("Delete from timestemp where CentCode='SC01' and Dates between '2032-03-01' and '2032-03-07'")
        local("Delete from batchdetails0 where batchcode in ('TMX1','TMX2')")
        local("Insert into batchdetails0(centrecode,batchlot,batchcode,venue) values('SC01','TML9','TMX1','R7'),('SC01','TML9','TMX2','R8')")
        local("Delete from facultybatchassociationt where batchcode in ('TMX1','TMX2')")
        ' Each batch gets a faculty link; without one the screen shows the message asserted absent
        ' below.
        local("Insert into facultybatchassociationt(centrecode,batchcode,subjectcode,employeecode,classestakenat) values('SC01','TMX1','S9','F1','SC01'),('SC01','TMX2','S9','F2','SC01')")
        ' Trace: on 2032-03-01 TMX1 (F1) and TMX2 (F2) both teach at 09:00. On 2032-03-02 only
        ' TMX2 (F3) does, beside two rows with NULL batch and venue: F4's Invigilation and F5's
        ' Seminar.
        local("Insert into timestemp(BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,CentCode) values" &
              "('TMX1','09:00','10:00','2032-03-01','F1','Maths','R7','SC01'),('TMX2','09:00','10:00','2032-03-01','F2','Physics','R8','SC01')," &
              "('TMX2','09:00','10:00','2032-03-02','F3','Physics','R8','SC01')," &
              "(NULL,'09:00','10:00','2032-03-02','F4','Invigilation',NULL,'SC01'),(NULL,'09:00','10:00','2032-03-02','F5','Seminar',NULL,'SC01')")
        ' A folder of its own, as the Creation Module test has, for Mono's save dialog.
        Dim xls = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "tmxweek")).FullName, "tmxweek.xls")
        ' A sheet left by an earlier run must not satisfy the checks below.
        IO.File.Delete(xls)
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().CreationModuleToolStripMenuItem.PerformClick()
                                         Dim w = Screens.Ttwizard1
                                         ' 2032-03-01, a Monday, starts the week, the day of the
                                         ' first inserted classes.
                                         w.dtfrom.Value = New Date(2032, 3, 1)
                                         w.clbatch.SetItemChecked(w.clbatch.Items.IndexOf("TMX1"), True)
                                         w.clbatch.SetItemChecked(w.clbatch.Items.IndexOf("TMX2"), True)
                                         w.Button1.PerformClick()
                                         Dim f = Screens.ttblack
                                         f.SaveFileDialog1.FileName = xls
                                         ' Button6 shows the save dialog modally and blocks until
                                         ' it closes. The timer ticks on that dialog's message
                                         ' loop every 300 ms and clicks the dialog's private
                                         ' openSaveButton through reflection. On a FileDialog
                                         ' without that field, GetField returns Nothing and the
                                         ' tick does nothing.
                                         Dim t As New Timer With {.Interval = 300}
                                         AddHandler t.Tick, Sub()
                                                                Dim b = GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                If b IsNot Nothing Then CType(b.GetValue(f.SaveFileDialog1), Button).PerformClick()
                                                            End Sub
                                         t.Start()
                                         f.Button6.PerformClick()
                                         ' Stopped once the export returns, so no later tick
                                         ' clicks anything.
                                         t.Stop()
                                     End Sub)
        ' Cleanup runs before the sheet is read, so a failing sheet check leaves no rows behind.
        local("Delete from timestemp where CentCode='SC01' and Dates between '2032-03-01' and '2032-03-07'")
        local("Delete from batchdetails0 where batchcode in ('TMX1','TMX2')")
        local("Delete from facultybatchassociationt where batchcode in ('TMX1','TMX2')")
        Assert.DoesNotContain("No faculty is associated with the selected batches.", boxes)
        ' Rows: headers, the first day, its slot, the second day, its slot.
        Dim sheet = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(xls).Worksheets(1)
        ' Column 3 holds duties with no batch, and columns 4 and 5 hold the batches in the order
        ' checked.
        Assert.Equal({"Other Duty", "TMX1", "TMX2"}, {CStr(sheet.Cells(1, 3).Value), CStr(sheet.Cells(1, 4).Value), CStr(sheet.Cells(1, 5).Value)})
        ' Row 3 is the first day's slot: F1 under TMX1 and F2 under TMX2.
        Assert.Equal({"F1", "F2"}, {CStr(sheet.Cells(3, 4).Value), CStr(sheet.Cells(3, 5).Value)})
        ' Row 5 is the second day's slot: its time is in column 2 and F3 is under TMX2.
        Assert.Equal({"09:00-10:00", "F3"}, {CStr(sheet.Cells(5, 2).Value), CStr(sheet.Cells(5, 5).Value)})
        ' TMX1's cell for that slot is never written, so its Value is Nothing rather than F3.
        Assert.Null(sheet.Cells(5, 4).Value)
        ' The two duties are joined in insertion order as "<Descriptions> for <FacultyID>",
        ' separated by " , ".
        Assert.Equal("Invigilation for F4 , Seminar for F5", CStr(sheet.Cells(5, 3).Value))
    End Sub
End Class
