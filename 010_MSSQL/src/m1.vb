' Holds process-wide connection strings, database settings and session values, plus helpers that
' run a SQL text and leave the result in module-level data sets. Each query helper opens one
' shared connection, builds a new adapter on it, empties the matching shared data set and fills it
' under the table name tn; callers then read the rows from that data set. A call therefore
' replaces whatever the previous call on the same data set left there, and helpers that share a
' data set overwrite each other. getprdata and getprdatap instead run stored procedures on CN3 and
' return their own DataTable. ClearAll blanks the input controls of a form.
Imports System.io
Imports System.Data.OleDb
Imports System.Data.SqlClient
Module m1
    Public mailmsg As String
    Public cccs As String
    ''' <summary>
    ''' These fields have no As clause, so they are typed Object and read from settings once, when
    ''' the module is first used. The strings with a Provider= prefix are the OLE DB form; the
    ''' SqlClient code in this module uses CN3, which has no prefix, since SqlConnection does not
    ''' accept a Provider keyword.
    ''' </summary>
    Public CN1 = "Provider=SQLNCLI;" & My.Settings.sovereignConnectionString
    Public CN2 = "Provider=SQLOLEDB;" & My.Settings.sovereignConnectionString
    Public CN3 = My.Settings.sovereignConnectionString
    Public CN4 = "Provider=SQLOLEDB;" & My.Settings.sovereignConnectionString
    ''' <summary>
    ''' Host, database, user and password for the "sovereign" database, taken from the same settings
    ''' that build the connection strings.
    ''' </summary>
    Public Ip = My.Settings.SqlServerHost
    Public Db = "sovereign"
    Public Usr = My.Settings.SqlServerUser
    Public Pas = My.Settings.SqlServerPassword
    Public lev As String

    ''' <summary>
    ''' Second set of credentials for "coachingdb", using the same host, user and password as the
    ''' first set.
    ''' </summary>
    Public Ip1 = My.Settings.SqlServerHost
    Public Db1 = "coachingdb"
    Public Usr1 = My.Settings.SqlServerUser
    Public Pas1 = My.Settings.SqlServerPassword
    Public usr2 = My.Settings.SqlServerUser
    Public pas2 = My.Settings.SqlServerPassword


    Public CN5 = My.Settings.sovereignConnectionString

    Public regmode = False
    Public CN6 = "Provider=SQLOLEDB;" & My.Settings.sovereignConnectionString
    Public CN7 = My.Settings.sovereignConnectionString
    Public CN8 = "Provider=SQLOLEDB;" & My.Settings.TimeTableConnectionString
    Public CN9 = My.Settings.coachingdbConnectionString
    Public CN10 = My.Settings.TimeTableConnectionString
    Public CN11 = "Provider=SQLOLEDB;" & My.Settings.sovereignConnectionString
    Public CN12 = "Provider=SQLOLEDB;" & My.Settings.TimeTableConnectionString
    Public CN13 = "Provider=SQLOLEDB;" & My.Settings.coachingdbConnectionString
    Public CN14 = My.Settings.coachingdbConnectionString
    Public CN15 = My.Settings.masterConnectionString

    Public PASSCENTRES As String
    Public ROAMING As Boolean
    Public LOGGEDIN As String
    Public STAR As String
    Public dstate As String
    Public lcentres As String
    Public dcent1 As String
    Public applicablecentres As String
    Public fapplicablecentres As String
    Public applicableprograms As String
    Public eback As Boolean
    Public otpval As Integer
    Public oac As Integer
    Public newuser As String
    Public newpass As String

    ''' <summary>
    ''' Opens CN3 before the Try, so a failed Open throws straight to the caller. The Finally closes
    ''' the connection even when Fill throws, but that exception still reaches the caller.
    ''' </summary>
    Function getprdata(ByVal sp_name) As DataTable

        Dim cnn As New SqlClient.SqlConnection(CN3)
        cnn.Open()

        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        Dim cmd As New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cnn

        Try
            ' Replaces the adapter created above. Because the connection is already open, Fill
            ' leaves its state alone and the Finally closes it.
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        Finally
            cmd.Dispose()
            cnn.Close()
        End Try

        Return dt

    End Function

    ''' <summary>
    ''' Each SqlParameter in param is added to a new command, and that command is never cleared.
    ''' Pass new parameter objects on every call, because a parameter that already belongs to
    ''' another command's collection is rejected.
    ''' </summary>
    Function getprdatap(ByVal spname, ByRef param()) As DataTable

        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand(spname)
        cmd.CommandType = CommandType.StoredProcedure
        ' Allows the procedure up to 100 seconds before the command times out.
        cmd.CommandTimeout = 100

        Dim p As SqlClient.SqlParameter

        For Each p In param
            cmd.Parameters.Add(p)
        Next

        Dim adp = New SqlClient.SqlDataAdapter(cmd)
        Dim cnn = New SqlClient.SqlConnection(CN3)
        ' The Open is outside the Try, so a connection failure throws to the caller instead of
        ' producing the error row below.
        cnn.Open()
        cmd.Connection = cnn
        Try
            adp.Fill(dt)
        Catch ex As Exception
            ' When Fill fails, the method does not throw. It returns a one-column table "desc"
            ' with a single row "Error ..." in place of the data, so callers must check for that
            ' column before reading results.
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try
        newreg.CloseConnection(cmd.Connection)

        Return dt

    End Function

    ''' <summary>
    ''' Clear removes the rows and Reset also removes the tables and relations, so after Fill the
    ''' data set holds only table tn. For example, calling with "t1" and then with "t2" leaves
    ''' dsMstse with "t2" alone.
    ''' </summary>
    Sub tempmstse(ByVal sqlst, ByVal tn)
        Try
            connectMstse()
            daMstse = New SqlClient.SqlDataAdapter(sqlst, conMstse)
            dsMstse.Clear()
            dsMstse.Reset()
            daMstse.Fill(dsMstse, tn)
            DisconnectMstse()
        Catch ex As Exception
            ' The text appended to the message identifies which helper raised the error. The error
            ' is not rethrown.
            MsgBox(ex.Message + "LF-MSTSE 1.0")
        End Try
    End Sub

    Sub tempexam(ByVal sqlst, ByVal tn)
        Try
            connectEXAM()
            damaster500 = New SqlClient.SqlDataAdapter(sqlst, conmaster500)
            dsMaster500.Clear()
            dsMaster500.Reset()
            damaster500.Fill(dsMaster500, tn)
            Disconnectexam()
        Catch ex As Exception
            MsgBox(ex.Message + "LF500.0")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same connection, adapter and data set as temppub5, so a call to either one replaces
    ''' the other's result in dsMaster5.
    ''' </summary>
    Sub temppub(ByVal sqlst, ByVal tn)
        Try
            connectMaster5Database()
            daMaster5 = New SqlClient.SqlDataAdapter(sqlst, conMaster5)
            dsMaster5.Clear()
            dsMaster5.Reset()
            daMaster5.Fill(dsMaster5, tn)
            DisconnectMaster5Database()
        Catch ex As Exception
            MsgBox(ex.Message + "LF5.0")
        End Try
    End Sub

    Sub temppub14(ByVal sqlst, ByVal tn)
        Try
            connectMasterDatabase14()
            daMaster14 = New SqlClient.SqlDataAdapter(sqlst, conMaster14)
            dsMaster14.Clear()
            dsMaster14.Reset()
            daMaster14.Fill(dsMaster14, tn)
            DisconnectMasterDatabase14()
        Catch ex As Exception
            MsgBox(ex.Message + "LF14.0")
        End Try
    End Sub

    ''' <summary>
    ''' This helper and temppub10, temppub13 and temppub12 fill through OleDb adapters, so their
    ''' connections must be the OLE DB kind.
    ''' </summary>
    Sub temppub15(ByVal sqlst, ByVal tn)
        Try
            connectMaster15Database()
            daMaster15 = New OleDb.OleDbDataAdapter(sqlst, conMaster15)
            dsMaster15.Clear()
            dsMaster15.Reset()
            daMaster15.Fill(dsMaster15, tn)
            DisconnectMaster15Database()
        Catch ex As Exception
            MsgBox(ex.Message + "LF15.0")
        End Try
    End Sub
    Sub temppub10(ByVal sqlst, ByVal tn)
        Try
            connectMaster10Database()
            daMaster10 = New OleDb.OleDbDataAdapter(sqlst, conMaster10)
            dsMaster10.Clear()
            dsMaster10.Reset()
            daMaster10.Fill(dsMaster10, tn)
            DisconnectMaster10Database()
        Catch ex As Exception
            MsgBox(ex.Message + "LF pub 10.0 ")
        End Try
    End Sub

    Sub temppub13(ByVal sqlst, ByVal tn)
        Try
            connectMasterDatabase13()
            daMaster13 = New OleDb.OleDbDataAdapter(sqlst, conMaster13)
            dsMaster13.Clear()
            dsMaster13.Reset()
            daMaster13.Fill(dsMaster13, tn)
            DisconnectMasterDatabase13()
        Catch ex As Exception
            MsgBox(ex.Message + "LF13.0")
        End Try
    End Sub
    Sub temppub12(ByVal sqlst, ByVal tn)
        Try
            connectMasterDatabase12()
            daMaster12 = New OleDb.OleDbDataAdapter(sqlst, conMaster12)
            dsMaster12.Clear()
            dsMaster12.Reset()
            daMaster12.Fill(dsMaster12, tn)
            DisconnectMasterDatabase12()
        Catch ex As Exception
            MsgBox(ex.Message + "LF12.0")
        End Try
    End Sub
    Sub temppub11(ByVal sqlst, ByVal tn)
        Try
            connectMasterDatabase11()
            daMaster11 = New SqlClient.SqlDataAdapter(sqlst, conMaster11)
            dsMaster11.Clear()
            dsMaster11.Reset()
            daMaster11.Fill(dsMaster11, tn)
            DisconnectMasterDatabase11()
        Catch ex As Exception
            MsgBox(ex.Message + "LF11.0")
        End Try
    End Sub
    Sub temppub8(ByVal sqlst, ByVal tn)
        Try
            connectMaster8Database()
            daMaster8 = New SqlClient.SqlDataAdapter(sqlst, conMaster8)
            dsMaster8.Clear()
            dsMaster8.Reset()
            daMaster8.Fill(dsMaster8, tn)
            DisconnectMaster8Database()
        Catch ex As Exception
            ' The "LF1.0" tag is also used by mastersql1, so this message alone does not tell the
            ' two apart.
            MsgBox(ex.Message + "LF1.0")
        End Try
    End Sub
    ''' <summary>
    ''' Shares conMaster9, daMaster9 and dsMaster9 with temppub1, so the two overwrite each other's
    ''' result.
    ''' </summary>
    Sub temppub9(ByVal sqlst, ByVal tn)
        Try
            connectMaster9Database()
            daMaster9 = New SqlClient.SqlDataAdapter(sqlst, conMaster9)
            dsMaster9.Clear()
            dsMaster9.Reset()
            daMaster9.Fill(dsMaster9, tn)
            DisconnectMaster9Database()
        Catch ex As Exception
            MsgBox(ex.Message + "LF1.9")
        End Try
    End Sub
    Sub temppub7(ByVal sqlst, ByVal tn)
        Try
            connectMaster7Database()
            daMaster7 = New SqlClient.SqlDataAdapter(sqlst, conMaster7)
            dsMaster7.Clear()
            dsMaster7.Reset()
            daMaster7.Fill(dsMaster7, tn)
            DisconnectMaster7Database()
        Catch ex As Exception
            MsgBox(ex.Message + "LF1.7")
        End Try
    End Sub
    Sub temppub5(ByVal sqlst, ByVal tn)
        Try
            connectMaster5Database()
            daMaster5 = New SqlClient.SqlDataAdapter(sqlst, conMaster5)
            dsMaster5.Clear()
            dsMaster5.Reset()
            daMaster5.Fill(dsMaster5, tn)
            DisconnectMaster5Database()
        Catch ex As Exception
            MsgBox(ex.Message + "LF1.5")
        End Try
    End Sub
    Sub temppub1(ByVal sqlst, ByVal tn)
        Try
            connectMaster9Database()
            daMaster9 = New SqlClient.SqlDataAdapter(sqlst, conMaster9)
            dsMaster9.Clear()
            dsMaster9.Reset()
            daMaster9.Fill(dsMaster9, tn)
            DisconnectMaster9Database()
        Catch ex As Exception
            MsgBox(ex.Message + "LF2.0")
        End Try
    End Sub
    ''' <summary>
    ''' The catch shows the error and does not rethrow, so the data set is left empty or still
    ''' holding the previous result.
    ''' </summary>
    Sub tempsql50(ByVal sqlst, ByVal tn)
        Try
            connectMasterDatabase50()
            daMaster50 = New SqlClient.SqlDataAdapter(sqlst, conMaster50)
            dsMaster50.Clear()
            dsMaster50.Reset()
            daMaster50.Fill(dsMaster50, tn)
            DisconnectMasterDatabase50()
        Catch ex As Exception
            MsgBox(ex.Message + "LF50.0")
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as tempsql50, but on the number-51 connection, adapter and data
    ''' set.
    ''' </summary>
    Sub tempsql51(ByVal sqlst, ByVal tn)
        Try
            connectMasterDatabase51()
            daMaster51 = New SqlClient.SqlDataAdapter(sqlst, conMaster51)
            dsMaster51.Clear()
            dsMaster51.Reset()
            daMaster51.Fill(dsMaster51, tn)
            DisconnectMasterDatabase51()
        Catch ex As Exception
            MsgBox(ex.Message + "LF51.0")
        End Try
    End Sub

    ''' <summary>
    ''' The empty Catch shows nothing, so a failed query leaves dsMaster2 without table tn and gives
    ''' no other sign. This helper closes conMaster2 directly instead of calling a disconnect
    ''' routine.
    ''' </summary>
    Sub tempsql1(ByVal sqlst, ByVal tn)
        Try
            connectMaster2Database()
            daMaster2 = New SqlClient.SqlDataAdapter(sqlst, conMaster2)
            dsMaster2.Clear()
            dsMaster2.Reset()
            daMaster2.Fill(dsMaster2, tn)
            conMaster2.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>prm, where given, holds the values of sqlst's parameters by name.</summary>
    Sub tempsql(ByVal sqlst, ByVal tn, Optional ByVal prm = Nothing)
        Try
            connectMaster2Database()
            daMaster2 = New SqlClient.SqlDataAdapter(sqlst, conMaster2)
            ' Parameters are attached to the select command before Fill, so placeholders in sqlst
            ' are bound by value. For example, "select * from t where id=@id" with prm {"@id": 5}
            ' runs with @id = 5.
            If prm IsNot Nothing Then AddParams(daMaster2.SelectCommand, prm)
            dsMaster2.Clear()
            dsMaster2.Reset()
            ' Unlike tempsql1, this helper does not close conMaster2 after the fill.
            daMaster2.Fill(dsMaster2, tn)
        Catch ex As Exception
            MsgBox(ex.Message + "LF2.2")
        End Try
    End Sub
    ''' <summary>Gives cmd each value of prm as the parameter of its name.</summary>
    Sub AddParams(ByVal cmd As SqlClient.SqlCommand, ByVal prm As Dictionary(Of String, Object))
        ' AddWithValue takes each parameter's type from the runtime type of its value. A value of
        ' Nothing counts as not supplied, so use DBNull.Value to send SQL NULL.
        For Each p In prm
            cmd.Parameters.AddWithValue(p.Key, p.Value)
        Next
    End Sub

    ''' <summary>
    ''' No disconnect follows the fill, so conMaster1 stays as the connect routine left it.
    ''' mastersql16, mastersql15 and mastersql7 work the same way.
    ''' </summary>
    Sub mastersql1(ByVal sqlst, ByVal tn)
        Try
            connectMaster1Database()
            daMaster1 = New OleDb.OleDbDataAdapter(sqlst, conMaster1)
            dsMaster1.Clear()
            dsMaster1.Reset()
            daMaster1.Fill(dsMaster1, tn)
        Catch ex As Exception
            MsgBox(ex.Message + "LF1.0")
        End Try
    End Sub
    Sub mastersql6(ByVal sqlst, ByVal tn)
        Try
            connectMaster6Database()
            daMaster6 = New OleDb.OleDbDataAdapter(sqlst, conMaster6)
            dsMaster6.Clear()
            dsMaster6.Reset()
            daMaster6.Fill(dsMaster6, tn)
            DisconnectMaster6Database()
        Catch ex As Exception
            MsgBox(ex.Message + "LF1.06")
        End Try
    End Sub

    Sub mastersql16(ByVal sqlst, ByVal tn)
        Try
            connectMaster16Database()
            daMaster16 = New OleDb.OleDbDataAdapter(sqlst, conMaster16)
            dsMaster16.Clear()
            dsMaster16.Reset()
            daMaster16.Fill(dsMaster16, tn)
        Catch ex As Exception
            MsgBox(ex.Message + "LF16.1")
        End Try
    End Sub
    Sub mastersql15(ByVal sqlst, ByVal tn)
        Try
            connectMaster15Database()
            daMaster15 = New OleDb.OleDbDataAdapter(sqlst, conMaster15)
            dsMaster15.Clear()
            dsMaster15.Reset()
            daMaster15.Fill(dsMaster15, tn)
        Catch ex As Exception
            MsgBox(ex.Message + "LF15.1")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same number-7 connection, adapter and data set as temppub7, but leaves the
    ''' connection open afterwards.
    ''' </summary>
    Sub mastersql7(ByVal sqlst, ByVal tn)
        Try
            connectMaster7Database()
            daMaster7 = New SqlClient.SqlDataAdapter(sqlst, conMaster7)
            dsMaster7.Clear()
            dsMaster7.Reset()
            daMaster7.Fill(dsMaster7, tn)
        Catch ex As Exception
            MsgBox(ex.Message + "LF1.1")
        End Try
    End Sub

    Sub mastersql(ByVal sqlst, ByVal tn)
        Try
            connectMasterDatabase()


            ' The command is kept in the module field sqlMaster as well as in the adapter, so it
            ' remains reachable after the call.
            sqlMaster = New SqlClient.SqlCommand(sqlst, conMaster)
            daMaster = New SqlClient.SqlDataAdapter
            daMaster.SelectCommand = sqlMaster

            dsMaster.Clear()
            dsMaster.Reset()
            daMaster.Fill(dsMaster, tn)
        Catch ex As Exception
            ' Shares the "LF1.1" tag with mastersql7.
            MsgBox(ex.Message + "LF1.1")
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try, so any failure in connecting or filling throws to the caller, and
    ''' DisconnectMaster3Database is then not reached.
    ''' </summary>
    Sub mastersql3(ByVal sqlst, ByVal tn)


        connectMaster3Database()
        daMaster3 = New SqlClient.SqlDataAdapter(sqlst, conMaster3)
        dsMaster3.Clear()
        dsMaster3.Reset()
        daMaster3.Fill(dsMaster3, tn)
        DisconnectMaster3Database()
    End Sub

    Sub DisconnectMaster3Database()
        Try
            ' Only a SqlException is caught and shown; any other exception thrown by Close reaches
            ' the caller.
            conMaster3.Close()
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub DisconnectMaster5Database()
        Try
            conMaster5.Close()
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try
    End Sub


    Sub clientsql(ByVal sqlst, ByVal tn)
        Try
            connectClientDatabase()

            ' Runs the text through OleDb on conClient. The command is kept in the module field
            ' sqlClient.
            sqlClient = New OleDb.OleDbCommand(sqlst, conClient)
            daClient = New OleDb.OleDbDataAdapter
            daClient.SelectCommand = sqlClient

            dsClient.Clear()
            dsClient.Reset()
            daClient.Fill(dsClient, tn)
        Catch ex As Exception
            MsgBox(ex.Message + "LF1.2")
        End Try
    End Sub
    ''' <summary>
    ''' Walks the controls recursively. It blanks the text of TextBox, ComboBox and MaskedTextBox,
    ''' unchecks CheckBox, and descends into any other control that contains controls.
    ''' </summary>
    Sub ClearAll(ByVal C As Control)

        For Each ctrl As Control In C.Controls
            ' TypeName gives the exact runtime class name, so a control derived from one of these
            ' types does not match its base name. Such a control is cleared only if it has
            ' children of its own.
            Dim stype As String = TypeName(ctrl)
            If stype = "TextBox" Then
                ctrl.Text = ""
            ElseIf stype = "ComboBox" Then
                ctrl.Text = ""
            ElseIf stype = "MaskedTextBox" Then
                ctrl.Text = ""
            ElseIf stype = "CheckBox" Then
                ' The assignment from Control to CheckBox relies on an implicit narrowing
                ' conversion. It is safe here because the type name was checked just above.
                Dim chk As CheckBox = ctrl
                chk.Checked = False
            ElseIf ctrl.Controls.Count > 0 Then   'the group boxes and panel have controls()
                ClearAll(ctrl)
            ElseIf ctrl.HasChildren Then     'tabcontrol and splitcontainer has children
                ClearAll(ctrl)
            End If
        Next
    End Sub

End Module
