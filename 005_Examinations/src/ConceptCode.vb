' Shows a Crystal report of concepts filtered by class, level, subject and a typed prefix. On load
' the class list c1 is filled from a stored procedure; picking a class fills the level list l1,
' and picking a level fills the subject list s1, each step first clearing the lists below it. The
' button and a subject pick both build a record selection formula from the current picks and the
' text box, point the shared report at the Examinations database on the server named in settings,
' and hand it to the viewer. Any error while loading the report shows one fixed message box.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class ConceptCode
    Inherits Window

    ''' <summary>
    ''' Single report instance shared by the button and subject handlers; each run re-applies its
    ''' connection and selection formula before showing it.
    ''' </summary>
    Dim report1 As New Concept
    Private Sub conceptcode1_Loaded(sender As Object, e As RoutedEventArgs) Handles conceptcode1.Loaded
        Dim sovereign1 As New DBClass.Sovereign
        Dim dt As New DataTable
        ' The first column of each returned row becomes one class entry.
        dt = sovereign1.getExamData("EE_getclass")

        Dim lp As Int16
        ' Cleared first so a repeated load does not duplicate entries.
        c1.Items.Clear()
        If dt.Rows.Count > 0 Then
            For lp = 0 To dt.Rows.Count - 1
                c1.Items.Add(dt.Rows(lp).Item(0).ToString)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Each of the three picks is optional; a clause is added only when its list has items and a
    ''' non-empty selection, so with no picks and no text the formula stays empty and the report is
    ''' not filtered.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click


        Dim filterstring As String = ""

        If c1.Items.Count > 0 And Not IsNothing(c1.SelectedValue) Then
            If Not c1.SelectedItem.ToString = "" Then
                ' Double quotes inside the value are doubled so they stay inside the quoted
                ' Crystal string literal.
                filterstring = filterstring + " {concepts.class} =  """ & Replace(c1.SelectedItem.ToString, """", """""") & """ AND "
            End If

        End If

        If l1.Items.Count > 0 And Not IsNothing(l1.SelectedValue) Then
            If Not l1.SelectedItem.ToString = "" Then
                filterstring = filterstring + " {concepts.levels} =  """ & Replace(l1.SelectedItem.ToString, """", """""") & """ AND "
            End If
        End If

        If s1.Items.Count > 0 And Not IsNothing(s1.SelectedValue) Then
            If Not s1.SelectedItem.ToString = "" Then
                filterstring = filterstring + " {concepts.subject} =  """ & Replace(s1.SelectedItem.ToString, """", """""") & """ AND "
            End If
        End If

        ' These steps strip the trailing " AND " left by the last clause, e.g. ` {concepts.class}
        ' =  "5" AND ` becomes `{concepts.class} =  "5" AND`, then loses D, N and A in turn and
        ' ends as `{concepts.class} =  "5"`. Each clause ends in a closing quote, which stops
        ' TrimEnd from removing letters of the value.
        filterstring = Trim(filterstring.ToString)
        filterstring = filterstring.TrimEnd(" "c)
        filterstring = Trim(filterstring.ToString)
        filterstring = filterstring.TrimEnd("D"c)
        filterstring = Trim(filterstring.ToString)
        filterstring = filterstring.TrimEnd("N"c)
        filterstring = Trim(filterstring.ToString)
        filterstring = filterstring.TrimEnd("A"c)
        filterstring = Trim(filterstring.ToString)
        filterstring = filterstring.TrimEnd(" "c)

        If Not Trim(TextBox1.Text) = "" Then
            ' With no list filter the text search stands alone; otherwise it is wrapped in
            ' parentheses so its OR does not bind across the preceding AND clauses.
            If filterstring = "" Then
                ' A row matches when either its topic or its code starts with the trimmed text.
                filterstring = filterstring + "  {concepts.topics} startswith """ & Replace(Trim(TextBox1.Text), """", """""") & """ OR  {concepts.codes} startswith """ & Replace(Trim(TextBox1.Text), """", """""") & """"
            Else
                filterstring = filterstring + " AND  ( {concepts.topics} startswith """ & Replace(Trim(TextBox1.Text), """", """""") & """ OR  {concepts.codes} startswith """ & Replace(Trim(TextBox1.Text), """", """""") & """)"
            End If
        End If


        Try
            ' Refreshed before the connection and formula are set so the viewer reads fresh data
            ' under the new filter.
            report1.Refresh()

            ' Only the first data source connection is retargeted, to the server from settings and
            ' the Examinations database.
            report1.DataSourceConnections.Item(0).SetConnection(My.Settings.ReportServer, "Examinations", "DB_USER", "DB_PASSWORD")

            report1.RecordSelectionFormula = filterstring
            CrystalReportViewer1.ReportSource = report1
            Me.CrystalReportViewer1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.CrystalReportViewer1.Show()
        Catch ex As Exception
            MsgBox("Error in retrieving concepts.")
        End Try
    End Sub

    ''' <summary>
    ''' First step of the cascade: a class pick clears both dependent lists and reloads the levels
    ''' for that class.
    ''' </summary>
    Private Sub c1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles c1.SelectionChanged

        Dim sovereign1 As New DBClass.Sovereign

        If c1.Items.Count > 0 Then
            If Not c1.SelectedItem.ToString = "" Then

                l1.Items.Clear()
                s1.Items.Clear()


                Dim dt_ As New DataTable
                Dim mycmd_ As New SqlCommand()
                ' One-element array holding the @class input parameter.
                Dim sqlparameter_() As SqlParameter = New SqlParameter(0) {}

                sqlparameter_(0) = New SqlParameter("@class", c1.SelectedItem.ToString)
                sqlparameter_(0).Direction = ParameterDirection.Input
                sqlparameter_(0).DbType = DbType.String


                ' The first column of each row from the levels procedure becomes one entry in l1.
                dt_ = sovereign1.getExamDataP("EE_getlevels", sqlparameter_)

                Dim lp1 As Int16
                If dt_.Rows.Count > 0 Then
                    For lp1 = 0 To dt_.Rows.Count - 1
                        l1.Items.Add(dt_.Rows(lp1).Item(0).ToString)


                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picking a subject refreshes the report at once, using the same formula building as the
    ''' button but reading all three picks directly.
    ''' </summary>
    Private Sub s1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles s1.SelectionChanged
        If s1.Items.Count > 0 Then
            If Not s1.SelectedItem.ToString = "" Then
                Dim dt As New DataTable
                Dim mycmd As New SqlCommand()
                Dim sqlparameter() As SqlParameter = New SqlParameter(2) {}

                sqlparameter(0) = New SqlParameter("@class", c1.SelectedItem.ToString)
                sqlparameter(0).Direction = ParameterDirection.Input
                sqlparameter(0).DbType = DbType.String
                sqlparameter(1) = New SqlParameter("@level", l1.SelectedItem.ToString)
                sqlparameter(1).Direction = ParameterDirection.Input
                sqlparameter(1).DbType = DbType.String

                sqlparameter(2) = New SqlParameter("@subject", s1.SelectedItem.ToString)
                sqlparameter(2).Direction = ParameterDirection.Input
                sqlparameter(2).DbType = DbType.String

                Dim filterstring As String = ""

                If Not c1.SelectedItem.ToString = "" Then
                    filterstring = filterstring + " {concepts.class} =  """ & Replace(c1.SelectedItem.ToString, """", """""") & """ AND "
                End If

                If Not l1.SelectedItem.ToString = "" Then
                    filterstring = filterstring + " {concepts.levels} =  """ & Replace(l1.SelectedItem.ToString, """", """""") & """ AND "
                End If


                If Not s1.SelectedItem.ToString = "" Then
                    filterstring = filterstring + " {concepts.subject} =  """ & Replace(s1.SelectedItem.ToString, """", """""") & """ AND "
                End If

                filterstring = Trim(filterstring.ToString)
                filterstring = filterstring.TrimEnd(" "c)
                filterstring = Trim(filterstring.ToString)
                filterstring = filterstring.TrimEnd("D"c)
                filterstring = Trim(filterstring.ToString)
                filterstring = filterstring.TrimEnd("N"c)
                filterstring = Trim(filterstring.ToString)
                filterstring = filterstring.TrimEnd("A"c)
                filterstring = Trim(filterstring.ToString)
                filterstring = filterstring.TrimEnd(" "c)

                ' Always joined with AND, since the subject clause above is present whenever this
                ' handler gets this far.
                If Not Trim(TextBox1.Text) = "" Then
                    filterstring = filterstring + " AND ( {concepts.topics} startswith """ & Replace(Trim(TextBox1.Text), """", """""") & """ OR  {concepts.codes} startswith """ & Replace(Trim(TextBox1.Text), """", """""") & """)"

                End If

                Try
                    report1.Refresh()

                    report1.DataSourceConnections.Item(0).SetConnection(My.Settings.ReportServer, "Examinations", "DB_USER", "DB_PASSWORD")
                    report1.RecordSelectionFormula = filterstring
                    CrystalReportViewer1.ReportSource = report1
                    Me.CrystalReportViewer1.Refresh()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Me.CrystalReportViewer1.Show()
                Catch ex As Exception
                    MsgBox("Error in retrieving concepts.")
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Second step of the cascade: a level pick reloads the subjects for the current class and
    ''' level.
    ''' </summary>
    Private Sub l1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles l1.SelectionChanged
        Dim sovereign1 As New DBClass.Sovereign
        If l1.Items.Count > 0 Then
            If Not l1.SelectedItem.ToString = "" Then

                ' Only the subject list is cleared here; the class and level lists keep their
                ' contents.
                s1.Items.Clear()


                Dim dt As New DataTable
                Dim mycmd As New SqlCommand()
                ' Two-element array for the @class and @level parameters, taken from the current
                ' class and level picks.
                Dim sqlparameter() As SqlParameter = New SqlParameter(1) {}

                sqlparameter(0) = New SqlParameter("@class", c1.SelectedItem.ToString)
                sqlparameter(0).Direction = ParameterDirection.Input
                sqlparameter(0).DbType = DbType.String
                sqlparameter(1) = New SqlParameter("@level", l1.SelectedItem.ToString)
                sqlparameter(1).Direction = ParameterDirection.Input
                sqlparameter(1).DbType = DbType.String

                ' The first column of each row from the subjects procedure becomes one entry in
                ' s1.
                dt = sovereign1.getExamDataP("EE_getsubjects", sqlparameter)

                Dim lp1 As Int16
                If dt.Rows.Count > 0 Then
                    For lp1 = 0 To dt.Rows.Count - 1
                        s1.Items.Add(dt.Rows(lp1).Item(0).ToString)


                    Next

                End If
            End If
        End If

    End Sub


    Private Sub conceptcode1_Loaded_1(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    End Sub
End Class
