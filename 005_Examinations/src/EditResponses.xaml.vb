' Lets a user look up response records in a WPF window. On load it fills the clcentres list from
' getcentres. On batch_button click it builds a parameter set from the selected centres, the two
' text boxes and the current user, passes it with "EE_getresponse" to getedatap, and shows the
' returned table in the grid.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO.Path
Imports System.Drawing.Bitmap
Imports System.Windows
Imports System.Windows.Threading

Public Class Editresponse
    Dim sqlConnectiont As New SqlConnection(CN3)
    Dim dt As DataTable
    Dim da As SqlDataAdapter
    Dim cbs As New SqlCommandBuilder
    Private editnow

    ''' <summary>
    ''' Clearing first keeps a repeated Loaded event from duplicating the entries; each item is the
    ''' first column of a row.
    ''' </summary>
    Private Sub Editresponse1_Loaded(sender As Object, e As RoutedEventArgs) Handles Editresponse1.Loaded
        Dim dttemp As New DataTable
        dttemp = getcentres()
        clcentres.Items.Clear()
        For i As Integer = 0 To dttemp.Rows.Count - 1
            Me.clcentres.Items.Add(dttemp.Rows(i)(0).ToString)
        Next
    End Sub

    Private Sub batch_button_Click(sender As Object, e As RoutedEventArgs) Handles batch_button.Click
        Dim centreselection As String = ""
        Dim fieldname As String = ""
        ' With nothing selected, the single default centre code is sent instead.
        If clcentres.SelectedItems.Count = 0 Then
            centreselection = defaultsccode
        Else
            centreselection = ""
            ' Only the first two characters of each item are kept, so "01 North" and "07 East"
            ' become "01,07" after the trailing comma is trimmed; an item shorter than two
            ' characters throws.
            For Each lbItem As String In clcentres.SelectedItems
                centreselection += lbItem.Substring(0, 2) & ","
            Next
            centreselection = centreselection.ToString.TrimEnd(","c)
            centreselection = centreselection
        End If
        Dim dt As New DataTable
        Dim sccommand As New SqlCommand
        Dim param(3) As SqlParameter
        param(0) = New SqlParameter("@centres", centreselection)
        param(0).Direction = ParameterDirection.Input
        param(0).DbType = DbType.String
        sccommand.Parameters.Add(param(0))
        ' An empty box sends DBNull, but whitespace-only text is trimmed to an empty string rather
        ' than null.
        If textbox2.Text <> "" Then
            param(1) = New SqlParameter("@qpc", Trim(textbox2.Text))
        Else
            param(1) = New SqlParameter("@qpc", DBNull.Value)
        End If
        param(1).Direction = ParameterDirection.Input
        param(1).DbType = DbType.String
        sccommand.Parameters.Add(param(1))
        If textbox1.Text <> "" Then
            param(2) = New SqlParameter("@eno", Trim(textbox1.Text))
        Else
            param(2) = New SqlParameter("@eno", DBNull.Value)
        End If
        param(2).Direction = ParameterDirection.Input
        param(2).DbType = DbType.String
        sccommand.Parameters.Add(param(2))
        ' Only the text before the first "-" is sent, so "abc - Admin" gives "abc".
        param(3) = New SqlParameter("@user", Trim(defaultuser.ToString.Split("-"c)(0)))
        param(3).Direction = ParameterDirection.Input
        param(3).DbType = DbType.String
        sccommand.Parameters.Add(param(3))
        dt = getedatap("EE_getresponse", sccommand)
        Me.datagridview1.ItemsSource = dt.DefaultView
        Me.label3.Text = dt.Rows.Count.ToString & " records found."
    End Sub

End Class
