Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

' DBClass, the program's data access that the screens name (DBClass.Sovereign, DBClass.DBModule):
' stored procedures on the examinations database (getExamData), on exam15 (getSovereignEData, as
' fmodule.getsdata reads it) and on the timetable (getTimeTDataP), each returning the procedure's
' rows. The connections are the part's settings.
Namespace Global.DBClass

    Public Module DBModule
        ''' <summary>Runs a stored procedure with the given parameters and returns its rows.</summary>
        Public Function getdata(ByVal connection As String, ByVal sp_name As String, ByVal prm() As SqlParameter) As DataTable
            Dim dt As New DataTable
            Using cn As New SqlConnection(connection)
                Dim cmd As New SqlCommand(sp_name, cn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 200
                If prm IsNot Nothing Then cmd.Parameters.AddRange(prm)
                Try
                    Dim da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                Finally
                    ' The caller's parameters may be handed to another command later.
                    cmd.Parameters.Clear()
                End Try
            End Using
            Return dt
        End Function
    End Module

    Public Class Sovereign
        Public Function getExamData(ByVal sp_name As String) As DataTable
            Return getdata(Global.Examinations.My.Settings.EExaminations, sp_name, Nothing)
        End Function

        Public Function getExamDataP(ByVal sp_name As String, ByVal prm() As SqlParameter) As DataTable
            Return getdata(Global.Examinations.My.Settings.EExaminations, sp_name, prm)
        End Function

        Public Function getSovereignEData(ByVal sp_name As String) As DataTable
            Return getdata(Global.Examinations.My.Settings.Exam15, sp_name, Nothing)
        End Function

        Public Function getSovereignEDataP(ByVal sp_name As String, ByVal prm() As SqlParameter) As DataTable
            Return getdata(Global.Examinations.My.Settings.Exam15, sp_name, prm)
        End Function

        Public Function getTimeTDataP(ByVal sp_name As String, ByVal prm() As SqlParameter) As DataTable
            Return getdata(Global.Examinations.My.Settings.TimeTable, sp_name, prm)
        End Function
    End Class
End Namespace
