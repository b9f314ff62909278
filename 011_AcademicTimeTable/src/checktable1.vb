Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Outlook

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class checktable1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handlers elsewhere in the partial class can attach to the menu items
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents ProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudyCentresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubjectsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhaseNamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhasePlanCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchlotDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlotsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VenuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacultyBatchAssociationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' With no As clause, this field and those on the next line are Object and are used late-bound.
    ''' </summary>
    Private updatetablename
    Private sqlstring1, sqlstring2, sqlstring3, sqlstring4, sqlstring5, sqlstring6, keyfield1, sccodepresent
    ''' <summary>
    ''' Fields sharing a suffix form one group: a connection, an adapter, an optional command, a
    ''' dataset, a current row and an optional command builder.
    ''' </summary>
    Private conClient1 As SqlClient.SqlConnection
    Private daClient1 As SqlClient.SqlDataAdapter
    Private sqlClient1 As SqlClient.SqlCommand
    Private dsClient1 As DataSet
    Private dsrClient1 As DataRow
    Private cbc1 As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' clientsql2 assigns this group anew on every call.
    ''' </summary>
    Private conClient2 As SqlClient.SqlConnection
    Private daClient2 As SqlClient.SqlDataAdapter
    Private sqlClient2 As SqlClient.SqlCommand
    Private dsClient2 As DataSet
    Private dsrClient2 As DataRow
    Private cbc2 As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' clientsql3 assigns this group anew on every call.
    ''' </summary>
    Private conClient3 As SqlClient.SqlConnection
    Private daClient3 As SqlClient.SqlDataAdapter
    Private sqlClient3 As SqlClient.SqlCommand
    Private dsClient3 As DataSet
    Private dsrClient3 As DataRow
    Private cbc3 As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' editTable assigns this group, and daedit with cbsedit stays live so edits in the bound grid
    ''' can be saved later.
    ''' </summary>
    Private conedit As SqlClient.SqlConnection
    Private daedit As SqlClient.SqlDataAdapter
    Private dsedit As DataSet
    Private dsredit As DataRow
    Private cbsedit As SqlClient.SqlCommandBuilder
    Private conedit1 As SqlClient.SqlConnection
    Private daedit1 As SqlClient.SqlDataAdapter
    Private dsedit1 As DataSet
    Private dsredit1 As DataRow
    Private cbsedit1 As SqlClient.SqlCommandBuilder
    Private conedit2 As SqlClient.SqlConnection
    Private daedit2 As SqlClient.SqlDataAdapter
    Private dsedit2 As DataSet
    Private dsredit2 As DataRow
    Private cbsedit2 As SqlClient.SqlCommandBuilder
    Private conedit3 As SqlClient.SqlConnection
    Private daedit3 As SqlClient.SqlDataAdapter
    Private dsedit3 As DataSet
    Private dsredit3 As DataRow
    Private cbsedit3 As SqlClient.SqlCommandBuilder
    Private conedit4 As SqlClient.SqlConnection
    Private daedit4 As SqlClient.SqlDataAdapter
    Private dsedit4 As DataSet
    Private dsredit4 As DataRow
    Private cbsedit4 As SqlClient.SqlCommandBuilder
    Private conedit5 As SqlClient.SqlConnection
    Private daedit5 As SqlClient.SqlDataAdapter
    Private dsedit5 As DataSet
    Private dsredit5 As DataRow
    Private cbsedit5 As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' clientsql6 assigns this group anew on every call.
    ''' </summary>
    Private conClient6 As SqlClient.SqlConnection
    Private daClient6 As SqlClient.SqlDataAdapter
    Private sqlClient6 As SqlClient.SqlCommand
    Private dsClient6 As DataSet
    Private dsrClient6 As DataRow
    Private cbc6 As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Lists the first column of sqlst in the combo box cb; p holds the values of @p0, @p1...
    ''' </summary>
    Sub Loadcontrol(ByVal sqlst As Object, ByVal tn As Object, ByVal cb As Object, ByVal ParamArray p() As Object)
        Try
            Dim dt As New DataTable(CStr(tn))
            ' The adapter opens and closes the connection itself during Fill, so no explicit Open
            ' or Close is needed.
            Dim da As New SqlClient.SqlDataAdapter(CStr(sqlst), CStr(CON1))
            ' An empty ParamArray gives UBound of -1, so the loop is skipped; p = {"A", 5} binds
            ' @p0 = "A" and @p1 = 5, so the SQL must use those names.
            For i As Integer = 0 To UBound(p)
                da.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
            Next
            da.Fill(dt)
            ' cb is late-bound and only needs Items.Clear and Items.Add; the clear comes after a
            ' successful Fill, so a failed query leaves the old items in place.
            cb.Items.Clear()
            For Each r As DataRow In dt.Rows
                ' Only the first column of each row is listed, converted to text; other columns
                ' are ignored.
                cb.Items.Add(r(0).ToString)
            Next
        Catch ex As Exception
            ' Errors are only displayed, so the caller cannot tell a failed load from a query that
            ' returned no rows.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsClient2 with sqlst as table tn through daClient2, on the time-table views (CON1).
    ''' </summary>
    Sub clientsql2(ByVal sqlst, ByVal tn)
        Try
            ' A new connection replaces the previous one on each call; the adapter opens and
            ' closes it during Fill.
            conClient2 = New SqlClient.SqlConnection(CStr(CON1))
            daClient2 = New SqlClient.SqlDataAdapter(CStr(sqlst), conClient2)
            ' A fresh DataSet means tables from an earlier call do not linger; the result is read
            ' as dsClient2.Tables(tn).
            dsClient2 = New DataSet
            daClient2.Fill(dsClient2, tn)
        Catch ex As Exception
            ' If creating the connection or adapter throws, dsClient2 still holds the previous
            ' call's data; if Fill throws, it holds the new, empty DataSet.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsClient3 with sqlst (values p in @p0, @p1...) as table tn through daClient3, on the time-table views (CON1).
    ''' </summary>
    Sub clientsql3(ByVal sqlst As Object, ByVal tn As Object, ByVal ParamArray p() As Object)
        Try
            conClient3 = New SqlClient.SqlConnection(CStr(CON1))
            daClient3 = New SqlClient.SqlDataAdapter(CStr(sqlst), conClient3)
            ' Parameters are bound the same way as in Loadcontrol, as @p0, @p1 and so on, in
            ' order.
            For i As Integer = 0 To UBound(p)
                daClient3.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
            Next
            dsClient3 = New DataSet
            ' The result is read as dsClient3.Tables(tn); as in clientsql2, a failure in Fill
            ' leaves an empty DataSet.
            daClient3.Fill(dsClient3, tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsClient6 with sqlst as table tn through daClient6, on the time-table views (CON1).
    ''' </summary>
    Sub clientsql6(ByVal sqlst, ByVal tn)
        Try
            conClient6 = New SqlClient.SqlConnection(CStr(CON1))
            daClient6 = New SqlClient.SqlDataAdapter(CStr(sqlst), conClient6)
            dsClient6 = New DataSet
            ' The result is read as dsClient6.Tables(tn).
            daClient6.Fill(dsClient6, tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsedit with sqlst as table tn and shows it editable in dg; daedit saves the edits.
    ''' </summary>
    Sub editTable(ByVal sqlst, ByVal tn, ByVal dg)
        Try
            conedit = New SqlClient.SqlConnection(CStr(CON1))
            daedit = New SqlClient.SqlDataAdapter(CStr(sqlst), conedit)
            ' The command builder derives INSERT, UPDATE and DELETE commands from the select; that
            ' works only for a single-table query that returns a primary key or unique column.
            cbsedit = New SqlClient.SqlCommandBuilder(daedit)
            dsedit = New DataSet
            daedit.Fill(dsedit, tn)
            ' The grid is bound to the DataTable itself, so its edits change dsedit rows in
            ' memory, and nothing reaches the database until daedit.Update is called on this
            ' table.
            dg.DataSource = dsedit.Tables(tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsedit1 with sqlst as table tn and shows it editable in dg; daedit1 saves the edits.
    ''' </summary>
    Sub editTable1(ByVal sqlst, ByVal tn, ByVal dg)
        Try
            conedit1 = New SqlClient.SqlConnection(CStr(CON1))
            daedit1 = New SqlClient.SqlDataAdapter(CStr(sqlst), conedit1)
            ' Same pattern as editTable, with its own group of fields, so two grids can be edited
            ' and saved independently.
            cbsedit1 = New SqlClient.SqlCommandBuilder(daedit1)
            dsedit1 = New DataSet
            daedit1.Fill(dsedit1, tn)
            ' Edits stay in dsedit1 until daedit1.Update is called for table tn.
            dg.DataSource = dsedit1.Tables(tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsedit2 with sqlst as table tn and shows it editable in dg; daedit2 saves the edits.
    ''' </summary>
    Sub editTable2(ByVal sqlst, ByVal tn, ByVal dg)
        Try
            conedit2 = New SqlClient.SqlConnection(CStr(CON1))
            daedit2 = New SqlClient.SqlDataAdapter(CStr(sqlst), conedit2)
            cbsedit2 = New SqlClient.SqlCommandBuilder(daedit2)
            dsedit2 = New DataSet
            daedit2.Fill(dsedit2, tn)
            ' Edits stay in dsedit2 until daedit2.Update is called for table tn.
            dg.DataSource = dsedit2.Tables(tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsedit5 with sqlst as table tn and shows it editable in dg; daedit5 saves the edits.
    ''' </summary>
    Sub editTable5(ByVal sqlst, ByVal tn, ByVal dg)
        Try
            conedit5 = New SqlClient.SqlConnection(CStr(CON1))
            daedit5 = New SqlClient.SqlDataAdapter(CStr(sqlst), conedit5)
            cbsedit5 = New SqlClient.SqlCommandBuilder(daedit5)
            dsedit5 = New DataSet
            daedit5.Fill(dsedit5, tn)
            ' Edits stay in dsedit5 until daedit5.Update is called for table tn; calling
            ' editTable5 again discards unsaved edits by replacing the dataset.
            dg.DataSource = dsedit5.Tables(tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
