' Windows Forms scheduling screen whose choices cascade: loading fills cmbtdate with upcoming test
' dates, picking a date fills cmbtest with matching test centres, and btnp loads the status grid
' once both are chosen. The combo box texts are the only state passed between steps, so the order
' is date, then centre, then btnp. The class also declares two grids: dgstatus has per-class
' columns and a total, and board has room, capacity, per-class, allocated, remaining, preference
' and pattern columns. OpenConnection gives callers a SqlConnection built from CN3.
Partial Public Class schedules1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents cmbtest As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbtdate As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents dgstatus As DataGridView
    Friend WithEvents btnp As Button
    Friend WithEvents sessions As TextBox
    Friend WithEvents availroom As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnscheduleR As Button
    Friend WithEvents btnschedleN As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents column0 As DataGridViewTextBoxColumn
    Friend WithEvents Class5 As DataGridViewTextBoxColumn
    Friend WithEvents Class6 As DataGridViewTextBoxColumn
    Friend WithEvents Class7 As DataGridViewTextBoxColumn
    Friend WithEvents Class8 As DataGridViewTextBoxColumn
    Friend WithEvents Class9 As DataGridViewTextBoxColumn
    Friend WithEvents Class10 As DataGridViewTextBoxColumn
    Friend WithEvents Class11 As DataGridViewTextBoxColumn
    Friend WithEvents Class12 As DataGridViewTextBoxColumn
    Friend WithEvents class13 As DataGridViewTextBoxColumn
    Friend WithEvents total As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents board As DataGridView
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents btnsave As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Panel9 As Panel
    Friend WithEvents roomno As DataGridViewTextBoxColumn
    Friend WithEvents capacity As DataGridViewTextBoxColumn
    Friend WithEvents roomname As DataGridViewTextBoxColumn
    Friend WithEvents bclass5 As DataGridViewTextBoxColumn
    Friend WithEvents bclass6 As DataGridViewTextBoxColumn
    Friend WithEvents bclass7 As DataGridViewTextBoxColumn
    Friend WithEvents bclass8 As DataGridViewTextBoxColumn
    Friend WithEvents bclass9 As DataGridViewTextBoxColumn
    Friend WithEvents bclass10 As DataGridViewTextBoxColumn
    Friend WithEvents bclass11 As DataGridViewTextBoxColumn
    Friend WithEvents bclass12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents ballocated As DataGridViewTextBoxColumn
    Friend WithEvents bremain As DataGridViewTextBoxColumn
    Friend WithEvents preference As DataGridViewComboBoxColumn
    Friend WithEvents pattern As DataGridViewComboBoxColumn
    Friend WithEvents omr1 As DataGridViewTextBoxColumn
    Friend WithEvents omr2 As DataGridViewTextBoxColumn

    Private Sub schedules1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The filter testdate > getdate() compares against the database server's clock, so only
        ' dates after that moment are listed, earliest first, and DISTINCT lists each date once
        ' even when many registrations share it.
        LoadTableServer("Select distinct testdate from registration  where testdate>getdate() order by testdate asc", "registration1", cmbtdate)
    End Sub

    Private Sub cmbtdate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbtdate.SelectedIndexChanged
        ' The handler can run while the combo has no text; Convert.ToDateTime would throw a
        ' FormatException on an empty string, so that case is skipped.
        If cmbtdate.Text <> "" Then
            ' Lists each centre as "code:shortname" for centres under control centre DEFAULTRCCODE
            ' that have at least one registration on the chosen date. The date is rewritten as
            ' yyyy-MM-dd, so the query text does not depend on how the combo displays it.
            LoadTableServer("Select  testcentrecode+':'+shortname from registration.dbo.testcentres  where controlcentre='" & DEFAULTRCCODE & "' " & _
                        " and testcentrecode in (select distinct testcentrecode from registration where testdate='" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd") & "') " & _
                        " order by testcentrecode asc", "registration1", cmbtest)

        End If

    End Sub


    ''' <summary>
    ''' Each call makes a new connection from CN3, and the caller owns it and must close or dispose
    ''' it.
    ''' </summary>
    Public Function OpenConnection() As SqlClient.SqlConnection
        'create instance
        Dim c As New SqlClient.SqlConnection(CN3)

        'open connection
        Try
            ' If Open throws, the exception is swallowed, so the caller gets a closed connection
            ' and no error; check State before using it.
            c.Open()

        Catch ex As Exception

        End Try

        'return the connection
        Return c
    End Function
    Private Sub btnp_Click(sender As Object, e As EventArgs) Handles btnp.Click
        ' The status grid needs both a test date and a centre. Panel5 is shown only after
        ' loadstatusdg runs, so the panel never appears before a load has been attempted for the
        ' current selection.
        If cmbtdate.Text <> "" And cmbtest.Text <> "" Then
            Call loadstatusdg()
            Panel5.Visible = True
        End If
    End Sub


End Class
