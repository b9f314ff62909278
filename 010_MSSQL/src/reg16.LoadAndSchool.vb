' Loads school data from SQL Server into a registration form and manages placeholder text and
' focus zoom on its inputs. On load, the form sizes three split containers from the first screen's
' width and feeds the cities from loadschoolcity into the FTSch autocomplete list. loadschoolname
' runs sp_getschoolname for one city on a connection from newreg, which it opens before the fill
' and closes after.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.StringWriter
Imports Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class reg16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the rows of sp_getschoolname for scity. A failed fill is not thrown; it becomes a
    ''' table with one desc column holding the error text, so callers receive it as a data row.
    ''' </summary>
    Private Function loadschoolname(ByVal scity As Object) As System.Data.DataTable
        Dim dtt3 As New System.Data.DataTable
        Dim adp3 As Object
        Dim cmd As New SqlCommand("sp_getschoolname")
        cmd.CommandType = CommandType.StoredProcedure
        Dim paramscity = New SqlParameter("@scity", SqlDbType.NVarChar, 200)
        paramscity.Direction = ParameterDirection.Input
        paramscity.Value = scity
        cmd.Parameters.Clear()
        cmd.Parameters.Add(paramscity)
        adp3 = New SqlDataAdapter(cmd)
        ' The adapter uses the command's connection when Fill runs, so attaching it after the
        ' adapter is built still works.
        cmd.Connection = newreg.OpenConnection()
        Try
            adp3.Fill(dtt3)
        Catch ex As Exception
            dtt3.Columns.Add("desc", Type.GetType("System.String"))
            dtt3.Rows.Add("Error " + ex.ToString)
        End Try
        newreg.CloseConnection(cmd.Connection)
        Return dtt3
    End Function

    Private Sub reg16_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim screens1 = System.Windows.Forms.Screen.AllScreens
        ' A 1920-pixel-wide screen gives 1920 / 2 + 10 = 970 pixels for the left pane. The /
        ' operator yields a Double, which is rounded into the integer property.
        Me.SplitContainer1.SplitterDistance = (screens1(0).Bounds.Width / 2) + 10
        Me.SplitContainer1.SplitterWidth = 6
        Me.Panel5.Height = 165
        Me.swidth = screens1(0).Bounds.Width
        Me.SplitContainer2.SplitterDistance = (screens1(0).Bounds.Width / 2) + 10
        Me.SplitContainer2.SplitterWidth = 6
        Me.Panel6.Height = 140
        Me.SplitContainer3.SplitterDistance = (screens1(0).Bounds.Width / 2) + 10
        Me.SplitContainer3.SplitterWidth = 6
        Me.Panel7.Height = 114
        ' The counter is reset just above, so the block runs on each load and leaves the counter
        ' at 1.
        newreg.namelstcnt = 0
        If newreg.namelstcnt = 0 Then
            newreg.namelstcnt = 1
            Dim arrayDropboxData5 As New List(Of String)
            Dim autoComplete5 As New System.Windows.Forms.AutoCompleteStringCollection()
            arrayDropboxData5 = New List(Of String)()
            arrayDropboxData5.Clear()
            Dim dresult1 As New System.Data.DataTable
            dresult1 = loadschoolcity()
            If dresult1.Rows.Count > 0 Then
                Dim i44
                For i44 = 0 To dresult1.Rows.Count - 1
                    ' Only the first column of each city row becomes a suggestion.
                    arrayDropboxData5.Add(dresult1.Rows(i44).Item(0).ToString())
                Next
            End If
            autoComplete5.AddRange(arrayDropboxData5.ToArray())
            Me.FTSch.AutoCompleteCustomSource = autoComplete5
            Me.FTSch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
            Me.FTSch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        End If
    End Sub

    Private Sub spin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clearing the placeholder lets typing start on an empty box, and LostFocus puts it back
        ' if nothing was typed.
        If Me.spin.Text = "Pin to search" Then
            Me.spin.Text = ""
        End If
    End Sub

    Private Sub spin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.spin.Text = "" Then
            Me.spin.Text = "Pin to search"
        End If
    End Sub

    Private Sub Button2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Warns only while both fields still show their placeholder words.
        If Me.schid.Text = "School ID" And Me.sboard.Text = "Board" Then
            MsgBox("No School details found. If you are not able to find the school ID, atleast select the board to which the school is affiliated to.")
        Else
        End If
    End Sub

    Private Sub sname1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sname1.GotFocus
        If Me.sname1.Text = "First Name" Then
            Me.sname1.Text = ""
        End If
        ' A previously zoomed control with a non-empty name is passed to resize2 before GroupBox1
        ' takes its place and gets resize1.
        If IsNothing(Me.zoominobject) Then
            Me.zoominobject = Me.GroupBox1
        ElseIf Me.zoominobject.Name = "" Then
            Me.zoominobject = Me.GroupBox1
        Else
            Me.resize2(Me.zoominobject)
            Me.zoominobject = Me.GroupBox1
        End If
        Me.resize1(Me.zoominobject)
    End Sub

    Private Sub sname1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sname1.LostFocus
        If Me.sname1.Text = "" Then
            Me.sname1.Text = "First Name"
        End If
    End Sub

End Class
