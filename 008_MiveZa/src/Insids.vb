' Shows, inside four thin Gainsboro border panels, the instrument ids for the enrollment number in
' current_eno. On load the borders are sized from Eform1's SplitContainer2 second panel, then
' loadinsids runs sp_getinstrumentids and binds the rows to the grid.
Imports System.Data
Imports System.Data.SqlClient
Public Class Insids

    Private Sub Insids_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ht, wd As Integer
        ht = Eform1.SplitContainer2.Panel2.Height

        wd = Eform1.SplitContainer2.Panel2.Width
        Dim bcolor, bordercolor As Color
        bcolor = Color.Gainsboro : bordercolor = Color.FromArgb(206, 0, 0)
        ' Panels 1 and 3 are 5-pixel vertical bars and panels 2 and 4 are 5-pixel horizontal bars;
        ' a 400x300 host panel gives 5x300 and 400x5.
        Panel1.Size = New System.Drawing.Size(5, ht) : Panel1.BackColor = bcolor
        Panel2.Size = New System.Drawing.Size(wd, 5) : Panel2.BackColor = bcolor
        Panel3.Size = New System.Drawing.Size(5, ht) : Panel3.BackColor = bcolor
        Panel4.Size = New System.Drawing.Size(wd, 5) : Panel4.BackColor = bcolor
        Panel5.BackColor = Color.FromArgb(255, 255, 255)
        Panel5.ForeColor = Color.FromArgb(0, 0, 0)
        loadinsids()
    End Sub
    Private Sub loadinsids()
        Dim sp(0) As SqlParameter
        sp(0) = New SqlParameter("@eno", SqlDbType.NVarChar, 1000)
        sp(0).Direction = ParameterDirection.Input
        sp(0).Value = current_eno
        Dim dt As New DataTable
        dt = enrcheck("sp_getinstrumentids", sp)
        If dt.Rows.Count > 0 Then
            ' When the first cell contains "Error", that text is shown instead of binding the
            ' grid.
            If InStr(dt.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt.Rows(0).Item(0).ToString)
            Else
                dgschol1.DataSource = dt
            End If
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
