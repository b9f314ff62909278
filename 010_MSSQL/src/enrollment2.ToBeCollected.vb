' Decides whether the current enrollment's fee plan can be collected and returns a numeric code
' for the caller to act on. It reads the plan's collection rule from fn_tobecollected1, using the
' plan code in Label2. It then checks the amounts in atb, ac and ab against fixed tolerances. For
' the APPROVAL rule it also reads the latest fee_approval status for the enrollment in Label1. It
' returns 0, 1 or 2, or -999 when a connection fails or the rule is not recognised.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary
Imports mshtml
Imports System.Drawing.Printing
Imports System.IO.StringReader

Partial Public Class enrollment2
    Inherits System.Windows.Forms.Form

    Private Function check_tobecollected(ByVal fpc As Object) As String
        ' -999 stays as the result if either connection cannot be opened or the rule matches no
        ' case.
        Dim strs2 As Object = -999
        Dim CN3 As SqlConnection = New SqlConnection(m1.CN3)
        Try
            CN3.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return strs2
        End Try


        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        da = New SqlDataAdapter("SELECT * FROM fn_tobecollected1(@feeplancode)", CN3)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@feeplancode", Me.Label2.Text)
        da.Fill(dt)
        CN3.Close()



        Dim tc As Object = ""


        ' Only the first column of the last row is kept, and with no rows tc stays empty, which
        ' gives 0 below.
        For Each r As DataRow In dt.Rows

            tc = r.Item(0)

        Next

        Select Case UCase(Trim(tc))
            Case ""
                strs2 = 0
            Case "YES"

                ' This passes when atb and ac differ by at most 50 either way and ab is between
                ' -10 and 10. For example, atb 1000, ac 960 and ab 8 give 0, while ab 12 gives 1.
                If Val(atb.Text) - Val(ac.Text) <= 50 And Val(atb.Text) - Val(ac.Text) >= -50 And Val(ab.Text) <= 10 And Val(ab.Text) >= -10 Then

                    strs2 = 0
                Else
                    strs2 = 1

                End If
            Case "OPTIONAL"
                strs2 = 0
            Case "APPROVAL"
                Dim CN4 As SqlConnection = New SqlConnection(m1.CN3)
                Try
                    CN4.Open()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    Return strs2
                End Try

                Dim dt1 As New DataTable
                Dim da1 As New SqlDataAdapter
                da1 = New SqlDataAdapter("SELECT top 1 approvalstatus FROM fee_approval where eno in (select regno from enrollments where enrollmentno=@enrollmentno ) and feeplancode=@feeplancode order by approvedon desc", CN4)
                da1.SelectCommand.CommandType = CommandType.Text
                da1.SelectCommand.Parameters.AddWithValue("@enrollmentno", Me.Label1.Text)
                da1.SelectCommand.Parameters.AddWithValue("@feeplancode", Me.Label2.Text)
                da1.Fill(dt1)
                CN4.Close()


                ' With no approval record, the amount check is stricter on ab: at most 5, with no
                ' lower bound.
                If dt1.Rows.Count = 0 Then
                    If (Val(ac.Text) - Val(atb.Text) <= 50 And Val(atb.Text) - Val(ac.Text) <= 50) And Val(ab.Text) <= 5 Then
                        strs2 = 0
                    Else
                        strs2 = 1
                    End If
                Else


                    Dim tc1 As Object = 99


                    For Each r As DataRow In dt1.Rows

                        tc1 = r.Item(0)

                    Next

                    ' Status 1 passes outright and 0 gives 2. Status 2 repeats the amount check
                    ' but gives 2 rather than 1 when it fails.
                    Select Case tc1
                        Case 1
                            strs2 = 0
                        Case 2
                            If (Val(ac.Text) - Val(atb.Text) <= 50 And Val(atb.Text) - Val(ac.Text) <= 50) And Val(ab.Text) <= 5 Then
                                strs2 = 0
                            Else
                                strs2 = 2
                            End If
                        Case 0
                            strs2 = 2
                        Case 99
                            If (Val(ac.Text) - Val(atb.Text) <= 50 And Val(atb.Text) - Val(ac.Text) <= 50) And Val(ab.Text) <= 5 Then
                                strs2 = 0
                            Else
                                strs2 = 1

                            End If

                    End Select
                End If
            ' Any other rule leaves the result at -999.
            Case Else

        End Select
        Return strs2
    End Function
End Class
