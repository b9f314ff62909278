' Computes and shows a fee breakdown for a study centre, program, test date and fee plan, and can
' print it as a Crystal report. Clicking the plan combo loads the plans for the entered centre,
' program and date. Proceed runs the fee calculation into the grid and stores the converted test
' date in the form-level td. The scholarship button and the report button both reuse that td, so
' Proceed must succeed before either one. Each query goes through enrcheck with a stored procedure
' name and a parameter array, and the grid is rebuilt from the returned table.
Imports System.Data.SqlClient

Public Class feecalc
    ''' <summary>
    ''' Sizes the edge panels from the first screen's bounds. For example, a height of 1080 gives
    ''' 10.8, which is stored as 11, and a width of 1920 gives 38.4, which is stored as 38.
    ''' </summary>
    Private Sub adjustscreen()
        Dim screens() As System.Windows.Forms.Screen = System.Windows.Forms.Screen.AllScreens
        Dim w As Integer
        Dim h As Integer = screens(0).Bounds.Height
        w = screens(0).Bounds.Width
        Panel1.Height = h * 0.01
        Panel2.Height = h * 0.01

        Panel3.Width = w * 0.02
        Panel4.Width = w * 0.02

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Holds either "" or the test date as yyyy-MM-dd. Only B_proceed_Click assigns it, and
    ''' Button4_Click and Button2_Click read it.
    ''' </summary>
    Dim td As Object = ""


    Private Sub feecalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call adjustscreen()
        Dim parts As String() = DEFAULTUSER.Split("-")


        If parts.Length > 0 Then
        End If

    End Sub


    ''' <summary>
    ''' Restores the entry and grid panels and shrinks the report panel to one pixel, so a report
    ''' shown earlier is hidden while results are shown.
    ''' </summary>
    Private Sub B_proceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_proceed.Click
        Me.Panel9.Height = 188
        Me.Panel8.Height = 337
        Me.Panel10.Height = 1

        ' Disposes any report viewer left from an earlier Button2 click before the new calculation
        ' runs.
        clearreport()

        If Trim(t_study.Text) = "" Then
            MsgBox("Study centre can't be empty.")
        ElseIf Trim(t_program.Text) = "" Then
            MsgBox("Program code can't be empty.")
        Else
            ' Resets td first, so a failed or missing date leaves it empty and the report button
            ' then refuses to run.
            td = ""
            If Trim(t_testdate.Text) <> "" Then
                Try
                    ' Accepts only eight digits in day, month, year order and turns them into the
                    ' yyyy-MM-dd form that the procedures receive as text.
                    Dim dt As DateTime = DateTime.ParseExact(Trim(t_testdate.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                    td = dt.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("Date Conversion Error.")
                    Return
                End Try
            Else
                MsgBox("Test Date can't be empty.")
                Return
            End If


            If Cmbplan.SelectedItem Is Nothing OrElse Trim(Cmbplan.SelectedItem.ToString) = "" Then
                MsgBox("Feeplan can't be empty.")
            Else

                Me.feecaldg.DataSource = Nothing

                Dim dtr As New DataTable

                Dim param(3) As SqlParameter

                param(0) = New SqlParameter("@centre", SqlDbType.VarChar, 10)
                param(0).Direction = ParameterDirection.Input
                param(0).Value = t_study.Text

                param(1) = New SqlParameter("@program", SqlDbType.VarChar, 10)
                param(1).Direction = ParameterDirection.Input
                param(1).Value = t_program.Text

                param(2) = New SqlParameter("@testdate", SqlDbType.VarChar, 10)
                param(2).Direction = ParameterDirection.Input
                param(2).Value = td

                param(3) = New SqlParameter("@feeplan", SqlDbType.VarChar, 500)
                param(3).Direction = ParameterDirection.Input
                param(3).Value = Cmbplan.SelectedItem.ToString

                ' The four parameters must match the names that sp_createfeecal expects. The
                ' centre and program text is passed untrimmed, even though it was validated
                ' trimmed.
                dtr = enrcheck("sp_createfeecal", param)

                If dtr.Rows.Count = 0 Then
                    MsgBox("No Data Available.")
                Else
                    loadfdetails(feecaldg, dtr)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with nine fixed text columns and copies every cell of dtr as
    ''' a string, by position. Column j of the table lands in grid column j, so the procedures'
    ''' result columns must follow this header order.
    ''' </summary>
    Private Sub loadfdetails(ByRef Datagridview1 As Object, ByRef dtr As Object)
        Datagridview1.Columns.Clear()
        Datagridview1.Rows.Clear()

        Dim dc1 As New DataGridViewTextBoxColumn
        dc1.Name = "dc1"
        dc1.HeaderText = "Fee Head"
        Datagridview1.Columns.Insert(0, dc1)

        Dim dc2 As New DataGridViewTextBoxColumn
        dc2.Name = "dc2"
        dc2.HeaderText = "Fee Dues"
        Datagridview1.Columns.Insert(1, dc2)

        Dim dc3 As New DataGridViewTextBoxColumn
        dc3.Name = "dc3"
        dc3.HeaderText = "S.Tax"
        Datagridview1.Columns.Insert(2, dc3)

        Dim dc4 As New DataGridViewTextBoxColumn
        dc4.Name = "dc4"
        dc4.HeaderText = "Ins. Dated"
        Datagridview1.Columns.Insert(3, dc4)

        Dim dc5 As New DataGridViewTextBoxColumn
        dc5.Name = "dc5"
        dc5.HeaderText = "Mode"
        Datagridview1.Columns.Insert(4, dc5)

        Dim dc6 As New DataGridViewTextBoxColumn
        dc6.Name = "dc6"
        dc6.HeaderText = "Category"
        Datagridview1.Columns.Insert(5, dc6)

        Dim dc7 As New DataGridViewTextBoxColumn
        dc7.Name = "dc7"
        dc7.HeaderText = "Ins Favour of"
        Datagridview1.Columns.Insert(6, dc7)

        Dim dc8 As New DataGridViewTextBoxColumn
        dc8.Name = "dc8"
        dc8.HeaderText = "Scholarship"
        Datagridview1.Columns.Insert(7, dc8)

        Dim dc9 As New DataGridViewTextBoxColumn
        dc9.Name = "dc9"
        dc9.HeaderText = "Schol Value"
        Datagridview1.Columns.Insert(8, dc9)


        ' Rows are cleared again and RowCount is set to zero, so the per-row increment below
        ' starts from an empty grid.
        Datagridview1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Datagridview1.Rows.Clear()
        Datagridview1.RowCount = 0
        Dim i1 As Short
        Dim j1 As Short
        If dtr.Rows.Count > 0 Then
            For i1 = 0 To (dtr.Rows.Count - 1)
                ' Adds exactly one grid row per table row before its cells are filled, which keeps
                ' Item(j1, i1) in range.
                Datagridview1.RowCount = Datagridview1.RowCount + 1
                For j1 = 0 To (dtr.Columns.Count - 1)
                    Datagridview1.Item(j1, i1).Value = dtr.Rows(i1)(j1).ToString
                Next
            Next
        Else
            MsgBox("No Data found.")
        End If

        Datagridview1.Refresh()
    End Sub

    ''' <summary>
    ''' Refills the plan list on every click from the first column of each row that sp_getfeeplans
    ''' returns. It repeats the same checks as Proceed.
    ''' </summary>
    Private Sub Cmbplan_Click(sender As Object, e As EventArgs) Handles Cmbplan.Click

        If Trim(t_study.Text) = "" Then
            MsgBox("Study centre can't be empty.")
        ElseIf Trim(t_program.Text) = "" Then
            MsgBox("Program code can't be empty.")
        Else

            ' This local td shadows the form-level field, so loading plans never sets the date
            ' that the scholarship and report buttons use.
            Dim td As String = ""
            If Trim(t_testdate.Text) <> "" Then
                Try
                    Dim dt As DateTime = DateTime.ParseExact(Trim(t_testdate.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                    td = dt.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("Date Conversion Error.")
                    Return
                End Try
            Else
                MsgBox("Test Date can't be empty.")
                Return
            End If
            ' The list is cleared before the query, so it stays empty when no plans come back.
            Cmbplan.Items.Clear()
            Dim dtr As New DataTable

            Dim param(2) As SqlParameter

            param(0) = New SqlParameter("@centre", SqlDbType.VarChar, 10)
            param(0).Direction = ParameterDirection.Input
            param(0).Value = t_study.Text

            param(1) = New SqlParameter("@program", SqlDbType.VarChar, 10)
            param(1).Direction = ParameterDirection.Input
            param(1).Value = t_program.Text

            param(2) = New SqlParameter("@testdate", SqlDbType.VarChar, 10)
            param(2).Direction = ParameterDirection.Input
            param(2).Value = td


            dtr = enrcheck("sp_getfeeplans", param)

            If dtr.Rows.Count = 0 Then
                MsgBox("No Data Available.")
            Else

                Dim i As Short
                For i = 0 To (dtr.Rows.Count - 1)
                    Cmbplan.Items.Add(dtr.Rows(i).Item(0).ToString)
                Next
            End If
        End If
    End Sub

    Private Sub Cmbplan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmbplan.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Applies a scholarship per fee head. TextBox2 holds the comma-separated heads, TextBox1 the
    ''' matching values, and TextBox3 the scholarship name.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Cmbplan.SelectedItem Is Nothing Then
            MsgBox("Feeplan can't be empty.")
            Return
        End If

        ' A trailing comma is added to each list, so the comma count equals the number of entries.
        ' For example, "A,B" becomes "A,B," with two commas.
        schol_head = TextBox2.Text + ","
        schol_per = TextBox1.Text + ","


        ' P or N is sent as @code. If neither radio button is checked, schol_type keeps whatever
        ' value it already had.
        If RadioButton1.Checked Then
            schol_type = "P"
        ElseIf RadioButton2.Checked Then
            schol_type = "N"
        End If

        ' The heads and values must contain the same number of comma-separated entries, so that
        ' MyArray(ij) and MyArray1(ij) pair up in the loop below.
        If Not (Len(schol_head) - Len(Replace(schol_head, ",", "")) = Len(schol_per) - Len(Replace(schol_per, ",", ""))) Then
            MsgBox("Fee heads and values not matching.")

        Else

            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim k As Integer = 0
            Dim r1 As Integer = 0
            r1 = Me.feecaldg.RowCount

            Dim eachrow As Integer = Len(Me.TextBox2.Text) - Len(Replace(Me.TextBox2.Text, ",", ""))

            Dim MyArray() As String = Me.TextBox2.Text.Split(",")
            Dim MyArray1() As String = Me.TextBox1.Text.Split(",")

            Dim ij As Short

            ' Calls sp_applyschol once for each head and value pair. Each call rebuilds the grid
            ' from its own result, so the grid ends up showing the table returned for the last
            ' pair.
            For ij = 0 To MyArray.Length - 1

                Me.feecaldg.DataSource = Nothing

                Dim dtr1 As New DataTable

                Dim param(7) As SqlParameter

                param(0) = New SqlParameter("@centre", SqlDbType.VarChar, 10)
                param(0).Direction = ParameterDirection.Input
                param(0).Value = Me.t_study.Text

                param(1) = New SqlParameter("@program", SqlDbType.VarChar, 10)
                param(1).Direction = ParameterDirection.Input
                param(1).Value = Me.t_program.Text

                param(2) = New SqlParameter("@testdate", SqlDbType.VarChar, 10)
                param(2).Direction = ParameterDirection.Input
                ' Uses the form-level td set by the last successful Proceed, not the current text
                ' in the date box.
                param(2).Value = td

                param(3) = New SqlParameter("@feeplan", SqlDbType.VarChar, 500)
                param(3).Direction = ParameterDirection.Input
                param(3).Value = Me.Cmbplan.SelectedItem.ToString

                param(4) = New SqlParameter("@scholname", SqlDbType.VarChar, 500)
                param(4).Direction = ParameterDirection.Input
                param(4).Value = Me.TextBox3.Text


                param(5) = New SqlParameter("@fh", SqlDbType.VarChar, 10)
                param(5).Direction = ParameterDirection.Input
                param(5).Value = MyArray(ij)

                param(6) = New SqlParameter("@sp", SqlDbType.VarChar, 10)
                param(6).Direction = ParameterDirection.Input
                param(6).Value = MyArray1(ij)


                param(7) = New SqlParameter("@code", SqlDbType.VarChar, 10)
                param(7).Direction = ParameterDirection.Input
                param(7).Value = schol_type

                dtr1 = enrcheck("sp_applyschol", param)

                If dtr1.Rows.Count = 0 Then
                    MsgBox("No Data Available.")
                Else
                    loadfdetails(feecaldg, dtr1)
                End If

            Next

        End If
    End Sub

    ''' <summary>
    ''' Shows the report inside Panel10. The selection comes from the current centre, program and
    ''' plan text and from the date stored by Proceed.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If CStr(td) = "" Then
            MsgBox("Test Date can't be empty.")
            Return
        End If
        ' Turns the stored yyyy-MM-dd text into comma-separated year, month and day, because the
        ' record selection formula builds the date with date(yyyy,MM,dd).
        Dim dat As String = DateTime.Parse(CStr(td)).ToString("yyyy,MM,dd")

        Try

            Dim cpr As New CrystalDecisions.Windows.Forms.CrystalReportViewer

            ' Collapses the entry and grid panels and disposes any earlier viewer before the new
            ' viewer fills Panel10.
            Me.Panel9.Height = 1
            Me.Panel8.Height = 1
            clearreport()
            Me.Panel10.Dock = DockStyle.Fill
            Me.Panel10.Controls.Add(cpr)
            cpr.Dock = DockStyle.Fill

            Dim rpt As New feecalcrpt
            ' Set the connection to run the report
            rpt.Refresh()
            ' Points the report's first data source at the connection values that the rest of the
            ' application supplies.
            rpt.DataSourceConnections.Item(0).SetConnection(IP, DB1, USER1, PASS1)

            ' Single quotes in the text are doubled, so a quote inside a centre, program or plan
            ' value stays part of the formula's string literal.
            rpt.RecordSelectionFormula = "{feecalc.centrecode}='" + Replace(t_study.Text, "'", "''") + "' and {feecalc.programcode}='" + Replace(t_program.Text, "'", "''") + "' and " + " {feecalc.testdate}= date (" + dat + ") and " + " {feecalc.plancode}='" + Replace(Cmbplan.Text.ToString, "'", "''") + "'"

            cpr.ReportSource = rpt
            cpr.Refresh()

            cpr.Show()

        Catch ex As Exception
            MsgBox("Report Error / Not Installed. Please Install correct verion of Crystral Report from http://downloads.example/CRpt/Creport_32.rar")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the controls into an array before clearing, because Clear removes them from the
    ''' collection that would otherwise be walked. With an empty panel the array has zero length and
    ''' nothing is disposed.
    ''' </summary>
    Private Sub clearreport()
        Dim old(Me.Panel10.Controls.Count - 1) As Control
        Me.Panel10.Controls.CopyTo(old, 0)
        Me.Panel10.Controls.Clear()
        For Each c As Control In old
            Dim v As CrystalDecisions.Windows.Forms.CrystalReportViewer = TryCast(c, CrystalDecisions.Windows.Forms.CrystalReportViewer)
            If v IsNot Nothing Then
                ' Takes the report source before detaching it from the viewer, so the report can
                ' be disposed after the viewer no longer refers to it.
                Dim src As IDisposable = TryCast(v.ReportSource, IDisposable)
                v.ReportSource = Nothing
                If src IsNot Nothing Then src.Dispose()
            End If
            ' Disposes every removed control, whether or not it is a viewer, since Clear only
            ' detaches them from the panel.
            c.Dispose()
        Next
    End Sub


End Class
