' Drives an enrollment lookup form backed by SQL Server stored procedures. Button4 reads the
' registration number typed in trno, fills summary text boxes and up to three validity-date radio
' buttons, and binds a status grid. Checking a date button loads centres into clcentres and stores
' that date in validtill. Leaving clcentres with one centre checked loads programs, and leaving
' clprograms with one program checked loads waiver heads, so each step depends on trno, validtill
' and the checked items of the earlier lists. Every query builds a parameterised command, fills a
' DataTable through OpenConnection, turns any exception into a one-column error row, and then
' passes the connection to newreg.CloseConnection.
Imports System.Data.SqlClient
Partial Public Class Enroll
    ''' <summary>
    ''' Connection string read from application settings; every query opens its own connection from
    ''' it.
    ''' </summary>
    Dim CN3 As String = My.Settings.sovereignConnectionString
    ''' <summary>
    ''' Creates a new connection on each call and tries to open it. If Open throws, the exception is
    ''' dropped and the unopened connection is still returned. SqlDataAdapter.Fill opens a closed
    ''' connection itself, so the failure then surfaces inside the caller's Try around Fill and
    ''' becomes an error row.
    ''' </summary>
    Public Function OpenConnection() As SqlConnection
        OpenConnection = New SqlConnection(CN3)
        Try
            OpenConnection.Open()
        Catch ex As Exception
        End Try
    End Function
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Runs two lookups for the number in trno: sp_readtestresult1 supplies one summary row for
        ' the text boxes and date buttons, and sp_readtestresult supplies the rows for dgstatus.
        Dim dt As New DataTable
        Dim sqlComm As SqlCommand = New SqlCommand("sp_readtestresult1")
        sqlComm.CommandType = CommandType.StoredProcedure
        sqlComm.Parameters.Clear()
        Dim prm = New SqlParameter("@regno", SqlDbType.NVarChar, 50)
        prm.Direction = ParameterDirection.Input
        ' Leading and trailing spaces are trimmed so that stray whitespace in the box does not
        ' change the value sent.
        prm.Value = Trim(trno.Text)
        sqlComm.Parameters.Add(prm)
        Dim da As Object = New SqlDataAdapter(sqlComm)
        sqlComm.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Catch result As Exception
            ' On failure the table gets a single desc column holding the error text. With only one
            ' column it fails the Columns.Count > 7 test below, so the form fields keep their
            ' previous values.
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & result.ToString())
        End Try
        newreg.CloseConnection(sqlComm.Connection)
        ' Only the first row is read. Columns 0 to 4 go to text boxes and columns 5 to 7 are
        ' dates, so at least eight columns are needed before Item(7) is touched.
        If dt.Rows.Count > 0 And dt.Columns.Count > 7 Then
            tname.Text = dt.Rows(0).Item(0).ToString
            tstatus.Text = dt.Rows(0).Item(1).ToString
            thostel.Text = dt.Rows(0).Item(2).ToString
            tcash.Text = dt.Rows(0).Item(3).ToString
            tremark.Text = dt.Rows(0).Item(4).ToString
            ' 1900-01-01 is treated as no date: the matching button is disabled and keeps its
            ' previous text. A real date is shown in dd MMM yyyy form, which the CheckedChanged
            ' handlers later parse back.
            If Convert.ToDateTime(dt.Rows(0).Item(5)).ToString("yyyy-MM-dd") <> "1900-01-01" Then
                rbvalid1.Text = Convert.ToDateTime(dt.Rows(0).Item(5)).ToString("dd MMM yyyy")
                rbvalid1.Enabled = True
            Else
                rbvalid1.Enabled = False
            End If
            If Convert.ToDateTime(dt.Rows(0).Item(6)).ToString("yyyy-MM-dd") <> "1900-01-01" Then
                rbvalid2.Text = Convert.ToDateTime(dt.Rows(0).Item(6)).ToString("dd MMM yyyy")
                rbvalid2.Enabled = True
            Else
                rbvalid2.Enabled = False
            End If
            If Convert.ToDateTime(dt.Rows(0).Item(7)).ToString("yyyy-MM-dd") <> "1900-01-01" Then
                rbvalid3.Text = Convert.ToDateTime(dt.Rows(0).Item(7)).ToString("dd MMM yyyy")
                rbvalid3.Enabled = True
            Else
                rbvalid3.Enabled = False
            End If
            ' Unchecking all three makes the user choose a date again. Each change from checked to
            ' unchecked raises CheckedChanged, whose handler clears clcentres without running a
            ' query.
            rbvalid1.Checked = False
            rbvalid2.Checked = False
            rbvalid3.Checked = False
        End If
        dt = New DataTable
        sqlComm = New SqlCommand("sp_readtestresult")
        sqlComm.CommandType = CommandType.StoredProcedure
        sqlComm.Parameters.Clear()
        prm = New SqlParameter("@regno", SqlDbType.NVarChar, 50)
        prm.Direction = ParameterDirection.Input
        prm.Value = Trim(trno.Text)
        sqlComm.Parameters.Add(prm)
        da = New SqlDataAdapter(sqlComm)
        sqlComm.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Catch result As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & result.ToString())
        End Try
        newreg.CloseConnection(sqlComm.Connection)
        ' An error row also passes this test, so the error text is shown in the grid.
        If dt.Rows.Count > 0 Then
            dgstatus.DataSource = dt
            ' Alignment is set only when the grid has at least three columns, so Columns(2) always
            ' exists.
            If dgstatus.Columns.Count > 2 Then
                dgstatus.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgstatus.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        End If
    End Sub
    Dim validtill = ""
    Private Sub rbvalid1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbvalid1.CheckedChanged
        ' Runs on both checking and unchecking. The list is cleared either way and refilled only
        ' when the button is checked and its Text has been replaced by a date from Button4 rather
        ' than the placeholder validTill1.
        clcentres.Items.Clear()
        If rbvalid1.Checked = True And rbvalid1.Text <> "validTill1" Then
            Dim dt As New DataTable
            Dim sqlComm As SqlCommand = New SqlCommand("sp_getscholcentre")
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.Parameters.Clear()
            Dim prm = New SqlParameter("@regno", SqlDbType.NVarChar, 50)
            prm.Direction = ParameterDirection.Input
            prm.Value = Trim(trno.Text)
            sqlComm.Parameters.Add(prm)
            Dim prm1 = New SqlParameter("@dcentre", SqlDbType.VarChar, 10)
            prm1.Direction = ParameterDirection.Input
            ' DEFAULTRCCODE is assigned in Enroll_Load, so it holds a value by the time any date
            ' button can be checked.
            prm1.Value = DEFAULTRCCODE
            sqlComm.Parameters.Add(prm1)
            Dim prm2 = New SqlParameter("@validtill", SqlDbType.VarChar, 10)
            prm2.Direction = ParameterDirection.Input
            ' The displayed dd MMM yyyy text is parsed with the current culture and rewritten as
            ' yyyy-MM-dd. That form is always ten characters, which fits the VarChar(10)
            ' parameter.
            prm2.Value = Convert.ToDateTime(rbvalid1.Text).ToString("yyyy-MM-dd")
            sqlComm.Parameters.Add(prm2)
            validtill = Convert.ToDateTime(rbvalid1.Text).ToString("yyyy-MM-dd")
            Dim da As Object = New SqlDataAdapter(sqlComm)
            sqlComm.Connection = OpenConnection()
            Try
                da.Fill(dt)
            Catch result As Exception
                dt.Columns.Add("desc", Type.GetType("System.String"))
                dt.Rows.Add("Error " & result.ToString())
            End Try
            newreg.CloseConnection(sqlComm.Connection)
            clcentres.Items.Clear()
            ' Column 1 of each row becomes the item text, and the later handlers take the centre
            ' code from its first two characters. Requiring two columns keeps a one-column error
            ' row out of the list.
            If dt.Rows.Count > 0 And dt.Columns.Count > 1 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    clcentres.Items.Add(dt.Rows(i).Item(1).ToString)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the first date button, applied to the second validity date, with validTill2 as
    ''' its placeholder text.
    ''' </summary>
    Private Sub rbvalid2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbvalid2.CheckedChanged
        clcentres.Items.Clear()
        If rbvalid2.Checked = True And rbvalid2.Text <> "validTill2" Then
            Dim dt As New DataTable
            Dim sqlComm As SqlCommand = New SqlCommand("sp_getscholcentre")
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.Parameters.Clear()
            Dim prm = New SqlParameter("@regno", SqlDbType.NVarChar, 50)
            prm.Direction = ParameterDirection.Input
            prm.Value = Trim(trno.Text)
            sqlComm.Parameters.Add(prm)
            Dim prm1 = New SqlParameter("@dcentre", SqlDbType.VarChar, 10)
            prm1.Direction = ParameterDirection.Input
            prm1.Value = DEFAULTRCCODE
            sqlComm.Parameters.Add(prm1)
            Dim prm2 = New SqlParameter("@validtill", SqlDbType.VarChar, 10)
            prm2.Direction = ParameterDirection.Input
            prm2.Value = Convert.ToDateTime(rbvalid2.Text).ToString("yyyy-MM-dd")
            sqlComm.Parameters.Add(prm2)
            validtill = Convert.ToDateTime(rbvalid2.Text).ToString("yyyy-MM-dd")
            Dim da As Object = New SqlDataAdapter(sqlComm)
            sqlComm.Connection = OpenConnection()
            Try
                da.Fill(dt)
            Catch result As Exception
                dt.Columns.Add("desc", Type.GetType("System.String"))
                dt.Rows.Add("Error " & result.ToString())
            End Try
            newreg.CloseConnection(sqlComm.Connection)
            clcentres.Items.Clear()
            If dt.Rows.Count > 0 And dt.Columns.Count > 1 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    clcentres.Items.Add(dt.Rows(i).Item(1).ToString)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the first date button, applied to the third validity date, with validTill3 as
    ''' its placeholder text.
    ''' </summary>
    Private Sub rbvalid3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbvalid3.CheckedChanged
        clcentres.Items.Clear()
        If rbvalid3.Checked = True And rbvalid3.Text <> "validTill3" Then
            Dim dt As New DataTable
            Dim sqlComm As SqlCommand = New SqlCommand("sp_getscholcentre")
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.Parameters.Clear()
            Dim prm = New SqlParameter("@regno", SqlDbType.NVarChar, 50)
            prm.Direction = ParameterDirection.Input
            prm.Value = Trim(trno.Text)
            sqlComm.Parameters.Add(prm)
            Dim prm1 = New SqlParameter("@dcentre", SqlDbType.VarChar, 10)
            prm1.Direction = ParameterDirection.Input
            prm1.Value = DEFAULTRCCODE
            sqlComm.Parameters.Add(prm1)
            Dim prm2 = New SqlParameter("@validtill", SqlDbType.VarChar, 10)
            prm2.Direction = ParameterDirection.Input
            prm2.Value = Convert.ToDateTime(rbvalid3.Text).ToString("yyyy-MM-dd")
            sqlComm.Parameters.Add(prm2)
            validtill = Convert.ToDateTime(rbvalid3.Text).ToString("yyyy-MM-dd")
            Dim da As Object = New SqlDataAdapter(sqlComm)
            sqlComm.Connection = OpenConnection()
            Try
                da.Fill(dt)
            Catch result As Exception
                dt.Columns.Add("desc", Type.GetType("System.String"))
                dt.Rows.Add("Error " & result.ToString())
            End Try
            newreg.CloseConnection(sqlComm.Connection)
            clcentres.Items.Clear()
            If dt.Rows.Count > 0 And dt.Columns.Count > 1 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    clcentres.Items.Add(dt.Rows(i).Item(1).ToString)
                Next
            End If
        End If
    End Sub

    Private Sub clcentres_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles clcentres.LostFocus
        ' Exactly one centre must be checked. With none or several checked, a message is shown
        ' each time focus leaves the list and no programs are loaded.
        If clcentres.CheckedItems.Count <> 1 Then
            MsgBox("Select single centre to proceed.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable
        Dim sqlComm As SqlCommand = New SqlCommand("sp_getprograms")
        sqlComm.CommandType = CommandType.StoredProcedure
        sqlComm.Parameters.Clear()
        Dim prm = New SqlParameter("@regno", SqlDbType.NVarChar, 50)
        prm.Direction = ParameterDirection.Input
        prm.Value = Trim(trno.Text)
        sqlComm.Parameters.Add(prm)
        Dim prm2 = New SqlParameter("@validtill", SqlDbType.VarChar, 10)
        prm2.Direction = ParameterDirection.Input
        ' Sends the date stored by the last checked date button, so a date must be chosen before
        ' centres are picked.
        prm2.Value = validtill
        sqlComm.Parameters.Add(prm2)
        Dim prm1 = New SqlParameter("@centre", SqlDbType.VarChar, 10)
        prm1.Direction = ParameterDirection.Input
        ' The centre code is the first two characters of the checked item's text, which came from
        ' column 1 of sp_getscholcentre.
        prm1.Value = clcentres.CheckedItems(0).ToString.Substring(0, 2)
        sqlComm.Parameters.Add(prm1)
        Dim da As Object = New SqlDataAdapter(sqlComm)
        sqlComm.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Catch result As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & result.ToString())
        End Try
        newreg.CloseConnection(sqlComm.Connection)
        ' The list is rebuilt from column 0 of each row. On a query error, the error text becomes
        ' its only item.
        clprograms.Items.Clear()
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                clprograms.Items.Add(dt.Rows(i).Item(0).ToString)
            Next
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub clcentres_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clcentres.SelectedIndexChanged
        ' Changing the centre selection discards programs loaded for the previous centre, so they
        ' are not paired with the new one.
        clprograms.Items.Clear()
    End Sub

    Private Sub Enroll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DEFAULTRCCODE = "12"
    End Sub

    Private Sub clprograms_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles clprograms.LostFocus
        ' Mirrors the centre check: exactly one program must be checked before waiver heads are
        ' loaded.
        If clprograms.CheckedItems.Count <> 1 Then
            MsgBox("Select any one program.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable
        Dim sqlComm As SqlCommand = New SqlCommand("sp_getwaiverheads")
        sqlComm.CommandType = CommandType.StoredProcedure
        sqlComm.Parameters.Clear()
        Dim prm = New SqlParameter("@regno", SqlDbType.NVarChar, 50)
        prm.Direction = ParameterDirection.Input
        prm.Value = Trim(trno.Text)
        sqlComm.Parameters.Add(prm)
        Dim prm2 = New SqlParameter("@validtill", SqlDbType.VarChar, 10)
        prm2.Direction = ParameterDirection.Input
        prm2.Value = validtill
        sqlComm.Parameters.Add(prm2)
        Dim prm3 = New SqlParameter("@centre", SqlDbType.VarChar, 10)
        prm3.Direction = ParameterDirection.Input
        ' The centre is read again from clcentres, so that list must still have one checked item
        ' when focus leaves the program list.
        prm3.Value = clcentres.CheckedItems(0).ToString.Substring(0, 2)
        sqlComm.Parameters.Add(prm3)
        Dim prm1 = New SqlParameter("@program", SqlDbType.VarChar, 10)
        prm1.Direction = ParameterDirection.Input
        ' The program code is the first four characters of the checked program's text, which came
        ' from column 0 of sp_getprograms.
        prm1.Value = clprograms.CheckedItems(0).ToString.Substring(0, 4)
        sqlComm.Parameters.Add(prm1)
        Dim da As Object = New SqlDataAdapter(sqlComm)
        sqlComm.Connection = OpenConnection()
        Try
            da.Fill(dt)
        Catch result As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & result.ToString())
        End Try
        newreg.CloseConnection(sqlComm.Connection)
        ' Clearing the list first stops waiver heads from an earlier program from mixing with the
        ' new results, which come from column 0 of each row.
        clwaivers.Items.Clear()
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                clwaivers.Items.Add(dt.Rows(i).Item(0).ToString)
            Next
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub clprograms_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clprograms.SelectedIndexChanged
        ' Selecting a different program discards the waiver heads loaded for the previous one.
        clwaivers.Items.Clear()
    End Sub
End Class
