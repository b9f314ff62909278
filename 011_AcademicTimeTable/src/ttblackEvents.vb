''' <summary>
''' ttblack's Load: it lays out the week that Ttwizard1
''' hands on. Each day (Glob.ttfrom and the six days after it) gets its label ("Monday 05-May-31",
''' the date in the last nine characters, as Save reads it), the centre's slots of that weekday
''' (slotv rows whose day code is the day's short name, e.g. "Mon") as rows through slotset, a
''' batch column for each batch of Ttwizard1.sbatch and a staff column for each faculty member
''' associated with them. The tool-strip items that the context menus reuse are made here with
''' their handlers: buttons (OnButton_Click), drops and drops1 (OnButton2_Click, which lists a
''' department's faculty).
''' </summary>
Partial Public Class ttblack

    Private Sub ttblack_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Change_Resolution(Me, True)
        ReDim buttons(1000)
        ReDim drops(10)
        ReDim drops1(500)
        For i As Integer = 0 To buttons.Length - 1
            buttons(i) = New ToolStripButton
            AddHandler buttons(i).Click, AddressOf OnButton_Click
        Next
        For i As Integer = 0 To drops.Length - 1
            drops(i) = New ToolStripDropDownButton
        Next
        For i As Integer = 0 To drops1.Length - 1
            drops1(i) = New ToolStripDropDownButton
            AddHandler drops1(i).Click, AddressOf OnButton2_Click
        Next
        Dim batches() As String = Split(Replace(Replace(Replace(Replace(Ttwizard1.sbatch, "[Batch Code] in ", ""), "(", ""), ")", ""), "'", ""), ",")
        Dim da As New SqlClient.SqlDataAdapter("select distinct [Employee Code] from facultybatchassociationv where [Study Centre Code]=@sc and [Ended On] is null and [employee code] is not null and " & Ttwizard1.sbatch & " order by [Employee Code]", CStr(CON1))
        da.SelectCommand.Parameters.AddWithValue("@sc", Main.sccode.Text)
        Dim fac As New DataTable
        da.Fill(fac)
        If fac.Rows.Count = 0 Then
            MsgBox("No faculty is associated with the selected batches.")
            Exit Sub
        End If
        Dim slotGrids() As DataGridView = {dgslot1, dgslot2, dgslot3, dgslot4, dgslot5, dgslot6, dgslot7}
        Dim batchGrids() As DataGridView = {dgbatch1, dgbatch2, dgbatch3, dgbatch4, dgbatch5, dgbatch6, dgbatch7}
        Dim facGrids() As DataGridView = {dgfac1, dgfac2, dgfac3, dgfac4, dgfac5, dgfac6, dgfac7}
        Dim dayLabels() As Label = {Ld1, Ld2, Ld3, Ld4, Ld5, Ld6, Ld7}
        For d As Integer = 0 To 6
            slotGrids(d).Columns.Add("Slot", "Slot Time")
            For Each b As String In batches
                batchGrids(d).Columns.Add(b, b)
            Next
            For Each r As DataRow In fac.Rows
                facGrids(d).Columns.Add(r(0).ToString, r(0).ToString)
            Next
        Next
        hrsweek = 0
        For d As Integer = 0 To 6
            Dim day As Date = ttfrom.AddDays(d)
            dayLabels(d).Text = Format(day, "dddd") & " " & Format(day, "dd-MMM-yy")
            da = New SqlClient.SqlDataAdapter("Select [study centre code],[day code],[start time],[end time] from slotv where [study centre code]=@sc and [day code]=@dc order by [start time]", CStr(CON1))
            da.SelectCommand.Parameters.AddWithValue("@sc", Main.sccode.Text)
            da.SelectCommand.Parameters.AddWithValue("@dc", Format(day, "ddd"))
            ttc1.dsMaster1.Reset()
            da.Fill(ttc1.dsMaster1, "slots")
            For k As Integer = 0 To ttc1.dsMaster1.Tables(0).Rows.Count - 1
                slotset(slotGrids(d), k, batchGrids(d), facGrids(d))
            Next
        Next
        setsortordernull()
    End Sub
End Class
