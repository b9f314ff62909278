Imports System.Data.SqlClient
Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a four-row status grid for the chosen test date and centre. Row 0 is loaded from the
    ''' stored procedure. Rows 1 and 2 are zeroed. Row 3 is row 0 minus rows 1 and 2, column by
    ''' column.
    ''' </summary>
    Private Sub loadstatusdg()
        Panel5.Visible = False
        Dim c As Short
        ' Designing datagrid ....
        dgstatus.Rows.Clear()
        dgstatus.Rows.Add(3)
        dgstatus(0, 0).Value = "Registered"
        dgstatus(0, 1).Value = "Hidden"
        dgstatus(0, 2).Value = "Allocated"
        dgstatus(0, 3).Value = "Remaining"
        dgstatus.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        dgstatus.ColumnHeadersDefaultCellStyle.BackColor = Color.Maroon
        dgstatus.RowHeadersDefaultCellStyle.BackColor = Color.Maroon
        ' The loop stops at Columns.Count - 2 so that c + 1 reaches the last column. Column 0
        ' holds the row labels, so the zeroed counts start at column 1.
        For c = 0 To dgstatus.Columns.Count - 2 Step 1
            dgstatus.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgstatus(c + 1, 0).Value = 0
            dgstatus(c + 1, 1).Value = 0
        Next


        ' The column keeps the font to paint with, so it is not disposed here.
        Dim fnt As New Font(dgstatus.DefaultCellStyle.Font.FontFamily, 8, FontStyle.Bold)
        dgstatus.Columns(0).DefaultCellStyle.Font = fnt

        '=================Loading data=========================
        Dim ds As New DataTable
        Dim cmd As New SqlCommand("sp_pickstudents")
        Dim da As Object
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Clear()

        Dim paramdate As New SqlParameter("@testdate", System.Data.SqlDbType.NVarChar, 10)
        paramdate.Direction = ParameterDirection.Input
        ' The date is sent as a yyyy-MM-dd string in an NVarChar(10), not as a date type.
        ' Convert.ToDateTime throws if the combo text is not a date, and that happens before any
        ' connection is opened.
        paramdate.Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")

        cmd.Parameters.Add(paramdate)
        Dim paramtestcentre As New SqlParameter("@testcentre", System.Data.SqlDbType.NVarChar, 10)
        paramtestcentre.Direction = ParameterDirection.Input
        ' Only the first three characters of the centre selection are sent, so the text must be at
        ' least three characters long.
        paramtestcentre.Value = cmbtest.Text.Substring(0, 3)
        cmd.Parameters.Add(paramtestcentre)

        Dim paramflag As New SqlParameter("@flag", System.Data.SqlDbType.NVarChar, 1)
        paramflag.Direction = ParameterDirection.Input
        paramflag.Value = "1"
        cmd.Parameters.Add(paramflag)
        ' da is declared Object, so the Fill call below is late-bound.
        da = New SqlDataAdapter(cmd)
        cmd.Connection = OpenConnection()
        ' A failed Fill is not rethrown. Instead it becomes a one-row table whose single "desc"
        ' column holds the exception text.
        Try
            da.Fill(ds)
        Catch ex As Exception
            ds.Columns.Add("desc", Type.GetType("System.String"))
            ds.Rows.Add("Error " & ex.ToString)
        End Try
        ' The connection is closed through newreg whether Fill succeeded or not.
        newreg.CloseConnection(cmd.Connection)
        If ds.Rows.Count > 0 Then
            For c = 0 To ds.Rows.Count - 1
                ' Item(2) is a two-digit code, and codes "05" through "13" map to grid columns 1
                ' through 9. Item(3) goes into row 0, so a result row with code "08" and value 14
                ' puts "14" in column 4.
                If ds.Rows(c).Item(2).ToString = "05" Then
                    dgstatus(1, 0).Value = ds.Rows(c).Item(3).ToString
                ElseIf ds.Rows(c).Item(2).ToString = "06" Then
                    dgstatus(2, 0).Value = ds.Rows(c).Item(3).ToString
                ElseIf ds.Rows(c).Item(2).ToString = "07" Then
                    dgstatus(3, 0).Value = ds.Rows(c).Item(3).ToString
                ElseIf ds.Rows(c).Item(2).ToString = "08" Then
                    dgstatus(4, 0).Value = ds.Rows(c).Item(3).ToString
                ElseIf ds.Rows(c).Item(2).ToString = "09" Then
                    dgstatus(5, 0).Value = ds.Rows(c).Item(3).ToString
                ElseIf ds.Rows(c).Item(2).ToString = "10" Then
                    dgstatus(6, 0).Value = ds.Rows(c).Item(3).ToString
                ElseIf ds.Rows(c).Item(2).ToString = "11" Then
                    dgstatus(7, 0).Value = ds.Rows(c).Item(3).ToString
                ElseIf ds.Rows(c).Item(2).ToString = "12" Then
                    dgstatus(8, 0).Value = ds.Rows(c).Item(3).ToString
                ElseIf ds.Rows(c).Item(2).ToString = "13" Then
                    dgstatus(9, 0).Value = ds.Rows(c).Item(3).ToString
                Else
                    dgstatus(c + 1, 0).Value = 0
                End If
            Next
            ' The cells hold strings from ToString, and late-bound + on Object converts them to
            ' numbers. The sum is written to column 10.
            Dim total As Object = 0
            For c = 1 To dgstatus.Columns.Count - 1
                total = total + dgstatus(c, 0).Value
            Next
            dgstatus(10, 0).Value = total
        Else
            ' data not available
            MsgBox("No data to load in status")
            Exit Sub
        End If

        ' data is Retrieved proceed 
        Panel5.Visible = True
        '====================================================


        Dim countregistered As Object = 0
        If countregistered > 0 Then btnscheduleR.Visible = True Else btnscheduleR.Visible = False
        ' the totals and remainings
        For c = 1 To dgstatus.Columns.Count - 1
            dgstatus(c, 2).Value = 0
            dgstatus(c, 3).Value = Val(dgstatus(c, 0).Value) - (Val(dgstatus(c, 1).Value) + Val(dgstatus(c, 2).Value))
        Next
        ' The Hidden row is still used in the subtraction above even though it is not shown.
        dgstatus.Rows(1).Visible = False

    End Sub

    Private Sub btnschedleN_Click(sender As Object, e As EventArgs) Handles btnschedleN.Click

    End Sub

    ''' <summary>
    ''' Shows the panel again without reloading any data.
    ''' </summary>
    Private Sub btnscheduleR_Click(sender As Object, e As EventArgs) Handles btnscheduleR.Click
        Panel5.Visible = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Val(Trim(...)) returns 0 for non-numeric text, so that text is rejected here along with
        ' zero and negative values.
        If Val(Trim(sessions.Text)) <= 0 Then
            MsgBox("Invalid sessions")
            Exit Sub
        End If
        ' The room count must be from 1 to 100 before the board is rebuilt.
        If Val(Trim(availroom.Text)) <= 0 Or Val(Trim(availroom.Text)) > 100 Then
            MsgBox("Invalid number of rooms")
            Exit Sub
        End If
        board.Rows.Clear()
        Dim c As Object
        ' There is one board row per room, numbered from 1, so "3" rooms gives rows numbered 1, 2
        ' and 3.
        For c = 0 To Val(Trim(availroom.Text)) - 1 Step 1
            board.Rows.Add(1)
            board(0, c).Value = c + 1
        Next
        board.AllowUserToAddRows = False
        board.AllowUserToDeleteRows = False
        board.AllowUserToOrderColumns = False
        board.RowHeadersVisible = False
        ' Column 0 and columns 12, 13 and 15 are read-only, and all other columns stay editable.
        board.Columns(0).ReadOnly = True
        board.Columns(12).ReadOnly = True
        board.Columns(13).ReadOnly = True
        board.Columns(15).ReadOnly = True

    End Sub
End Class
