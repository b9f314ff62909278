' Copies exam-evaluation tables from an Access file into a SQL Server database, with one menu
' command per table. Each copy handler reads the centre code typed into Ccentre and builds an
' INSERT … SELECT whose source is an OpenDataSource query over the Jet file. It runs that
' statement on the server named by the AcademicsSql setting, putting the centre code in front of
' every copied paper code. The handlers share only the form controls Ccentre and Label1, and each
' opens and closes its own connection, so they can be run in any order. The exam papers command
' starts a separate executable instead.
Imports System.Data.SqlClient

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Copies every row of the Access final table into the SQL final table, prefixing Qpcode with
    ''' the centre code. It returns at once, touching nothing, when the centre box is blank.
    ''' </summary>
    Private Sub FinalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinalToolStripMenuItem.Click
        Dim xp As String
        ' Trim removes outer spaces, so " C01 " becomes the prefix "C01". A box holding only
        ' spaces counts as empty and stops the handler on the next line.
        xp = Trim(Ccentre.Text)
        If xp = "" Then Exit Sub
        Dim sqlstring As String
        Dim sqlcorrect As String
        Dim sqlmarking As String
        Dim sqltest As String
        Dim sqlpaper As String
        Dim constrng As String

        ' Describes an INSERT … SELECT from the Access correctanswers table. Its Qpcode is
        ' prefixed the same way, and the 225 answer columns are copied straight across.
        sqlcorrect = "insert into correctanswers (Qpcode,	Cans1,	Cans2,	Cans3,	Cans4,	Cans5,	Cans6,	Cans7,	Cans8,	Cans9,	Cans10,	Cans11,	Cans12,	Cans13,	Cans14,	Cans15,	Cans16,	Cans17,	Cans18,	Cans19,	Cans20,	Cans21,	Cans22,	Cans23,	Cans24,	Cans25,	Cans26,	Cans27,	Cans28,	Cans29,	Cans30,	Cans31,	Cans32,	Cans33,	Cans34,	Cans35,	Cans36,	Cans37,	Cans38,	Cans39,	Cans40,	Cans41,	Cans42,	Cans43,	Cans44,	Cans45,	Cans46,	Cans47,	Cans48,	Cans49,	Cans50,	Cans51,	Cans52,	Cans53,	Cans54,	Cans55,	Cans56,	Cans57,	Cans58,	Cans59,	Cans60,	Cans61,	Cans62,	Cans63,	Cans64,	Cans65,	Cans66,	Cans67,	Cans68,	Cans69,	Cans70,	Cans71,	Cans72,	Cans73,	Cans74,	Cans75,	Cans76,	Cans77,	Cans78,	Cans79,	Cans80,	Cans81,	Cans82,	Cans83,	Cans84,	Cans85,	Cans86,	Cans87,	Cans88,	Cans89,	Cans90,	Cans91,	Cans92,	Cans93,	Cans94,	Cans95,	Cans96,	Cans97,	Cans98,	Cans99,	Cans100,	Cans101,	Cans102,	Cans103,	Cans104,	Cans105,	Cans106,	Cans107,	Cans108,	Cans109,	Cans110,	Cans111,	Cans112,	Cans113,	Cans114,	Cans115,	Cans116,	Cans117,	Cans118,	Cans119,	Cans120,	Cans121,	Cans122,	Cans123,	Cans124,	Cans125,	Cans126,	Cans127,	Cans128,	Cans129,	Cans130,	Cans131,	Cans132,	Cans133,	Cans134,	Cans135,	Cans136,	Cans137,	Cans138,	Cans139,	Cans140,	Cans141,	Cans142,	Cans143,	Cans144,	Cans145,	Cans146,	Cans147,	Cans148,	Cans149,	Cans150,	Cans151,	Cans152,	Cans153,	Cans154,	Cans155,	Cans156,	Cans157,	Cans158,	Cans159,	Cans160,	Cans161,	Cans162,	Cans163,	Cans164,	Cans165,	Cans166,	Cans167,	Cans168,	Cans169,	Cans170,	Cans171,	Cans172,	Cans173,	Cans174,	Cans175,	Cans176,	Cans177,	Cans178,	Cans179,	Cans180,	Cans181,	Cans182,	Cans183,	Cans184,	Cans185,	Cans186,	Cans187,	Cans188,	Cans189,	Cans190,	Cans191,	Cans192,	Cans193,	Cans194,	Cans195,	Cans196,	Cans197,	Cans198,	Cans199,	Cans200,	Cans201,	Cans202,	Cans203,	Cans204,	Cans205,	Cans206,	Cans207,	Cans208,	Cans209,	Cans210,	Cans211,	Cans212,	Cans213,	Cans214,	Cans215,	Cans216,	Cans217,	Cans218,	Cans219,	Cans220,	Cans221,	Cans222,	Cans223,	Cans224,	Cans225) SELECT '" & xp & "'+Qpcode,	Cans1,	Cans2,	Cans3,	Cans4,	Cans5,	Cans6,	Cans7,	Cans8,	Cans9,	Cans10,	Cans11,	Cans12,	Cans13,	Cans14,	Cans15,	Cans16,	Cans17,	Cans18,	Cans19,	Cans20,	Cans21,	Cans22,	Cans23,	Cans24,	Cans25,	Cans26,	Cans27,	Cans28,	Cans29,	Cans30,	Cans31,	Cans32,	Cans33,	Cans34,	Cans35,	Cans36,	Cans37,	Cans38,	Cans39,	Cans40,	Cans41,	Cans42,	Cans43,	Cans44,	Cans45,	Cans46,	Cans47,	Cans48,	Cans49,	Cans50,	Cans51,	Cans52,	Cans53,	Cans54,	Cans55,	Cans56,	Cans57,	Cans58,	Cans59,	Cans60,	Cans61,	Cans62,	Cans63,	Cans64,	Cans65,	Cans66,	Cans67,	Cans68,	Cans69,	Cans70,	Cans71,	Cans72,	Cans73,	Cans74,	Cans75,	Cans76,	Cans77,	Cans78,	Cans79,	Cans80,	Cans81,	Cans82,	Cans83,	Cans84,	Cans85,	Cans86,	Cans87,	Cans88,	Cans89,	Cans90,	Cans91,	Cans92,	Cans93,	Cans94,	Cans95,	Cans96,	Cans97,	Cans98,	Cans99,	Cans100,	Cans101,	Cans102,	Cans103,	Cans104,	Cans105,	Cans106,	Cans107,	Cans108,	Cans109,	Cans110,	Cans111,	Cans112,	Cans113,	Cans114,	Cans115,	Cans116,	Cans117,	Cans118,	Cans119,	Cans120,	Cans121,	Cans122,	Cans123,	Cans124,	Cans125,	Cans126,	Cans127,	Cans128,	Cans129,	Cans130,	Cans131,	Cans132,	Cans133,	Cans134,	Cans135,	Cans136,	Cans137,	Cans138,	Cans139,	Cans140,	Cans141,	Cans142,	Cans143,	Cans144,	Cans145,	Cans146,	Cans147,	Cans148,	Cans149,	Cans150,	Cans151,	Cans152,	Cans153,	Cans154,	Cans155,	Cans156,	Cans157,	Cans158,	Cans159,	Cans160,	Cans161,	Cans162,	Cans163,	Cans164,	Cans165,	Cans166,	Cans167,	Cans168,	Cans169,	Cans170,	Cans171,	Cans172,	Cans173,	Cans174,	Cans175,	Cans176,	Cans177,	Cans178,	Cans179,	Cans180,	Cans181,	Cans182,	Cans183,	Cans184,	Cans185,	Cans186,	Cans187,	Cans188,	Cans189,	Cans190,	Cans191,	Cans192,	Cans193,	Cans194,	Cans195,	Cans196,	Cans197,	Cans198,	Cans199,	Cans200,	Cans201,	Cans202,	Cans203,	Cans204,	Cans205,	Cans206,	Cans207,	Cans208,	Cans209,	Cans210,	Cans211,	Cans212,	Cans213,	Cans214,	Cans215,	Cans216,	Cans217,	Cans218,	Cans219,	Cans220,	Cans221,	Cans222,	Cans223,	Cans224,	Cans225 FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER;')...[correctanswers] "

        ' This is the statement executed below. @xp is bound to the centre code, and T-SQL + on
        ' strings concatenates, so xp "C01" with Qpcode "123" is stored as "C01123". The insert
        ' and select lists pair up by position, so a column added to one must go at the same place
        ' in the other. OpenDataSource makes SQL Server itself open C:\eval.mdb through the Jet
        ' provider. The path is therefore resolved on the server machine, and the server must
        ' allow ad hoc distributed queries.
        sqlstring = "insert into final(StudentID,Qpcode,	Name,	Dob,	omrno,	Class,	Sitting,	Subject,	Qpset,	Cantevaluate,	Remarks,	Passrecord,	ans1,	ans2,	ans3,	ans4,	ans5,	ans6,	ans7,	ans8,	ans9,	ans10,	ans11,	ans12,	ans13,	ans14,	ans15,	ans16,	ans17,	ans18,	ans19,	ans20,	ans21,	ans22,	ans23,	ans24,	ans25,	ans26,	ans27,	ans28,	ans29,	ans30,	ans31,	ans32,	ans33,	ans34,	ans35,	ans36,	ans37,	ans38,	ans39,	ans40,	ans41,	ans42,	ans43,	ans44,	ans45,	ans46,	ans47,	ans48,	ans49,	ans50,	ans51,	ans52,	ans53,	ans54,	ans55,	ans56,	ans57,	ans58,	ans59,	ans60,	ans61,	ans62,	ans63,	ans64,	ans65,	ans66,	ans67,	ans68,	ans69,	ans70,	ans71,	ans72,	ans73,	ans74,	ans75,	ans76,	ans77,	ans78,	ans79,	ans80,	ans81,	ans82,	ans83,	ans84,	ans85,	ans86,	ans87,	ans88,	ans89,	ans90,	ans91,	ans92,	ans93,	ans94,	ans95,	ans96,	ans97,	ans98,	ans99,	ans100,	ans101,	ans102,	ans103,	ans104,	ans105,	ans106,	ans107,	ans108,	ans109,	ans110,	ans111,	ans112,	ans113,	ans114,	ans115,	ans116,	ans117,	ans118,	ans119,	ans120,	ans121,	ans122,	ans123,	ans124,	ans125,	ans126,	ans127,	ans128,	ans129,	ans130,	ans131,	ans132,	ans133,	ans134,	ans135,	ans136,	ans137,	ans138,	ans139,	ans140,	ans141,	ans142,	ans143,	ans144,	ans145,	ans146,	ans147,	ans148,	ans149,	ans150,	ans151,	ans152,	ans153,	ans154,	ans155,	ans156,	ans157,	ans158,	ans159,	ans160,	ans161,	ans162,	ans163,	ans164,	ans165,	ans166,	ans167,	ans168,	ans169,	ans170,	ans171,	ans172,	ans173,	ans174,	ans175,	ans176,	ans177,	ans178,	ans179,	ans180,	ans181,	ans182,	ans183,	ans184,	ans185,	ans186,	ans187,	ans188,	ans189,	ans190,	ans191,	ans192,	ans193,	ans194,	ans195,	ans196,	ans197,	ans198,	ans199,	ans200,	ans201,	ans202,	ans203,	ans204,	ans205,	ans206,	ans207,	ans208,	ans209,	ans210,	ans211,	ans212,	ans213,	ans214,	ans215,	ans216,	ans217,	ans218,	ans219,	ans220,	ans221,	ans222,	ans223,	ans224,	ans225,	Rundate,	Batch,	sequence) select StudentID,	@xp+Qpcode,	Name,	Dob,	omrno,	Class,	Sitting,	Subject,	Qpset,	Cantevaluate,	Remarks,	Passrecord,	ans1,	ans2,	ans3,	ans4,	ans5,	ans6,	ans7,	ans8,	ans9,	ans10,	ans11,	ans12,	ans13,	ans14,	ans15,	ans16,	ans17,	ans18,	ans19,	ans20,	ans21,	ans22,	ans23,	ans24,	ans25,	ans26,	ans27,	ans28,	ans29,	ans30,	ans31,	ans32,	ans33,	ans34,	ans35,	ans36,	ans37,	ans38,	ans39,	ans40,	ans41,	ans42,	ans43,	ans44,	ans45,	ans46,	ans47,	ans48,	ans49,	ans50,	ans51,	ans52,	ans53,	ans54,	ans55,	ans56,	ans57,	ans58,	ans59,	ans60,	ans61,	ans62,	ans63,	ans64,	ans65,	ans66,	ans67,	ans68,	ans69,	ans70,	ans71,	ans72,	ans73,	ans74,	ans75,	ans76,	ans77,	ans78,	ans79,	ans80,	ans81,	ans82,	ans83,	ans84,	ans85,	ans86,	ans87,	ans88,	ans89,	ans90,	ans91,	ans92,	ans93,	ans94,	ans95,	ans96,	ans97,	ans98,	ans99,	ans100,	ans101,	ans102,	ans103,	ans104,	ans105,	ans106,	ans107,	ans108,	ans109,	ans110,	ans111,	ans112,	ans113,	ans114,	ans115,	ans116,	ans117,	ans118,	ans119,	ans120,	ans121,	ans122,	ans123,	ans124,	ans125,	ans126,	ans127,	ans128,	ans129,	ans130,	ans131,	ans132,	ans133,	ans134,	ans135,	ans136,	ans137,	ans138,	ans139,	ans140,	ans141,	ans142,	ans143,	ans144,	ans145,	ans146,	ans147,	ans148,	ans149,	ans150,	ans151,	ans152,	ans153,	ans154,	ans155,	ans156,	ans157,	ans158,	ans159,	ans160,	ans161,	ans162,	ans163,	ans164,	ans165,	ans166,	ans167,	ans168,	ans169,	ans170,	ans171,	ans172,	ans173,	ans174,	ans175,	ans176,	ans177,	ans178,	ans179,	ans180,	ans181,	ans182,	ans183,	ans184,	ans185,	ans186,	ans187,	ans188,	ans189,	ans190,	ans191,	ans192,	ans193,	ans194,	ans195,	ans196,	ans197,	ans198,	ans199,	ans200,	ans201,	ans202,	ans203,	ans204,	ans205,	ans206,	ans207,	ans208,	ans209,	ans210,	ans211,	ans212,	ans213,	ans214,	ans215,	ans216,	ans217,	ans218,	ans219,	ans220,	ans221,	ans222,	ans223,	ans224,	ans225,	Rundate,	Batch,	sequence FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER;')...[final] "

        ' Describes a copy of markingscheme rows with the prefixed qpcode. Rows whose correctmarks
        ' is null are left out by the where clause.
        sqlmarking = "insert into markingscheme (qpcode,	fromqn,	toqn,	correctmarks,	wrongmarks,	group1 ) select '" & xp & "'+qpcode,	fromqn,	toqn,	correctmarks,	wrongmarks,	group1 FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER;')...[markingscheme]  where correctmarks is not null"

        sqltest = "insert into testschedules (centrecode,qpcode,	testdate,	teststart,	testend,	batchlot,	venue,	examincharge,	remarkt)select '" & xp & "',	'" & xp & "'+qpcode,	testdate,	teststart,	testend,	batchlot,	venue,	examincharge,	remarks FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER;')...[testschedule]"

        ' Describes a papercodes insert fed from the Access testschedule table, matching the one
        ' the Papercodes command runs.
        sqlpaper = "insert into papercodes (centrecode,	qpcode,	class,	testtype,	papertype,	originallot,	phase,	shared,	maxmarks,	remarkp,	templatecode,	subject1,	subject2,	subject3,	subject4,	subject5,	subject6) select '" & xp & "',	'" & xp & "'+qpcode,	null,	testtype,	papertype,	batchlot,	null,	'*',	maxmarks,	remarks,	templatecode,	subjects1,	subjects2,	subjects3,	subjects4,	subjects5,	subjects6 FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER;')...[testschedule]  where papertype is not null"

        ' Every handler reads the target database from this same application setting.
        constrng = My.Settings.AcademicsSql


        Dim cn1 As New SqlConnection
        Dim cm1 As New SqlCommand
        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        Dim cb1 As New SqlCommandBuilder
        ' Setting Text does not repaint the label while this handler blocks the UI thread. The
        ' form is only redrawn once messages are processed, at DoEvents or when the handler
        ' returns.
        Label1.Text = "Converting Final."
        Try
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If

            cn1.ConnectionString = constrng
            ' A bad connection string or an unreachable server throws here and goes straight to
            ' the Catch block.
            cn1.Open()

            cm1 = New SqlCommand(sqlstring, cn1)
            ' AddWithValue types the parameter from the .NET String, so SQL Server receives the
            ' centre code as nvarchar.
            cm1.Parameters.AddWithValue("@xp", xp)
            da1 = New SqlDataAdapter
            da1.SelectCommand = cm1
            ds1.Clear()
            ' Fill runs the command as a reader. An INSERT returns no result set, so ds1 receives
            ' no rows and the call serves only to execute the insert. The whole copy is one
            ' statement, so a failure partway rolls back every row it inserted. Running the
            ' command again inserts the rows again; nothing here checks for rows copied earlier.
            da1.Fill(ds1, "final")

            Label1.Text = "Completed converting Final table."
            ' DoEvents processes pending messages so the completion text is painted before the
            ' handler finishes.
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            ' ex.ToString carries the SQL Server error text and the stack trace. The Exit Sub that
            ' follows still runs the Finally block.
            MsgBox("Error in copying Final." + ex.ToString)
            Exit Sub

        Finally
            ' Closes the connection on both the success path and the error path.
            cn1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the SQL papercodes table from the Access testschedule table, skipping rows whose
    ''' papertype is null. It does nothing when the centre box is blank.
    ''' </summary>
    Private Sub PapercodesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PapercodesToolStripMenuItem.Click
        Dim xp As String
        xp = Trim(Ccentre.Text)
        If xp = "" Then Exit Sub
        Dim sqlstring As String
        Dim constrng As String

        ' convert(varchar(4), qpcode) turns a numeric qpcode into text before the +. That makes +
        ' a concatenation, so xp "C01" with qpcode 57 becomes "C0157"; without the convert, SQL
        ' Server would try to add the two as numbers. The centre code also fills centrecode. Class
        ' and phase are written as null and shared as "*". batchlot goes into originallot, remarks
        ' into remarkp, and subjects1–6 into subject1–6.
        sqlstring = "insert into papercodes (centrecode,	qpcode,	class,	testtype,	papertype,	originallot,	phase,	shared,	maxmarks,	remarkp,	templatecode,	subject1,	subject2,	subject3,	subject4,	subject5,	subject6) select @xp,	@xp+convert(varchar(4),qpcode),	null,	testtype,	papertype,	batchlot,	null,	'*',	maxmarks,	remarks,	templatecode,	subjects1,	subjects2,	subjects3,	subjects4,	subjects5,	subjects6 FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER;')...[testschedule]  where papertype is not null"
        constrng = My.Settings.AcademicsSql


        Dim cn1 As New SqlConnection
        Dim cm1 As New SqlCommand
        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        Dim cb1 As New SqlCommandBuilder
        Label1.Text = "Converting Papercodes."
        Try
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If

            cn1.ConnectionString = constrng
            cn1.Open()

            cm1 = New SqlCommand(sqlstring, cn1)
            ' The one @xp parameter feeds both the centrecode column and the qpcode prefix.
            cm1.Parameters.AddWithValue("@xp", xp)
            da1 = New SqlDataAdapter
            da1.SelectCommand = cm1
            ds1.Clear()
            ' The table name given to Fill is arbitrary, because the insert produces no rows to
            ' store.
            da1.Fill(ds1, "papers")

            Label1.Text = "Completed converting Papercodes."
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            ' An error leaves Label1 showing "Converting Papercodes.", since the completion text
            ' is set only in the Try block.
            MsgBox("Error in copying Papercodes." + ex.ToString)
            Exit Sub

        Finally
            cn1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every row of the Access testschedule table into the SQL testschedules table, with no
    ''' filter. It does nothing when the centre box is blank.
    ''' </summary>
    Private Sub TestSchedulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestSchedulesToolStripMenuItem.Click
        Dim xp As String
        xp = Trim(Ccentre.Text)
        If xp = "" Then Exit Sub
        Dim sqlstring As String
        Dim constrng As String

        ' The centre code goes into centrecode and also prefixes qpcode, which is converted to
        ' text first just as in the papercodes copy. The source remarks column lands in remarkt,
        ' and all other columns keep their names.
        sqlstring = "insert into testschedules (centrecode,qpcode,	testdate,	teststart,	testend,	batchlot,	venue,	examincharge,	remarkt)select @xp,	@xp+ convert(varchar(4),qpcode),	testdate,	teststart,	testend,	batchlot,	venue,	examincharge,	remarks FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER;')...[testschedule]"
        constrng = My.Settings.AcademicsSql


        Dim cn1 As New SqlConnection
        Dim cm1 As New SqlCommand
        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        Dim cb1 As New SqlCommandBuilder
        Label1.Text = "Converting Testschedules."
        Try
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If

            cn1.ConnectionString = constrng
            cn1.Open()

            cm1 = New SqlCommand(sqlstring, cn1)
            cm1.Parameters.AddWithValue("@xp", xp)
            da1 = New SqlDataAdapter
            da1.SelectCommand = cm1
            ds1.Clear()
            ' As in the other handlers, Fill here only executes the insert; no rows come back into
            ' ds1.
            da1.Fill(ds1, "tschedule")

            Label1.Text = "Completed converting Testschedules."
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            MsgBox("Error in copying Test schedule." + ex.ToString)
            Exit Sub

        Finally
            cn1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Launches exampapers.exe from this program's own folder, passing along this program's first
    ''' two command-line arguments.
    ''' </summary>
    Private Sub ExamPapersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExamPapersToolStripMenuItem.Click
        ' GetCommandLineArgs(0) is this program's path, so indexes 1 and 2 are the first two real
        ' arguments, and the program is expected to have been started with at least two. They are
        ' joined with a single space, so an argument that itself contains a space reaches the
        ' child as more than one argument. Process.Start returns without waiting for the child to
        ' finish.
        Process.Start(Application.StartupPath & "\exampapers.exe", Environment.GetCommandLineArgs(1) & " " & Environment.GetCommandLineArgs(2))

    End Sub

    ''' <summary>
    ''' Copies the Access marks table into the SQL marks table with QPCode prefixed by the centre
    ''' code. It does nothing when the centre box is blank.
    ''' </summary>
    Private Sub MarksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarksToolStripMenuItem.Click
        Dim xp As String
        xp = Trim(Ccentre.Text)
        If xp = "" Then Exit Sub
        Dim sqlstring As String
        Dim constrng As String

        ' The where clause skips rows missing either qpcode or studentid. Unlike the papercodes
        ' and testschedules copies, QPCode is concatenated without a convert, so the source column
        ' must already be text for + to concatenate. Name, OMRSheetno and mark1–mark225 are copied
        ' by position.
        sqlstring = "insert into marks (StudentID, Name, OMRSheetno, QPCode, mark1, mark2, mark3, mark4, mark5, mark6, mark7, mark8, mark9, mark10, mark11, mark12, mark13, mark14, mark15, mark16, mark17, mark18, mark19, mark20, mark21, mark22, mark23, mark24, mark25, mark26, mark27, mark28, mark29, mark30, mark31, mark32, mark33, mark34, mark35, mark36, mark37, mark38, mark39, mark40, mark41, mark42, mark43, mark44, mark45, mark46, mark47, mark48, mark49, mark50, mark51, mark52, mark53, mark54, mark55, mark56, mark57, mark58, mark59, mark60, mark61, mark62, mark63, mark64, mark65, mark66, mark67, mark68, mark69, mark70, mark71, mark72, mark73, mark74, mark75, mark76, mark77, mark78, mark79, mark80, mark81, mark82, mark83, mark84, mark85, mark86, mark87, mark88, mark89, mark90, mark91, mark92, mark93, mark94, mark95, mark96, mark97, mark98, mark99, mark100, mark101, mark102, mark103, mark104, mark105, mark106, mark107, mark108, mark109, mark110, mark111, mark112, mark113, mark114, mark115, mark116, mark117, mark118, mark119, mark120, mark121, mark122, mark123, mark124, mark125, mark126, mark127, mark128, mark129, mark130, mark131, mark132, mark133, mark134, mark135, mark136, mark137, mark138, mark139, mark140, mark141, mark142, mark143, mark144, mark145, mark146, mark147, mark148, mark149, mark150, mark151, mark152, mark153, mark154, mark155, mark156, mark157, mark158, mark159, mark160, mark161, mark162, mark163, mark164, mark165, mark166, mark167, mark168, mark169, mark170, mark171, mark172, mark173, mark174, mark175, mark176, mark177, mark178, mark179, mark180, mark181, mark182, mark183, mark184, mark185, mark186, mark187, mark188, mark189, mark190, mark191, mark192, mark193, mark194, mark195, mark196, mark197, mark198, mark199, mark200, mark201, mark202, mark203, mark204, mark205, mark206, mark207, mark208, mark209, mark210, mark211, mark212, mark213, mark214, mark215, mark216, mark217, mark218, mark219, mark220, mark221, mark222, mark223, mark224, mark225 ) select StudentID, Name, OMRSheetno, @xp+QPCode, mark1, mark2, mark3, mark4, mark5, mark6, mark7, mark8, mark9, mark10, mark11, mark12, mark13, mark14, mark15, mark16, mark17, mark18, mark19, mark20, mark21, mark22, mark23, mark24, mark25, mark26, mark27, mark28, mark29, mark30, mark31, mark32, mark33, mark34, mark35, mark36, mark37, mark38, mark39, mark40, mark41, mark42, mark43, mark44, mark45, mark46, mark47, mark48, mark49, mark50, mark51, mark52, mark53, mark54, mark55, mark56, mark57, mark58, mark59, mark60, mark61, mark62, mark63, mark64, mark65, mark66, mark67, mark68, mark69, mark70, mark71, mark72, mark73, mark74, mark75, mark76, mark77, mark78, mark79, mark80, mark81, mark82, mark83, mark84, mark85, mark86, mark87, mark88, mark89, mark90, mark91, mark92, mark93, mark94, mark95, mark96, mark97, mark98, mark99, mark100, mark101, mark102, mark103, mark104, mark105, mark106, mark107, mark108, mark109, mark110, mark111, mark112, mark113, mark114, mark115, mark116, mark117, mark118, mark119, mark120, mark121, mark122, mark123, mark124, mark125, mark126, mark127, mark128, mark129, mark130, mark131, mark132, mark133, mark134, mark135, mark136, mark137, mark138, mark139, mark140, mark141, mark142, mark143, mark144, mark145, mark146, mark147, mark148, mark149, mark150, mark151, mark152, mark153, mark154, mark155, mark156, mark157, mark158, mark159, mark160, mark161, mark162, mark163, mark164, mark165, mark166, mark167, mark168, mark169, mark170, mark171, mark172, mark173, mark174, mark175, mark176, mark177, mark178, mark179, mark180, mark181, mark182, mark183, mark184, mark185, mark186, mark187, mark188, mark189, mark190, mark191, mark192, mark193, mark194, mark195, mark196, mark197, mark198, mark199, mark200, mark201, mark202, mark203, mark204, mark205, mark206, mark207, mark208, mark209, mark210, mark211, mark212, mark213, mark214, mark215, mark216, mark217, mark218, mark219, mark220, mark221, mark222, mark223, mark224, mark225 FROM OpenDataSource('Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER;')...[marks] where qpcode is not null and studentid is not null"
        constrng = My.Settings.AcademicsSql

        Dim cn1 As New SqlConnection
        Dim cm1 As New SqlCommand
        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        Dim cb1 As New SqlCommandBuilder
        Label1.Text = "Converting Marks table."
        Try
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If

            cn1.ConnectionString = constrng
            cn1.Open()

            cm1 = New SqlCommand(sqlstring, cn1)
            ' The parameter is bound the same way as in the other copies, as the nvarchar prefix
            ' for QPCode.
            cm1.Parameters.AddWithValue("@xp", xp)
            da1 = New SqlDataAdapter
            da1.SelectCommand = cm1
            ds1.Clear()
            ' The single INSERT statement either stores all qualifying rows or, on error, none of
            ' them.
            da1.Fill(ds1, "marks")
        Catch ex As Exception
            MsgBox("Error in copying Marks." + ex.ToString)
            ' Exit Sub here skips the completion message below, because that message sits after
            ' End Try rather than inside the Try block.
            Exit Sub

        Finally
            ' Closes the connection whether the insert succeeded or failed.
            cn1.Close()
        End Try
        ' Reached only when the copy succeeded, because the error path has already returned.
        Label1.Text = "Completed converting Marks table."
        System.Windows.Forms.Application.DoEvents()
    End Sub


End Class
