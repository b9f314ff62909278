Imports System.Data.SqlClient
Imports System.Data.OleDb

''' <summary>
''' The registration state that Quick, editregnew and the other registration screens share while
''' one registration is made, and the helpers that load a combo box or read one value from the
''' server (sovereign through SqlClient) or the client copy (conClient, OLE DB).
''' </summary>
Module QuickMod
    ' Programme, registration centre, test centre, study centre codes; test date and its
    ' dd/MM/yyyy text; sequence, caution deposit, amount, test fee, plan and test type.
    Public pc, rc, tcc, scc As Object
    Public td As Date
    Public td1 As Object
    Public sq, cd, ac, tf, plan, testtype As Object
    Public SID, CRC, REMARK, strno, bno, tps, cc, ErrorNUM, filetoprint As Object
    Public dob As Date
    Public foundsid As Boolean
    ' True while a registration number is being taken from schedules.sequence.
    Public BSYREG As Boolean

    ''' <summary>Fills a combo box (or a list box) with the first column of a query on the server.</summary>
    Sub LoadTableServer(ByVal sqlst As String, ByVal tn As String, ByVal combo As Object)
        LoadTableServermulti(sqlst, tn, combo, 1)
    End Sub

    ''' <summary>Fills a combo box with the first n columns of each row, joined by commas.</summary>
    Sub LoadTableServermulti(ByVal sqlst As String, ByVal tn As String, ByVal combo As Object, ByVal n As Integer)
        Dim t As DataTable = ServerTable(sqlst, tn)
        combo.Items.Clear()
        For Each r As DataRow In t.Rows
            Dim parts As New List(Of String)
            For i = 0 To Math.Min(n, t.Columns.Count) - 1
                parts.Add(r(i).ToString)
            Next
            combo.Items.Add(String.Join(",", parts))
        Next
    End Sub

    ''' <summary>The first value of a query on the server, or "" when it returns no row.</summary>
    Function AssignTableServer(ByVal sqlst As String, ByVal tn As String) As Object
        Dim t As DataTable = ServerTable(sqlst, tn)
        If t.Rows.Count = 0 OrElse t.Columns.Count = 0 OrElse IsDBNull(t.Rows(0)(0)) Then Return ""
        Return t.Rows(0)(0)
    End Function

    Sub LoadTableClient(ByVal sqlst As String, ByVal tn As String, ByVal combo As Object)
        Dim t As DataTable = ClientTable(sqlst, tn)
        combo.Items.Clear()
        For Each r As DataRow In t.Rows
            combo.Items.Add(r(0).ToString)
        Next
    End Sub

    Function AssignTableClient(ByVal sqlst As String, ByVal tn As String) As Object
        Dim t As DataTable = ClientTable(sqlst, tn)
        If t.Rows.Count = 0 OrElse IsDBNull(t.Rows(0)(0)) Then Return ""
        Return t.Rows(0)(0)
    End Function

    Private Function ServerTable(ByVal sqlst As String, ByVal tn As String) As DataTable
        Dim t As New DataTable(tn)
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim da As New SqlDataAdapter(sqlst, cn)
            da.Fill(t)
        End Using
        Return t
    End Function

    Private Function ClientTable(ByVal sqlst As String, ByVal tn As String) As DataTable
        Dim t As New DataTable(tn)
        Using cn As New OleDbConnection(OleDbConnectionString("sovereign"))
            Dim da As New OleDbDataAdapter(sqlst, cn)
            da.Fill(t)
        End Using
        Return t
    End Function

    ''' <summary>
    ''' Whether tab page n (1-based) of the registration screen is filled: every enabled combo box
    ''' and text box on it holds a value. Otherwise the user is told and False comes back.
    ''' </summary>
    Function checkingtabs(ByVal n As Integer) As Boolean
        For Each c As Control In Quick.TabControl1.TabPages(n - 1).Controls
            If (TypeOf c Is ComboBox OrElse TypeOf c Is TextBox) AndAlso c.Enabled AndAlso c.Visible AndAlso Trim(c.Text) = "" Then
                MsgBox("Please fill all the details of this page.")
                c.Focus()
                Return False
            End If
        Next
        Return True
    End Function
End Module
