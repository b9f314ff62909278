' Gives the rest of the program one place to run SQL text against its databases and keep the
' results in shared, module-level datasets. Each query routine is paired with its own connection,
' adapter and dataset. It reopens that connection through a connect routine, builds a fresh
' adapter around the SQL text, wipes the dataset, and fills it under the table name the caller
' passes. Callers read the matching dataset after the call returns, and the next call to the same
' routine replaces those results. Failures show up as message boxes rather than exceptions, and
' two routines also set a success flag the caller can test.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

Module Mod1
    ''' <summary>
    ''' Declared without a type, so under Option Strict Off these fields hold Object.
    ''' </summary>
    Public CritUpdt                                                                               'CritUpdt variable decared
    Public NoncritUpdt                                                                            'NoncritUpdt variable decared
    ''' <summary>
    ''' The connection strings are copied from the application settings once, when the module is
    ''' first used, so settings changed later in the run do not reach these fields. CN5 reads the
    ''' same setting as CN2, and CN6 the same as CN1.
    ''' </summary>
    Public CN1 = My.Settings.TimeTableConnectionString    'all connection strings
    Public CN2 = My.Settings.SovereignConnectionString
    Public CN3 = My.Settings.SolrenorConnectionString
    Public CN4 = My.Settings.AcademicsConnectionString
    Public CN5 = My.Settings.SovereignConnectionString
    Public CN6 = My.Settings.TimeTableConnectionString
    ''' <summary>
    ''' Set by masterStaffDetUp and masterStaffDetViewUp: 1 after their Fill returns, 0 when it
    ''' throws. Each call sets its flag on both paths, so the value describes only the most recent
    ''' call of that routine.
    ''' </summary>
    Public SuccessUp As Integer = 0
    Public SuccessView As Integer = 0

    ''' <summary>
    ''' Used only by tempsql. Unlike the sets further down, it has its own inline connect routine
    ''' instead of going through OpenMaster.
    ''' </summary>
    Public conMasterR As New SqlConnection()                                                         'all SQL clients defined
    Public daMasterR As New SqlDataAdapter()
    Public sqlMasterR As New SqlCommand()
    Public dsMasterR As New DataSet()

    ''' <summary>
    ''' Follows the same steps as OpenMaster, fixed to conMasterR and CN2. An exception from Open
    ''' lands in the empty Catch, so no message appears. The error message below shows only if Open
    ''' returns without an exception while the connection is still not open.
    ''' </summary>
    Sub connectMasterrDatabase()                                                                    'open connection to the database
        Try
            Dim ex As Exception
            If conMasterR.State = ConnectionState.Open Then
                conMasterR.Close()
            End If
            ' A connection string cannot be changed while the connection is open, which is why an
            ' open connection is closed first.
            conMasterR.ConnectionString = CN2
            conMasterR.Open()
            If conMasterR.State = ConnectionState.Open Then
            Else
                MsgBox("Error connecting to the Master database.")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs sqlst against CN2 and loads the result into dsMasterR under the table name tn. Both
    ''' parameters have no declared type, so they arrive as Object and are converted late where the
    ''' adapter and Fill use them.
    ''' </summary>
    Sub tempsql(ByVal sqlst, ByVal tn)
        Try
            connectMasterrDatabase()
            ' A new adapter is built on every call around the SQL text and the already-open
            ' connection. Fill leaves a connection in the state it found it, so conMasterR stays
            ' open until the next call closes and reopens it.
            daMasterR = New SqlDataAdapter(sqlst, conMasterR)
            ' Clear empties the rows and Reset then drops the tables themselves, so a query with
            ' different columns starts from an empty schema. For example, suppose the dataset held
            ' table "T" with 20 rows and three columns, and the next call passes "T" with five
            ' other columns. Reset makes Fill build "T" with just those five columns; after Clear
            ' alone, the old three columns would stay alongside the new five.
            dsMasterR.Clear()
            dsMasterR.Reset()
            ' Fill executes whatever text sqlst holds, so statements that return no rows can also
            ' go through these routines. In that case no table is added to the dataset.
            daMasterR.Fill(dsMasterR, tn)
        Catch ex As Exception
            MsgBox(ex.Message + "Rel:")
        End Try
    End Sub
    ''' <summary>
    ''' Queries the CN1 database through conMaster and leaves the result in dsMaster.Tables(tn). The
    ''' mastersql routines below repeat these steps on their own objects, differing only in
    ''' connection string, message prefix and, for 7 and 71, the form updates after success.
    ''' </summary>
    Sub mastersql(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMasterDatabase()
            daMaster = New SqlDataAdapter(sqlst, conMaster)
            dsMaster.Clear()
            dsMaster.Reset()
            daMaster.Fill(dsMaster, tn)
        Catch ex As Exception
            MsgBox("Ex:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs against CN2 and records the outcome in SuccessUp, so a caller can tell whether the
    ''' statement went through without inspecting the dataset.
    ''' </summary>
    Sub masterStaffDetUp(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMasterStaffDetUp()
            daMasterStaffDetUp = New SqlDataAdapter(sqlst, conMasterStaffDetUp)
            dsMasterStaffDetUp.Clear()
            dsMasterStaffDetUp.Reset()
            daMasterStaffDetUp.Fill(dsMasterStaffDetUp, tn)
            ' Reached only when Fill returned without throwing. A statement that matched no rows
            ' still counts as success.
            SuccessUp = 1
        Catch ex As Exception
            SuccessUp = 0
            MsgBox("ExStaffDetUp:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pairs with masterStaffDetUp but connects with CN1 rather than CN2, and reports through
    ''' SuccessView instead of SuccessUp.
    ''' </summary>
    Sub masterStaffDetViewUp(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMasterStaffDetViewUp()
            daMasterStaffDetViewUp = New SqlDataAdapter(sqlst, conMasterStaffDetViewUp)
            dsMasterStaffDetViewUp.Clear()
            dsMasterStaffDetViewUp.Reset()
            daMasterStaffDetViewUp.Fill(dsMasterStaffDetViewUp, tn)
            SuccessView = 1
        Catch ex As Exception
            SuccessView = 0
            MsgBox("ExStaffDetUpView:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The suffix on each routine in this run only picks which connection, adapter and dataset are
    ''' used. Two queries made through different routines can therefore keep their results side by
    ''' side, while a second call to the same routine overwrites the first.
    ''' </summary>
    Sub mastersql0(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster0Database()
            daMaster0 = New SqlDataAdapter(sqlst, conMaster0)
            dsMaster0.Clear()
            dsMaster0.Reset()
            daMaster0.Fill(dsMaster0, tn)
        Catch ex As Exception
            MsgBox("Ex0:" + ex.Message)
        End Try
    End Sub


    Sub mastersqlBat(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMasterBatDatabase()
            daMasterBat = New SqlDataAdapter(sqlst, conMasterBat)
            dsMasterBat.Clear()
            dsMasterBat.Reset()
            daMasterBat.Fill(dsMasterBat, tn)
        Catch ex As Exception
            MsgBox("ExBat:" + ex.Message)
        End Try
    End Sub

    Sub mastersql1(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster1Database()
            daMaster1 = New SqlDataAdapter(sqlst, conMaster1)
            dsMaster1.Clear()
            dsMaster1.Reset()
            daMaster1.Fill(dsMaster1, tn)
        Catch ex As Exception
            MsgBox("Ex1:" + ex.Message)
        End Try
    End Sub
    Sub mastersql2(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster2Database()
            daMaster2 = New SqlDataAdapter(sqlst, conMaster2)
            dsMaster2.Clear()
            dsMaster2.Reset()
            daMaster2.Fill(dsMaster2, tn)
        Catch ex As Exception
            MsgBox("Ex2:" + ex.Message)
        End Try
    End Sub
    Sub mastersql3(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster3Database()
            daMaster3 = New SqlDataAdapter(sqlst, conMaster3)
            dsMaster3.Clear()
            dsMaster3.Reset()
            daMaster3.Fill(dsMaster3, tn)
        Catch ex As Exception
            MsgBox("Ex3:" + ex.Message)
        End Try
    End Sub
    Sub mastersql4(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster4Database()
            daMaster4 = New SqlDataAdapter(sqlst, conMaster4)
            dsMaster4.Clear()
            dsMaster4.Reset()
            daMaster4.Fill(dsMaster4, tn)
        Catch ex As Exception
            MsgBox("Ex4:" + ex.Message)
        End Try
    End Sub
    Sub mastersql5(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster5Database()
            daMaster5 = New SqlDataAdapter(sqlst, conMaster5)
            dsMaster5.Clear()
            dsMaster5.Reset()
            daMaster5.Fill(dsMaster5, tn)
        Catch ex As Exception
            MsgBox("Ex5:" + ex.Message)
        End Try
    End Sub
    Sub mastersql6(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster6Database()
            daMaster6 = New SqlDataAdapter(sqlst, conMaster6)
            dsMaster6.Clear()
            dsMaster6.Reset()
            daMaster6.Fill(dsMaster6, tn)
        Catch ex As Exception
            MsgBox("Ex6:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Used for sending a student circular. The success message and form reset come after Fill, so
    ''' they run only if the statement raised no error.
    ''' </summary>
    Sub mastersql7(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster7Database()
            daMaster7 = New SqlDataAdapter(sqlst, conMaster7)
            dsMaster7.Clear()
            dsMaster7.Reset()
            daMaster7.Fill(dsMaster7, tn)
            ' The message appears whenever Fill returns, whatever number of rows the statement
            ' touched.
            MsgBox("Circular has successfully been sent to the students.")
            ' Blanks txtCircular, txtBC, txtCC and cmbSubject on the StudentCircular form's
            ' default instance. On an error the Catch skips these lines, so the entered text stays
            ' in place.
            StudentCircular.txtCircular.Text = ""
            StudentCircular.txtBC.Text = ""
            StudentCircular.txtCC.Text = ""
            StudentCircular.cmbSubject.Text = ""
        Catch ex As Exception
            MsgBox("Ex7:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as mastersql7 on its own objects, with a message naming the staff domain instead
    ''' of the students.
    ''' </summary>
    Sub mastersql71(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster71Database()
            daMaster71 = New SqlDataAdapter(sqlst, conMaster71)
            dsMaster71.Clear()
            dsMaster71.Reset()
            daMaster71.Fill(dsMaster71, tn)
            MsgBox("Circular has successfully been sent to the staff domain.")
            StudentCircular.txtCircular.Text = ""
            StudentCircular.txtBC.Text = ""
            StudentCircular.txtCC.Text = ""
            StudentCircular.cmbSubject.Text = ""
        Catch ex As Exception
            MsgBox("Ex71:" + ex.Message)
        End Try
    End Sub
    Sub mastersql8(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster8Database()
            daMaster8 = New SqlDataAdapter(sqlst, conMaster8)
            dsMaster8.Clear()
            dsMaster8.Reset()
            daMaster8.Fill(dsMaster8, tn)
        Catch ex As Exception
            MsgBox("Ex8:" + ex.Message)
        End Try
    End Sub
    Sub mastersql9(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster9Database()
            daMaster9 = New SqlDataAdapter(sqlst, conMaster9)
            dsMaster9.Clear()
            dsMaster9.Reset()
            daMaster9.Fill(dsMaster9, tn)
        Catch ex As Exception
            MsgBox("Ex9:" + ex.Message)
        End Try
    End Sub
    Sub mastersql10(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster10Database()
            daMaster10 = New SqlDataAdapter(sqlst, conMaster10)
            dsMaster10.Clear()
            dsMaster10.Reset()
            daMaster10.Fill(dsMaster10, tn)
        Catch ex As Exception
            MsgBox("Ex10:" + ex.Message)
        End Try
    End Sub
    Sub mastersql11(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster11Database()
            daMaster11 = New SqlDataAdapter(sqlst, conMaster11)
            dsMaster11.Clear()
            dsMaster11.Reset()
            daMaster11.Fill(dsMaster11, tn)
        Catch ex As Exception
            MsgBox("Ex11:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The 1_x routines from here on connect through CN2 rather than CN1; otherwise they follow the
    ''' same steps as mastersql1.
    ''' </summary>
    Sub mastersql1_1(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster1_1Database()
            daMaster1_1 = New SqlDataAdapter(sqlst, conMaster1_1)
            dsMaster1_1.Clear()
            dsMaster1_1.Reset()
            daMaster1_1.Fill(dsMaster1_1, tn)
        Catch ex As Exception
            MsgBox("Ex1_1:" + ex.Message)
        End Try
    End Sub
    Sub mastersql1_11(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster1_11Database()
            daMaster1_11 = New SqlDataAdapter(sqlst, conMaster1_11)
            dsMaster1_11.Clear()
            dsMaster1_11.Reset()
            daMaster1_11.Fill(dsMaster1_11, tn)
        Catch ex As Exception
            MsgBox("Ex1_11:" + ex.Message)
        End Try
    End Sub
    Sub mastersql1_2(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster1_2Database()
            daMaster1_2 = New SqlDataAdapter(sqlst, conMaster1_2)
            dsMaster1_2.Clear()
            dsMaster1_2.Reset()
            daMaster1_2.Fill(dsMaster1_2, tn)
        Catch ex As Exception
            MsgBox("Ex1_2:" + ex.Message)
        End Try
    End Sub
    Sub mastersql1_3(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster1_3Database()
            daMaster1_3 = New SqlDataAdapter(sqlst, conMaster1_3)
            dsMaster1_3.Clear()
            dsMaster1_3.Reset()
            daMaster1_3.Fill(dsMaster1_3, tn)
        Catch ex As Exception
            MsgBox("Ex1_3:" + ex.Message)
        End Try
    End Sub
    Sub mastersql1_4(ByVal sqlst, ByVal tn)                                                            'executes an sql string
        Try
            connectMaster1_4Database()
            daMaster1_4 = New SqlDataAdapter(sqlst, conMaster1_4)
            dsMaster1_4.Clear()
            dsMaster1_4.Reset()
            daMaster1_4.Fill(dsMaster1_4, tn)
        Catch ex As Exception
            MsgBox("Ex1_4:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The connection, adapter and dataset of each mastersql<X> routine above. Like conMasterR,
    ''' each connect routine closes its connection, points it at its database and reopens it:
    ''' the 1_x family and masterStaffDetUp reach sovereign (CN2: Security, StaffDetails, StudentID,
    ''' GeneralFollowup), the others TimeTable (CN1).
    ''' </summary>
    Public conMaster As New SqlConnection()
    ''' <summary>
    ''' Each adapter declared here is replaced by a new one on every call of its routine. Only the
    ''' connections and datasets keep the same object for the whole run.
    ''' </summary>
    Public daMaster As New SqlDataAdapter()
    Public dsMaster As New DataSet()
    Public conMasterStaffDetUp As New SqlConnection()
    Public daMasterStaffDetUp As New SqlDataAdapter()
    Public dsMasterStaffDetUp As New DataSet()
    Public conMasterStaffDetViewUp As New SqlConnection()
    Public daMasterStaffDetViewUp As New SqlDataAdapter()
    Public dsMasterStaffDetViewUp As New DataSet()
    Public conMaster0 As New SqlConnection()
    Public daMaster0 As New SqlDataAdapter()
    Public dsMaster0 As New DataSet()
    Public conMasterBat As New SqlConnection()
    Public daMasterBat As New SqlDataAdapter()
    Public dsMasterBat As New DataSet()
    Public conMaster1 As New SqlConnection()
    Public daMaster1 As New SqlDataAdapter()
    Public dsMaster1 As New DataSet()
    Public conMaster2 As New SqlConnection()
    Public daMaster2 As New SqlDataAdapter()
    Public dsMaster2 As New DataSet()
    Public conMaster3 As New SqlConnection()
    Public daMaster3 As New SqlDataAdapter()
    Public dsMaster3 As New DataSet()
    Public conMaster4 As New SqlConnection()
    Public daMaster4 As New SqlDataAdapter()
    Public dsMaster4 As New DataSet()
    Public conMaster5 As New SqlConnection()
    Public daMaster5 As New SqlDataAdapter()
    Public dsMaster5 As New DataSet()
    Public conMaster6 As New SqlConnection()
    Public daMaster6 As New SqlDataAdapter()
    Public dsMaster6 As New DataSet()
    Public conMaster7 As New SqlConnection()
    Public daMaster7 As New SqlDataAdapter()
    Public dsMaster7 As New DataSet()
    Public conMaster71 As New SqlConnection()
    Public daMaster71 As New SqlDataAdapter()
    Public dsMaster71 As New DataSet()
    Public conMaster8 As New SqlConnection()
    Public daMaster8 As New SqlDataAdapter()
    Public dsMaster8 As New DataSet()
    Public conMaster9 As New SqlConnection()
    Public daMaster9 As New SqlDataAdapter()
    Public dsMaster9 As New DataSet()
    Public conMaster10 As New SqlConnection()
    Public daMaster10 As New SqlDataAdapter()
    Public dsMaster10 As New DataSet()
    Public conMaster11 As New SqlConnection()
    Public daMaster11 As New SqlDataAdapter()
    Public dsMaster11 As New DataSet()
    Public conMaster1_1 As New SqlConnection()
    Public daMaster1_1 As New SqlDataAdapter()
    Public dsMaster1_1 As New DataSet()
    Public conMaster1_11 As New SqlConnection()
    Public daMaster1_11 As New SqlDataAdapter()
    Public dsMaster1_11 As New DataSet()
    Public conMaster1_2 As New SqlConnection()
    Public daMaster1_2 As New SqlDataAdapter()
    Public dsMaster1_2 As New DataSet()
    Public conMaster1_3 As New SqlConnection()
    Public daMaster1_3 As New SqlDataAdapter()
    Public dsMaster1_3 As New DataSet()
    Public conMaster1_4 As New SqlConnection()
    Public daMaster1_4 As New SqlDataAdapter()
    Public dsMaster1_4 As New DataSet()
    ''' <summary>
    ''' Each connect routine fixes which shared connection and which connection string a query
    ''' routine uses. Changing the string here moves every query made through that routine.
    ''' </summary>
    Sub connectMasterDatabase()
        OpenMaster(conMaster, CN1)
    End Sub
    Sub connectMasterStaffDetUp()
        OpenMaster(conMasterStaffDetUp, CN2)
    End Sub
    Sub connectMasterStaffDetViewUp()
        OpenMaster(conMasterStaffDetViewUp, CN1)
    End Sub
    Sub connectMaster0Database()
        OpenMaster(conMaster0, CN1)
    End Sub
    Sub connectMasterBatDatabase()
        OpenMaster(conMasterBat, CN1)
    End Sub
    Sub connectMaster1Database()
        OpenMaster(conMaster1, CN1)
    End Sub
    Sub connectMaster2Database()
        OpenMaster(conMaster2, CN1)
    End Sub
    Sub connectMaster3Database()
        OpenMaster(conMaster3, CN1)
    End Sub
    Sub connectMaster4Database()
        OpenMaster(conMaster4, CN1)
    End Sub
    Sub connectMaster5Database()
        OpenMaster(conMaster5, CN1)
    End Sub
    Sub connectMaster6Database()
        OpenMaster(conMaster6, CN1)
    End Sub
    Sub connectMaster7Database()
        OpenMaster(conMaster7, CN1)
    End Sub
    Sub connectMaster71Database()
        OpenMaster(conMaster71, CN1)
    End Sub
    Sub connectMaster8Database()
        OpenMaster(conMaster8, CN1)
    End Sub
    Sub connectMaster9Database()
        OpenMaster(conMaster9, CN1)
    End Sub
    Sub connectMaster10Database()
        OpenMaster(conMaster10, CN1)
    End Sub
    Sub connectMaster11Database()
        OpenMaster(conMaster11, CN1)
    End Sub
    Sub connectMaster1_1Database()
        OpenMaster(conMaster1_1, CN2)
    End Sub
    Sub connectMaster1_11Database()
        OpenMaster(conMaster1_11, CN2)
    End Sub
    Sub connectMaster1_2Database()
        OpenMaster(conMaster1_2, CN2)
    End Sub
    Sub connectMaster1_3Database()
        OpenMaster(conMaster1_3, CN2)
    End Sub
    Sub connectMaster1_4Database()
        OpenMaster(conMaster1_4, CN2)
    End Sub
    ''' <summary>
    ''' Works on the shared connection object passed in. ByVal copies only the reference, so
    ''' closing, retargeting and opening act on the module field the caller named.
    ''' </summary>
    Private Sub OpenMaster(ByVal con As SqlConnection, ByVal cs As String)
        Try
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.ConnectionString = cs
            ' An exception from Open is discarded by the empty Catch. The caller's Fill then tries
            ' to open the connection itself, and that failure reaches the caller's message box.
            con.Open()
            ' Reached only when Open returns without an exception. The message is shown if the
            ' state is still not Open.
            If con.State <> ConnectionState.Open Then
                MsgBox("Error connecting to the Master database.")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Module
