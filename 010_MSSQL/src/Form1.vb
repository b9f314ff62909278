Imports System.Data.SqlClient

''' <summary>
''' The main window of the admissions program, opened by LoginForm1: its menu opens the screens
''' (each item's Tag names the screen; "CrReports:N" opens the report screen for report N,
''' "controltables:N" Control Tables on its table N: 2 fee heads, 3 fee plans, 4 exam schedules), its
''' status line shows the user (regby, "empcode-name") and the installation's registration
''' centre, its PrintDialog1 is shared by the hall-ticket prints, and it gives each registration
''' its student id (SID) in studentid.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each top As ToolStripMenuItem In MenuStrip1.Items
            For Each item As ToolStripItem In top.DropDownItems
                AddHandler item.Click, AddressOf MenuItem_Click
                ' A screen that is not built into this program yet (README) stays greyed.
                item.Enabled = My.Forms.GetType().GetProperty(CStr(item.Tag).Split(":"c)(0)) IsNot Nothing
            Next
        Next
    End Sub

    Private Sub MenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target() As String = CStr(CType(sender, ToolStripItem).Tag).Split(":"c)
        If target.Length > 1 Then
            If target(0) = "controltables" Then TABLENO = CInt(target(1)) Else CrRepEntry = CInt(target(1))
            ' The screen sets itself up for CrRepEntry (TABLENO) in its Load: each item opens a new one.
            My.Forms.GetType().GetProperty(target(0)).SetValue(My.Forms, Nothing, Nothing)
        End If
        Dim screen As Form = CType(My.Forms.GetType().GetProperty(target(0)).GetValue(My.Forms, Nothing), Form)
        Try
            screen.Show()
        Catch ex As ObjectDisposedException When screen.IsDisposed
            ' A screen that refuses the user closes itself in its Load: Form1 stays.
            Return
        End Try
        screen.BringToFront()
    End Sub

    ''' <summary>Enrollment Reports opens reports on its registrations list, report 5.</summary>
    Private Sub mnuReportsEnrollmentReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReportsEnrollmentReports.Click
        REPORTNO = 5
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        LoginForm1.Close()
    End Sub

    Private Shared Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim cmd As New SqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Gives a registration a new student id: the next number after studentid's numeric ids, whose
    ''' row takes the candidate's details from the registration, and the registration's sid points
    ''' at it.
    ''' </summary>
    Public Sub assignsid(ByVal regno As String)
        Dim last As Object = Execute("select max(cast(studid as decimal(20,0))) from studentid where studid not like '%[^0-9]%'")
        Dim sid As String = CStr(If(IsDBNull(last) OrElse last Is Nothing, 0, Val(last)) + 1)
        Execute("insert into studentid (studid, candidatename, dateofbirth, sex, candidatemobile, candidatemailid) " & _
                "select @p0, candidatename, dateofbirth, sex, candidatemobile, candidatemailid from registration where regno=@p1", sid, regno)
        copysid(regno, sid)
    End Sub

    ''' <summary>The same for the offline and university registrations.</summary>
    Public Sub assignsid1(ByVal regno As String)
        assignsid(regno)
    End Sub

    ''' <summary>Points a registration at an existing student id.</summary>
    Public Sub copysid(ByVal regno As String, ByVal sid As String)
        Execute("update registration set sid=@p0 where regno=@p1", sid, regno)
    End Sub

    Public Sub copysid1(ByVal regno As String, ByVal sid As String)
        copysid(regno, sid)
    End Sub

    ''' <summary>Gives a student id to every registration of this centre that has none.</summary>
    Public Sub sidche()
        Dim t As New DataTable
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim da As New SqlDataAdapter("select regno from registration where (sid is null or sid='') and regcentre=@rc", cn)
            da.SelectCommand.Parameters.AddWithValue("@rc", DEFAULTRCCODE)
            da.Fill(t)
        End Using
        For Each r As DataRow In t.Rows
            assignsid(r(0).ToString)
        Next
    End Sub
End Class
