' Finalises an enrollment's unreceipted payments by giving each account category its own receipt
' number. It also provides helpers for quoting SQL text, totalling a grid column and classifying a
' fee plan's collection status. generatebill first derives a fiscal-year code. For each distinct
' category it then reads and advances a counter row in receiptschedule and stamps the resulting
' number onto the matching payments. Each query's rows are read from dsMaster2 right after the
' tempsql call that issued it. check_tobecollected instead opens its own SQL Server connections
' with parameterised queries and maps the returned status to a numeric code.
Imports System
Imports System.Linq
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal; a Nothing value
    ''' becomes an empty string through Convert.ToString.
    ''' </summary>
    Private Function sqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub generatebill()
        Dim fsem As Object = 0
        Dim pbsem As Object = 0
        Dim pbsem1 As Object = 0

        ' Years run April to March. Str adds a leading space, so Mid(...,4) keeps the last two
        ' digits: February 2024 gives "23"&"24" → 2324, and May 2024 gives "24"&"25" → 2425.
        If Month(Today) <= 3 Then
            fsem = Val(Mid(Str(Year(Now) - 1), 4) + Mid(Str(Year(Now)), 4))
        Else
            fsem = Val(Mid(Str(Year(Now)), 4) + Mid(Str(Year(Now) + 1), 4))
        End If
        pbsem = fsem.ToString

        ' When eback is True, the year code comes from backl.backD instead of today, so receipts
        ' are numbered in that date's year.
        If eback = True Then
            If Month(backl.backD) <= 3 Then
                pbsem1 = Val(Mid(Str(Year(backl.backD) - 1), 4) + Mid(Str(Year(backl.backD)), 4))
            Else
                pbsem1 = Val(Mid(Str(Year(backl.backD)), 4) + Mid(Str(Year(backl.backD) + 1), 4))
            End If
            pbsem = pbsem1.ToString
        Else
            pbsem = fsem.ToString
        End If

        ' The UQ count only picks the numbering format; the branch below then numbers every
        ' unreceipted payment of the enrollment, whether UQ or not.
        tempsql("Select count(*) from payments  where enrollmentno='" & sqlText(eno) & "' and  isnull(receiptno,'') = ''  and accountname like '%UQ%'", "pays")

        Dim rnos
        If dsMaster2.Tables(0).Rows(0)(0) > 0 Then
            rnos = ""
            tempsql("Select * from payments where enrollmentno='" & sqlText(eno) & "' and (receiptno = '' or receiptno is null)", "pays")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                EDITENO = False
                ' feeheadsdg's items serve as the list of distinct categories that the loop walks
                ' through.
                LoadTableServer("select distinct accountcat from payments where enrollmentno='" & sqlText(eno) & "' and (receiptno = '' or receiptno is null)", "pays", feeheadsdg)

                For ccc As Integer = 0 To feeheadsdg.Items.Count - 1
                    tempsql("Select * from receiptschedule where centrecode='" & sqlText(cc.Text) & "' and accategory='" & sqlText(feeheadsdg.Items(ccc)) & "' and fyend='" & pbsem & "'", "recs")
                    If dsMaster2.Tables(0).Rows.Count > 0 Then
                        ' The next sequence is the schedule row's fourth column plus one, padded
                        ' by prefixing "0000" and keeping the last four characters: a stored 41
                        ' gives "000042" → "0042", producing centre/UQ/category/2425/B0042.
                        rnos = cc.Text & "/UQ/" & feeheadsdg.Items(ccc) & "/" & pbsem & "/B" & Mid("0000" & Trim(Str(Val(dsMaster2.Tables(0).Rows(0)(3)) + 1)), Len("0000" & Trim(Str(Val(dsMaster2.Tables(0).Rows(0)(3)) + 1))) - 3)
                        ' Writes the advanced counter back so the next bill for this centre,
                        ' category and year gets the following number; it must run after the
                        ' select that supplied the old value.
                        tempsql("update receiptschedule set receiptseq=" & Val(dsMaster2.Tables(0).Rows(0)(3)) + 1 & " where centrecode='" & sqlText(cc.Text) & "' and accategory='" & sqlText(feeheadsdg.Items(ccc)) & "' and fyend='" & pbsem & "'", "recs")
                    Else
                        ' First receipt for this centre, category and year: a counter row starting
                        ' at 1 is created, matching the B0001 suffix below.
                        tempsql("insert into receiptschedule values('" & sqlText(cc.Text) & "','" & sqlText(feeheadsdg.Items(ccc)) & "','" & pbsem & "',1)", "recs")
                        rnos = cc.Text & "/UQ/" & feeheadsdg.Items(ccc) & "/" & pbsem & "/B0001"
                    End If
                    ' Stamps the number only on still-unreceipted payments of this category, so
                    ' they share one receipt number and later runs skip them.
                    tempsql("Update payments set receiptno='" & sqlText(rnos) & "' where enrollmentno='" & sqlText(eno) & "' and (receiptno = '' or receiptno is null) and accountcat='" & sqlText(feeheadsdg.Items(ccc)) & "'", "pays")
                Next
            End If
            MsgBox("Finalised (UQ).")
        Else
            rnos = ""
            ' Same flow as the UQ branch, except the receipt number has no /UQ/ segment.
            tempsql("Select * from payments where enrollmentno='" & sqlText(eno) & "' and isnull(receiptno,'')=''", "pays")
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                EDITENO = False
                LoadTableServer("select distinct accountcat from payments where enrollmentno='" & sqlText(eno) & "' and isnull(receiptno,'') = '' ", "pays", feeheadsdg)

                For ccc As Integer = 0 To feeheadsdg.Items.Count - 1
                    tempsql("Select * from receiptschedule where centrecode='" & sqlText(cc.Text) & "' and accategory='" & sqlText(feeheadsdg.Items(ccc)) & "' and fyend='" & pbsem & "'", "recs")
                    If dsMaster2.Tables(0).Rows.Count > 0 Then
                        rnos = cc.Text & "/" & feeheadsdg.Items(ccc) & "/" & pbsem & "/B" & Mid("0000" & Trim(Str(Val(dsMaster2.Tables(0).Rows(0)(3)) + 1)), Len("0000" & Trim(Str(Val(dsMaster2.Tables(0).Rows(0)(3)) + 1))) - 3)
                        tempsql("update receiptschedule set receiptseq=" & Val(dsMaster2.Tables(0).Rows(0)(3)) + 1 & " where centrecode='" & sqlText(cc.Text) & "' and accategory='" & sqlText(feeheadsdg.Items(ccc)) & "' and fyend='" & pbsem & "'", "recs")
                        If Trim(rnos) <> "" Then tempsql("Update payments set receiptno='" & sqlText(rnos) & "' where enrollmentno='" & sqlText(eno) & "' and isnull(receiptno,'') = ''  and accountcat='" & sqlText(feeheadsdg.Items(ccc)) & "'", "pays")
                    Else
                        tempsql("insert into receiptschedule values('" & sqlText(cc.Text) & "','" & sqlText(feeheadsdg.Items(ccc)) & "','" & pbsem & "',1)", "recs")
                        rnos = cc.Text & "/" & feeheadsdg.Items(ccc) & "/" & pbsem & "/B0001"
                        If Trim(rnos) <> "" Then tempsql("Update payments set receiptno='" & sqlText(rnos) & "' where enrollmentno='" & sqlText(eno) & "' and isnull(receiptno,'') = ''  and accountcat='" & sqlText(feeheadsdg.Items(ccc)) & "'", "pays")
                    End If
                Next
            End If
            MsgBox("Finalised.")
        End If
    End Sub
    ''' <summary>
    ''' Adds Val of each cell in column col, so blank or non-numeric cells count as zero; the Double
    ''' total is converted to Integer on return.
    ''' </summary>
    Private Function findsum(ByVal dg As DataGridView, ByVal col As Integer) As Integer
        Dim rwcount As Object = 0
        Dim fsum As Object = 0
        For rwcount = 0 To dg.Rows.Count - 1
            fsum = fsum + Val(dg.Item(col, rwcount).Value)
        Next
        Return fsum
    End Function
    ''' <summary>
    ''' Returns a numeric code as a string: -999 on connection failure or an unrecognised status, 9
    ''' for no status, 8 for YES, 7 for OPTIONAL, and for APPROVAL a code taken from the latest
    ''' fee_approval row.
    ''' </summary>
    Private Function check_tobecollected(ByVal fpc As Object) As String
        Dim ret As Object = -999
        Dim x As New SqlConnection(CN3)
        Try : x.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.") : Return ret
        End Try
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        da = New SqlDataAdapter("SELECT * FROM fn_tobecollected1(@code)", x)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@code", Label7.Text)
        da.Fill(dt)
        x.Close()
        Dim status As Object = ""
        ' If several rows come back, only the last row's first column is kept.
        For Each dtc As DataRow In dt.Rows
            status = dtc(0)
        Next
        Select Case UCase(Trim(status))
            Case ""
                ret = 9
            Case "YES"
                ret = 8
            Case "OPTIONAL"
                ret = 7
            Case "APPROVAL"
                Dim y As New SqlConnection(CN3)
                Try : y.Open()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.") : Return ret
                End Try
                Dim dt1 As New DataTable
                Dim da1 As New SqlDataAdapter
                ' The newest approval for the enrollment's regno and the given fee plan code
                ' decides the result.
                da1 = New SqlDataAdapter("SELECT top 1 approvalstatus FROM fee_approval where eno in (select regno from enrollments where enrollmentno=@eno ) and feeplancode=@fpc order by approvedon desc", y)
                da1.SelectCommand.CommandType = CommandType.Text
                da1.SelectCommand.Parameters.AddWithValue("@eno", If(eno, ""))
                da1.SelectCommand.Parameters.AddWithValue("@fpc", If(fpc, ""))
                da1.Fill(dt1)
                y.Close()
                If dt1.Rows.Count = 0 Then
                    ret = 8
                Else
                    Dim res As Object = 99
                    For Each dtd As DataRow In dt1.Rows
                        res = dtd(0)
                    Next
                    ' Approval status 1 maps to 7, 2 to 8 and 0 to 6; no row or a value of 99
                    ' gives 8, and any other value leaves -999.
                    If res = 1 Then
                        ret = 7
                    ElseIf res = 2 Then
                        ret = 8
                    ElseIf res = 0 Then
                        ret = 6
                    ElseIf res = 99 Then
                        ret = 8
                    End If
                End If
            Case Else
        End Select

        Return ret
    End Function
End Class
