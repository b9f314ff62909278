' Holds the state every screen shares and the routines that reach the databases. Each connection
' field is created on first use by OpenSql or OpenOleDb from a My.Settings name and then kept for
' reuse, and each connect/disconnect pair works on one field. offtempsql1 and the fill helpers
' behind the viewTable routines fill module-level data sets by table name, and the viewTable
' routines then bind a grid to that named table, switching to the local copy when offline is set.
' A print-page routine queries one registration and draws its hall ticket. The scaling routines
' stretch a form and its controls from a 1024 by 768 design to the size of the first screen.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing

''' <summary>
''' The program's shared state: the installation's registration centre, the data sets, adapters
''' and connections behind m1's query helpers (each helper fills its own data set, which the
''' screens read back), the grid loaders, the hall-ticket page and the form painting helpers.
''' Every connection reads its database from My.Settings.
''' </summary>
Module modGlob
    ' The installation's registration centre (registry HKLM\Software\Sovereign\Centre, written by
    ' Address; the login and reg1 read it) and its name.
    Public DEFAULTRCCODE As String = ""
    Public defaultrname As String = ""
    ' The machine's name goes with @machineid into sp_pickmax when registration numbers are made.
    Public MACHINEID As String = Environment.MachineName
    Public STRate As Object = 0
    Public TABLENO As Integer
    Public CrRepEntry As Integer
    Public offline As Boolean
    Public SERVERALIVE As Boolean
    Public TRANSFERM As Integer
    Public TRANSBUT As Integer
    Public transferfeecat As String
    Public REPORTNO As Integer
    Public EDITENO As Object
    Public RECD As Integer
    Public MREC As Integer
    ''' <summary>
    ''' Starts as the local machine's date when the module is first used, not as a date read from
    ''' the server.
    ''' </summary>
    Public SERVERDATE1 As Date = Today
    Public PROGRAMCODE As Object
    Public TESTCODE As Object
    Public CONTROLCODE As Object
    Public SIDOLD As String
    Public EAPPS_FOUND As Boolean
    Public cdues As Integer
    Public clearhold As Integer
    Public tablenameMaster As String
    Public l As Integer

    ''' <summary>
    ''' These stay Nothing until their connect routine first runs; OpenSql and OpenOleDb then build
    ''' the object and keep it, so later connects and disconnects reopen and close the same
    ''' instance.
    ''' </summary>
    Public conMaster, conMaster2, conMaster3, conMaster5, conMaster7, conMaster8, conMaster9, conMaster11, conMaster14, conMaster50, conMaster51, conmaster500, conMstse, offconMaster1 As SqlConnection
    Public conMaster1, conMaster6, conMaster10, conMaster12, conMaster13, conMaster15, conMaster16, conClient As OleDbConnection
    Public daMaster, daMaster2, daMaster3, daMaster5, daMaster7, daMaster8, daMaster9, daMaster11, daMaster14, daMaster50, daMaster51, damaster500, daMstse As SqlDataAdapter
    Public daMaster1, daMaster6, daMaster10, daMaster12, daMaster13, daMaster15, daMaster16, daClient As OleDbDataAdapter
    ''' <summary>
    ''' As New gives every name here its own empty DataSet at module start; the fill routines reuse
    ''' them, so a screen reading a table sees whatever the last fill of that set left.
    ''' </summary>
    Public dsMaster, dsMaster1, dsMaster2, dsMaster3, dsMaster5, dsMaster6, dsMaster7, dsMaster8, dsMaster9, dsMaster10 As New DataSet
    Public dsMaster11, dsMaster12, dsMaster13, dsMaster14, dsMaster15, dsMaster16, dsMaster50, dsMaster51, dsMaster500, dsMstse As New DataSet
    Public dsClient As New DataSet
    Public offdsMaster1 As New DataSet
    Public sqlMaster As SqlCommand
    Public sqlClient As OleDbCommand
    Public cmdBuilderClient As OleDbCommandBuilder
    Public dsrClient As DataRow
    Public dsrMaster As DataRow

    ''' <summary>The SqlClient string of a database, from My.Settings.</summary>
    Function SqlConnectionString(ByVal database As String) As String
        ' The setting's name is the database name plus a suffix, so "coachingdb" reads
        ' coachingdbConnectionString; a name with no such setting makes the settings indexer
        ' throw.
        Return CStr(My.Settings(database & "ConnectionString"))
    End Function

    ''' <summary>The same database for the OLE DB provider.</summary>
    Function OleDbConnectionString(ByVal database As String) As String
        ' The OLE DB string is the same setting text with only the provider keyword put in front,
        ' so both kinds of connection read one setting per database.
        Return "Provider=SQLOLEDB;" & SqlConnectionString(database)
    End Function

    ''' <summary>
    ''' ByRef lets the module field itself receive the new connection on the first call; after that
    ''' the object is reused and only opened when its state is anything but Open, so a second call
    ''' in a row leaves it as it is.
    ''' </summary>
    Private Sub OpenSql(ByRef con As SqlConnection, ByVal database As String)
        If con Is Nothing Then con = New SqlConnection(SqlConnectionString(database))
        If con.State <> ConnectionState.Open Then con.Open()
    End Sub

    Private Sub OpenOleDb(ByRef con As OleDbConnection, ByVal database As String)
        If con Is Nothing Then con = New OleDbConnection(OleDbConnectionString(database))
        If con.State <> ConnectionState.Open Then con.Open()
    End Sub

    ''' <summary>
    ''' Closes the connection but keeps the object, so the next connect routine reopens it with the
    ''' same string; a field that is still Nothing, or a connection already closed, is skipped.
    ''' </summary>
    Private Sub CloseConnection(ByVal con As Common.DbConnection)
        If con IsNot Nothing AndAlso con.State <> ConnectionState.Closed Then con.Close()
    End Sub

    ' Each helper of m1 opens its own connection (the ones not named here: sovereign).
    Sub connectMasterDatabase()
        OpenSql(conMaster, "sovereign")
    End Sub

    Sub DisconnectMasterDatabase()
        CloseConnection(conMaster)
    End Sub

    Sub connectMaster2Database()
        OpenSql(conMaster2, "sovereign")
    End Sub

    Sub connectMaster3Database()
        OpenSql(conMaster3, "sovereign")
    End Sub

    Sub connectMaster5Database()
        OpenSql(conMaster5, "sovereign")
    End Sub

    ' webedit's queue fiitonlinetab (mastersql7, temppub1) is in coachingdb, as m1's CN13 names it.
    Sub connectMaster7Database()
        OpenSql(conMaster7, "coachingdb")
    End Sub

    Sub DisconnectMaster7Database()
        CloseConnection(conMaster7)
    End Sub

    Sub connectMaster8Database()
        OpenSql(conMaster8, "sovereign")
    End Sub

    Sub DisconnectMaster8Database()
        CloseConnection(conMaster8)
    End Sub

    Sub connectMaster9Database()
        OpenSql(conMaster9, "coachingdb")
    End Sub

    Sub DisconnectMaster9Database()
        CloseConnection(conMaster9)
    End Sub

    Sub connectMasterDatabase11()
        OpenSql(conMaster11, "sovereign")
    End Sub

    Sub DisconnectMasterDatabase11()
        CloseConnection(conMaster11)
    End Sub

    Sub connectMasterDatabase14()
        OpenSql(conMaster14, "sovereign")
    End Sub

    Sub DisconnectMasterDatabase14()
        CloseConnection(conMaster14)
    End Sub

    Sub connectMasterDatabase50()
        OpenSql(conMaster50, "sovereign")
    End Sub

    Sub DisconnectMasterDatabase50()
        CloseConnection(conMaster50)
    End Sub

    Sub connectMasterDatabase51()
        OpenSql(conMaster51, "sovereign")
    End Sub

    Sub DisconnectMasterDatabase51()
        CloseConnection(conMaster51)
    End Sub

    Sub connectEXAM()
        OpenSql(conmaster500, "examinations")
    End Sub

    Sub Disconnectexam()
        CloseConnection(conmaster500)
    End Sub

    Sub connectMstse()
        OpenSql(conMstse, "sovereign")
    End Sub

    Sub DisconnectMstse()
        CloseConnection(conMstse)
    End Sub

    Sub connectMaster1Database()
        OpenOleDb(conMaster1, "sovereign")
    End Sub

    ' tempsql1 fills through conMaster2 and then closes with this.
    Sub DisconnectMaster1Database()
        CloseConnection(conMaster1)
    End Sub

    Sub connectMaster6Database()
        OpenOleDb(conMaster6, "sovereign")
    End Sub

    Sub DisconnectMaster6Database()
        CloseConnection(conMaster6)
    End Sub

    Sub connectMaster10Database()
        OpenOleDb(conMaster10, "sovereign")
    End Sub

    Sub DisconnectMaster10Database()
        CloseConnection(conMaster10)
    End Sub

    Sub connectMasterDatabase12()
        OpenOleDb(conMaster12, "sovereign")
    End Sub

    Sub DisconnectMasterDatabase12()
        CloseConnection(conMaster12)
    End Sub

    Sub connectMasterDatabase13()
        OpenOleDb(conMaster13, "sovereign")
    End Sub

    Sub DisconnectMasterDatabase13()
        CloseConnection(conMaster13)
    End Sub

    ' webedit2 reads the batch associations here (mastersql15) that its save updates through CN8.
    Sub connectMaster15Database()
        OpenOleDb(conMaster15, "TimeTable")
    End Sub

    Sub DisconnectMaster15Database()
        CloseConnection(conMaster15)
    End Sub

    ' newstuddata, which mastersql16 reads, is kept in TimeTable (as m1's CN8 names it).
    Sub connectMaster16Database()
        OpenOleDb(conMaster16, "TimeTable")
    End Sub

    Sub DisconnectMaster16Database()
        CloseConnection(conMaster16)
    End Sub

    Sub connectClientDatabase()
        OpenOleDb(conClient, "sovereign")
    End Sub

    Sub DisconnectClientDatabase()
        CloseConnection(conClient)
    End Sub

    ''' <summary>The offline registration copy (offreg, printview) is read into offdsMaster1.</summary>
    Sub offtempsql1(ByVal sqlst, ByVal tn)
        ' Any failure, such as a bad query or an unreachable server, is reported in a message box
        ' tagged LF off 1.0 instead of being raised to the caller.
        Try
            OpenSql(offconMaster1, "sovereign")
            offdsMaster1.Clear()
            ' Clear empties the rows and Reset then drops the tables themselves, so the fill below
            ' builds tn afresh with this query's columns rather than merging into an earlier
            ' table's schema.
            offdsMaster1.Reset()
            ' sqlst and tn are untyped, so any object is accepted and converted here, where the
            ' adapter and Fill need strings.
            Dim da As New SqlDataAdapter(sqlst, offconMaster1)
            da.Fill(offdsMaster1, tn)
        Catch ex As Exception
            MsgBox(ex.Message + "LF off 1.0")
        End Try
    End Sub

    ''' <summary>Shows the rows of a query in a grid (through dsMaster).</summary>
    Sub viewTableMaster(ByVal sqlst As String, ByVal tn As String, ByVal grid As DataGridView)
        ' The grid is bound to the table named tn after the fill; if dsMaster holds no table by
        ' that name, the indexer gives Nothing and the grid shows no data.
        mastersql(sqlst, tn)
        grid.DataSource = dsMaster.Tables(tn)
    End Sub

    Sub viewTableMaster2(ByVal sqlst As String, ByVal tn As String, ByVal grid As DataGridView)
        ' Same pattern through tempsql and dsMaster2, with the same empty grid when tn is absent.
        tempsql(sqlst, tn)
        grid.DataSource = dsMaster2.Tables(tn)
    End Sub

    Sub viewTableMaster11(ByVal sqlst As String, ByVal tn As String, ByVal grid As DataGridView)
        temppub11(sqlst, tn)
        grid.DataSource = dsMaster11.Tables(tn)
    End Sub

    Sub viewTableMastert(ByVal sqlst As String, ByVal tn As String, ByVal grid As DataGridView)
        tempsql50(sqlst, tn)
        grid.DataSource = dsMaster50.Tables(tn)
    End Sub

    Sub viewTableClient(ByVal sqlst As String, ByVal tn As String, ByVal grid As DataGridView)
        clientsql(sqlst, tn)
        grid.DataSource = dsClient.Tables(tn)
    End Sub

    ''' <summary>Online the grid reads the server; offline (global offline) the local copy.</summary>
    Sub viewTable1(ByVal sqlst As String, ByVal tn As String, ByVal grid As DataGridView)
        ' offline is the module flag; the branch changes only which fill routine and data set
        ' serve the same query text and table name.
        If offline Then
            offtempsql1(sqlst, tn)
            grid.DataSource = offdsMaster1.Tables(tn)
        Else
            viewTableMaster(sqlst, tn, grid)
        End If
    End Sub

    ''' <summary>The program's folder, ending in a separator: hall-ticket images are kept there.</summary>
    Function App_Path() As String
        Return System.AppDomain.CurrentDomain.BaseDirectory
    End Function

    ''' <summary>The web access code printed with a registration number (009's Otsfunctions).</summary>
    Function webcode(ByVal regno As Object) As String
        ' A new Otsfunctions object is made on each call and its result is turned into a string;
        ' regno is passed through unchanged.
        Return CStr(New otslib.Otsfunctions().webcode(regno))
    End Function

    ''' <summary>
    ''' Draws the hall ticket of a registration on a print page: the kind ("Normal", "Reprint",
    ''' "eApps") heads it, then the registration's candidate, test and payment details.
    ''' </summary>
    Sub printhallticket1(ByVal kind As String, ByVal regno As Object, ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim t As New DataTable
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            ' regno goes in as a parameter, and the order of the select list fixes the order in
            ' which the lines are drawn below.
            Dim da As New SqlDataAdapter("select regno, candidatename, testdate, testcentre, preference1, regcentre, amount, mode, sid from registration where regno=@regno", cn)
            da.SelectCommand.Parameters.AddWithValue("@regno", CStr(regno))
            da.Fill(t)
        End Using
        Dim f As New Font("Tahoma", 10)
        Dim x As Single = ev.MarginBounds.Left
        Dim y As Single = ev.MarginBounds.Top
        ' A kind of "Normal" leaves the title bare; any other text is appended in brackets, so
        ' "Reprint" gives HALL TICKET (Reprint).
        ev.Graphics.DrawString("HALL TICKET" & If(kind = "Normal", "", " (" & kind & ")"), New Font("Tahoma", 14, FontStyle.Bold), Brushes.Black, x, y)
        y += 40
        ' With no matching registration, only the title is printed. With a match, each of the nine
        ' columns takes a 22-unit line below a 40-unit gap: with the top margin at 100, the title
        ' sits at 100, regno at 140, sid at 316 and the web access code at 338.
        If t.Rows.Count > 0 Then
            For Each c As DataColumn In t.Columns
                ' Dates print as day/month/year; every other value, DBNull included, goes through
                ' ToString, which gives an empty string for DBNull.
                ev.Graphics.DrawString(c.ColumnName & " : " & If(TypeOf t.Rows(0)(c) Is Date, Format(t.Rows(0)(c), "dd/MM/yyyy"), t.Rows(0)(c).ToString), f, Brushes.Black, x, y)
                y += 22
            Next
            ev.Graphics.DrawString("Web Access Code : " & webcode(regno), f, Brushes.Black, x, y)
        End If
        ' The ticket is always one page, so printing stops after this handler.
        ev.HasMorePages = False
    End Sub

    ' Form painting and scaling, as the other programs of the system have them.
    Public Sub formback(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        ' sender is late bound, so it must be an object with Width and Height, normally the form
        ' whose Paint event calls this.
        Dim r As System.Drawing.Rectangle = New System.Drawing.Rectangle(0, 0, sender.Width, sender.Height)
        ' ForwardDiagonal runs the blend from orange at the top-left corner to grey at the
        ' bottom-right.
        Dim b As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(r, Color.FromArgb(240, 155, 0), Color.FromArgb(180, 180, 180), Drawing2D.LinearGradientMode.ForwardDiagonal)
        g.FillRectangle(b, r)

    End Sub
    Public Function Get_Column_Size(ByVal i_OrigSize As Integer) As String
        Try

            Dim objscreens() As Screen = Screen.AllScreens
            Dim i_OrigWidth As Integer = 1024
            Dim i_CurWidth As Integer = objscreens(0).Bounds.Width
            ' Only width counts, measured against a 1024-pixel design on the first entry of
            ' Screen.AllScreens: at 1280 wide the factor is 1.25, so 100 becomes "125".
            Dim sin_SFX As Single = i_CurWidth / i_OrigWidth
            Return (i_OrigSize * sin_SFX).ToString()
        Catch ex As Exception
        End Try
    End Function
    Public Sub Change_Resolution(ByVal def_MyForm As System.Windows.Forms.Form, ByVal b_ResizeForm As Boolean)
        Try
            Dim objscreens() As Screen = Screen.AllScreens
            ' A first screen of exactly 1024 by 768 is the design size and leaves the form
            ' untouched; a screen that differs in either direction, even one alone, goes on to
            ' scaling.
            If objscreens(0).Bounds.Height <> 768 Or objscreens(0).Bounds.Width <> 1024 Then
                Dim i_OrigWidth As Integer = 1024
                Dim i_OrigHeight As Integer = 768
                Dim i_CurWidth As Integer = objscreens(0).Bounds.Width
                Dim i_CurHeight As Integer = objscreens(0).Bounds.Height
                Dim sin_SFX As Single = i_CurWidth / i_OrigWidth
                Dim sin_SFY As Single = i_CurHeight / i_OrigHeight
                ' With b_ResizeForm False nothing is scaled at all, controls included, because
                ' Resize_For_Resolution is called only from this branch.
                If b_ResizeForm = True Then
                    def_MyForm.Width = CInt(def_MyForm.Width * sin_SFX)
                    def_MyForm.Height = CInt(def_MyForm.Height * sin_SFY)
                    ' Centring divides with /, giving a Double that is rounded when stored: at
                    ' 1366 by 768, an 800 by 600 form becomes 1067 by 600, Left is (1366 - 1067) /
                    ' 2 = 149.5, which rounds to 150, and Top is 84.
                    def_MyForm.Left = (objscreens(0).Bounds.Width - def_MyForm.Width) / 2
                    def_MyForm.Top = (objscreens(0).Bounds.Height - def_MyForm.Height) / 2
                    Call Resize_For_Resolution(sin_SFX, sin_SFY, def_MyForm)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Scales the children of one container by the form's factors. It recurses only into Panel and
    ''' GroupBox children, so controls inside any other container keep their design size. Unlike
    ''' Resize_For_Resolution it sets no fonts, so nested controls follow a parent's new font only
    ''' where they keep the inherited one.
    ''' </summary>
    Public Sub Resize_Encapsulations(ByVal cc_Controls As System.Windows.Forms.Control, ByVal sin_SFX As Single, ByVal sin_SFY As Single)
        ' Any exception ends the loop silently, leaving the remaining children at their old size
        ' and position.
        Try
            With cc_Controls
                For i = 0 To cc_Controls.Controls.Count - 1
                    ' A ComboBox keeps its height, which the control sets from its font, so only
                    ' its position and width are scaled.
                    If TypeOf .Controls.Item(i) Is System.Windows.Forms.ComboBox Then
                        .Controls.Item(i).Left = CInt(.Controls.Item(i).Left * sin_SFX)
                        .Controls.Item(i).Top = CInt(.Controls.Item(i).Top * sin_SFY)
                        .Controls.Item(i).Width = CInt(.Controls.Item(i).Width * sin_SFX)
                    ElseIf TypeOf .Controls.Item(i) Is System.Windows.Forms.Panel Then
                        .Controls.Item(i).Left = CInt(.Controls.Item(i).Left * sin_SFX)
                        .Controls.Item(i).Top = CInt(.Controls.Item(i).Top * sin_SFY)
                        .Controls.Item(i).Width = CInt(.Controls.Item(i).Width * sin_SFX)
                        .Controls.Item(i).Height = CInt(.Controls.Item(i).Height * sin_SFY)
                        Call Resize_Encapsulations(.Controls.Item(i), sin_SFX, sin_SFY)
                    ElseIf TypeOf .Controls.Item(i) Is System.Windows.Forms.GroupBox Then
                        .Controls.Item(i).Left = CInt(.Controls.Item(i).Left * sin_SFX)
                        .Controls.Item(i).Top = CInt(.Controls.Item(i).Top * sin_SFY)
                        .Controls.Item(i).Width = CInt(.Controls.Item(i).Width * sin_SFX)
                        .Controls.Item(i).Height = CInt(.Controls.Item(i).Height * sin_SFY)
                        Call Resize_Encapsulations(.Controls.Item(i), sin_SFX, sin_SFY)
                    Else
                        .Controls.Item(i).Left = CInt(.Controls.Item(i).Left * sin_SFX)
                        .Controls.Item(i).Top = CInt(.Controls.Item(i).Top * sin_SFY)
                        .Controls.Item(i).Width = CInt(.Controls.Item(i).Width * sin_SFX)
                        .Controls.Item(i).Height = CInt(.Controls.Item(i).Height * sin_SFY)
                    End If
                Next
            End With
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Resize_For_Resolution(ByVal sin_SFX As Single, ByVal sin_SFY As Single, ByVal def_MyForm As System.Windows.Forms.Form)
        ' As in Resize_Encapsulations, an exception stops the pass silently, and controls after
        ' the failing one stay unscaled.
        Try
            ' Fonts use the mean of both factors: 1.334 across and 1 down give about 1.167, so an
            ' 8.25-point font becomes about 9.63 points.
            Dim sin_SFZ As Single = ((sin_SFX + sin_SFY) / 2)
            With def_MyForm
                For ua = 0 To .Controls.Count - 1
                    If TypeOf .Controls.Item(ua) Is System.Windows.Forms.ComboBox Then
                        .Controls.Item(ua).Left = CInt(.Controls.Item(ua).Left * sin_SFX)
                        .Controls.Item(ua).Top = CInt(.Controls.Item(ua).Top * sin_SFY)
                        .Controls.Item(ua).Width = CInt(.Controls.Item(ua).Width * sin_SFX)
                    ElseIf TypeOf .Controls.Item(ua) Is System.Windows.Forms.Panel Then
                        .Controls.Item(ua).Left = CInt(.Controls.Item(ua).Left * sin_SFX)
                        .Controls.Item(ua).Top = CInt(.Controls.Item(ua).Top * sin_SFY)
                        .Controls.Item(ua).Width = CInt(.Controls.Item(ua).Width * sin_SFX)
                        .Controls.Item(ua).Height = CInt(.Controls.Item(ua).Height * sin_SFY)
                        Call Resize_Encapsulations(.Controls.Item(ua), sin_SFX, sin_SFY)
                    ElseIf TypeOf .Controls.Item(ua) Is System.Windows.Forms.GroupBox Then
                        .Controls.Item(ua).Left = CInt(.Controls.Item(ua).Left * sin_SFX)
                        .Controls.Item(ua).Top = CInt(.Controls.Item(ua).Top * sin_SFY)
                        .Controls.Item(ua).Width = CInt(.Controls.Item(ua).Width * sin_SFX)
                        .Controls.Item(ua).Height = CInt(.Controls.Item(ua).Height * sin_SFY)
                        Call Resize_Encapsulations(.Controls.Item(ua), sin_SFX, sin_SFY)
                    Else
                        .Controls.Item(ua).Left = CInt(.Controls.Item(ua).Left * sin_SFX)
                        .Controls.Item(ua).Top = CInt(.Controls.Item(ua).Top * sin_SFY)
                        .Controls.Item(ua).Width = CInt(.Controls.Item(ua).Width * sin_SFX)
                        .Controls.Item(ua).Height = CInt(.Controls.Item(ua).Height * sin_SFY)
                    End If
                    ' Each top-level control gets a new font of the same family at the scaled
                    ' size; the children of a Panel or GroupBox have already been moved by
                    ' Resize_Encapsulations before their parent's font changes.
                    .Controls.Item(ua).Font = New Font(.Controls.Item(ua).Font.Name, (.Controls.Item(ua).Font.Size * sin_SFZ))
                Next
            End With
        Catch ex As Exception
        End Try
    End Sub
End Module
