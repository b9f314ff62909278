' Copies one exam centre's correct-answer rows from a Jet (Access) database file into the SQL
' Server database named by the AcademicsSql setting. It runs when the matching menu item is
' clicked. The handler reads a centre code from the Ccentre text box and puts it in front of every
' copied question-paper code, so papers from different centres get distinct codes. SQL Server then
' runs one INSERT ... SELECT that reads the Jet file through OpenDataSource. Label1 shows progress
' and a message box reports any failure; text for other tables is built in the same way with the
' same prefix.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Friend Class Form1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu handler that needs no arguments: every input comes from the Ccentre box, the connection
    ''' setting and the fixed Jet file path.
    ''' </summary>
    Private Sub CorrectAnswersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorrectAnswersToolStripMenuItem.Click

        Dim testcode As String
        ' Trim strips leading and trailing spaces, so "  C01 " is stored as "C01" in every
        ' prefixed code.
        testcode = Trim(Ccentre.Text)
        ' A blank or all-space centre code stops the handler before any connection is opened, so
        ' nothing is written.
        If testcode = "" Then
            Exit Sub
        End If
        Dim cmdbuilder As SqlCommandBuilder
        Dim sql As String
        Dim sqlstring As String
        Dim constr As String
        Dim sqlcon As SqlConnection
        Dim dataAdapter1 As SqlDataAdapter
        Dim ds As DataSet

        ' SQL Server copies every row of the Jet correctanswers table, with no filter. The column
        ' lists match by position: Qpcode plus Cans1 to Cans225 on both sides, 226 in all, so
        ' adding or removing an answer column means changing both lists in step. The new Qpcode is
        ' the centre code joined in front of the old one, so centre "C01" and paper "Q12" become
        ' "C01Q12". OpenDataSource opens C:\eval.mdb on the machine running SQL Server, not the
        ' client.
        sql = "insert into correctanswers (Qpcode,	Cans1,	Cans2,	Cans3,	Cans4,	Cans5,	Cans6,	Cans7,	Cans8,	Cans9,	Cans10,	Cans11,	Cans12,	Cans13,	Cans14,	Cans15,	Cans16,	Cans17,	Cans18,	Cans19,	Cans20,	Cans21,	Cans22,	Cans23,	Cans24,	Cans25,	Cans26,	Cans27,	Cans28,	Cans29,	Cans30,	Cans31,	Cans32,	Cans33,	Cans34,	Cans35,	Cans36,	Cans37,	Cans38,	Cans39,	Cans40,	Cans41,	Cans42,	Cans43,	Cans44,	Cans45,	Cans46,	Cans47,	Cans48,	Cans49,	Cans50,	Cans51,	Cans52,	Cans53,	Cans54,	Cans55,	Cans56,	Cans57,	Cans58,	Cans59,	Cans60,	Cans61,	Cans62,	Cans63,	Cans64,	Cans65,	Cans66,	Cans67,	Cans68,	Cans69,	Cans70,	Cans71,	Cans72,	Cans73,	Cans74,	Cans75,	Cans76,	Cans77,	Cans78,	Cans79,	Cans80,	Cans81,	Cans82,	Cans83,	Cans84,	Cans85,	Cans86,	Cans87,	Cans88,	Cans89,	Cans90,	Cans91,	Cans92,	Cans93,	Cans94,	Cans95,	Cans96,	Cans97,	Cans98,	Cans99,	Cans100,	Cans101,	Cans102,	Cans103,	Cans104,	Cans105,	Cans106,	Cans107,	Cans108,	Cans109,	Cans110,	Cans111,	Cans112,	Cans113,	Cans114,	Cans115,	Cans116,	Cans117,	Cans118,	Cans119,	Cans120,	Cans121,	Cans122,	Cans123,	Cans124,	Cans125,	Cans126,	Cans127,	Cans128,	Cans129,	Cans130,	Cans131,	Cans132,	Cans133,	Cans134,	Cans135,	Cans136,	Cans137,	Cans138,	Cans139,	Cans140,	Cans141,	Cans142,	Cans143,	Cans144,	Cans145,	Cans146,	Cans147,	Cans148,	Cans149,	Cans150,	Cans151,	Cans152,	Cans153,	Cans154,	Cans155,	Cans156,	Cans157,	Cans158,	Cans159,	Cans160,	Cans161,	Cans162,	Cans163,	Cans164,	Cans165,	Cans166,	Cans167,	Cans168,	Cans169,	Cans170,	Cans171,	Cans172,	Cans173,	Cans174,	Cans175,	Cans176,	Cans177,	Cans178,	Cans179,	Cans180,	Cans181,	Cans182,	Cans183,	Cans184,	Cans185,	Cans186,	Cans187,	Cans188,	Cans189,	Cans190,	Cans191,	Cans192,	Cans193,	Cans194,	Cans195,	Cans196,	Cans197,	Cans198,	Cans199,	Cans200,	Cans201,	Cans202,	Cans203,	Cans204,	Cans205,	Cans206,	Cans207,	Cans208,	Cans209,	Cans210,	Cans211,	Cans212,	Cans213,	Cans214,	Cans215,	Cans216,	Cans217,	Cans218,	Cans219,	Cans220,	Cans221,	Cans222,	Cans223,	Cans224,	Cans225) SELECT @testcode+Qpcode,	Cans1,	Cans2,	Cans3,	Cans4,	Cans5,	Cans6,	Cans7,	Cans8,	Cans9,	Cans10,	Cans11,	Cans12,	Cans13,	Cans14,	Cans15,	Cans16,	Cans17,	Cans18,	Cans19,	Cans20,	Cans21,	Cans22,	Cans23,	Cans24,	Cans25,	Cans26,	Cans27,	Cans28,	Cans29,	Cans30,	Cans31,	Cans32,	Cans33,	Cans34,	Cans35,	Cans36,	Cans37,	Cans38,	Cans39,	Cans40,	Cans41,	Cans42,	Cans43,	Cans44,	Cans45,	Cans46,	Cans47,	Cans48,	Cans49,	Cans50,	Cans51,	Cans52,	Cans53,	Cans54,	Cans55,	Cans56,	Cans57,	Cans58,	Cans59,	Cans60,	Cans61,	Cans62,	Cans63,	Cans64,	Cans65,	Cans66,	Cans67,	Cans68,	Cans69,	Cans70,	Cans71,	Cans72,	Cans73,	Cans74,	Cans75,	Cans76,	Cans77,	Cans78,	Cans79,	Cans80,	Cans81,	Cans82,	Cans83,	Cans84,	Cans85,	Cans86,	Cans87,	Cans88,	Cans89,	Cans90,	Cans91,	Cans92,	Cans93,	Cans94,	Cans95,	Cans96,	Cans97,	Cans98,	Cans99,	Cans100,	Cans101,	Cans102,	Cans103,	Cans104,	Cans105,	Cans106,	Cans107,	Cans108,	Cans109,	Cans110,	Cans111,	Cans112,	Cans113,	Cans114,	Cans115,	Cans116,	Cans117,	Cans118,	Cans119,	Cans120,	Cans121,	Cans122,	Cans123,	Cans124,	Cans125,	Cans126,	Cans127,	Cans128,	Cans129,	Cans130,	Cans131,	Cans132,	Cans133,	Cans134,	Cans135,	Cans136,	Cans137,	Cans138,	Cans139,	Cans140,	Cans141,	Cans142,	Cans143,	Cans144,	Cans145,	Cans146,	Cans147,	Cans148,	Cans149,	Cans150,	Cans151,	Cans152,	Cans153,	Cans154,	Cans155,	Cans156,	Cans157,	Cans158,	Cans159,	Cans160,	Cans161,	Cans162,	Cans163,	Cans164,	Cans165,	Cans166,	Cans167,	Cans168,	Cans169,	Cans170,	Cans171,	Cans172,	Cans173,	Cans174,	Cans175,	Cans176,	Cans177,	Cans178,	Cans179,	Cans180,	Cans181,	Cans182,	Cans183,	Cans184,	Cans185,	Cans186,	Cans187,	Cans188,	Cans189,	Cans190,	Cans191,	Cans192,	Cans193,	Cans194,	Cans195,	Cans196,	Cans197,	Cans198,	Cans199,	Cans200,	Cans201,	Cans202,	Cans203,	Cans204,	Cans205,	Cans206,	Cans207,	Cans208,	Cans209,	Cans210,	Cans211,	Cans212,	Cans213,	Cans214,	Cans215,	Cans216,	Cans217,	Cans218,	Cans219,	Cans220,	Cans221,	Cans222,	Cans223,	Cans224,	Cans225 FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=<db-password>;')...[correctanswers] "
        ' Same prefixing pattern for the final table: StudentID, the prefixed Qpcode, the
        ' candidate fields, ans1 to ans225, then Rundate, Batch and sequence, all in matching
        ' order.
        sqlstring = "insert into final(StudentID,Qpcode,	Name,	Dob,	omrno,	Class,	Sitting,	Subject,	Qpset,	Cantevaluate,	Remarks,	Passrecord,	ans1,	ans2,	ans3,	ans4,	ans5,	ans6,	ans7,	ans8,	ans9,	ans10,	ans11,	ans12,	ans13,	ans14,	ans15,	ans16,	ans17,	ans18,	ans19,	ans20,	ans21,	ans22,	ans23,	ans24,	ans25,	ans26,	ans27,	ans28,	ans29,	ans30,	ans31,	ans32,	ans33,	ans34,	ans35,	ans36,	ans37,	ans38,	ans39,	ans40,	ans41,	ans42,	ans43,	ans44,	ans45,	ans46,	ans47,	ans48,	ans49,	ans50,	ans51,	ans52,	ans53,	ans54,	ans55,	ans56,	ans57,	ans58,	ans59,	ans60,	ans61,	ans62,	ans63,	ans64,	ans65,	ans66,	ans67,	ans68,	ans69,	ans70,	ans71,	ans72,	ans73,	ans74,	ans75,	ans76,	ans77,	ans78,	ans79,	ans80,	ans81,	ans82,	ans83,	ans84,	ans85,	ans86,	ans87,	ans88,	ans89,	ans90,	ans91,	ans92,	ans93,	ans94,	ans95,	ans96,	ans97,	ans98,	ans99,	ans100,	ans101,	ans102,	ans103,	ans104,	ans105,	ans106,	ans107,	ans108,	ans109,	ans110,	ans111,	ans112,	ans113,	ans114,	ans115,	ans116,	ans117,	ans118,	ans119,	ans120,	ans121,	ans122,	ans123,	ans124,	ans125,	ans126,	ans127,	ans128,	ans129,	ans130,	ans131,	ans132,	ans133,	ans134,	ans135,	ans136,	ans137,	ans138,	ans139,	ans140,	ans141,	ans142,	ans143,	ans144,	ans145,	ans146,	ans147,	ans148,	ans149,	ans150,	ans151,	ans152,	ans153,	ans154,	ans155,	ans156,	ans157,	ans158,	ans159,	ans160,	ans161,	ans162,	ans163,	ans164,	ans165,	ans166,	ans167,	ans168,	ans169,	ans170,	ans171,	ans172,	ans173,	ans174,	ans175,	ans176,	ans177,	ans178,	ans179,	ans180,	ans181,	ans182,	ans183,	ans184,	ans185,	ans186,	ans187,	ans188,	ans189,	ans190,	ans191,	ans192,	ans193,	ans194,	ans195,	ans196,	ans197,	ans198,	ans199,	ans200,	ans201,	ans202,	ans203,	ans204,	ans205,	ans206,	ans207,	ans208,	ans209,	ans210,	ans211,	ans212,	ans213,	ans214,	ans215,	ans216,	ans217,	ans218,	ans219,	ans220,	ans221,	ans222,	ans223,	ans224,	ans225,	Rundate,	Batch,	sequence) select StudentID,	@testcode+Qpcode,	Name,	Dob,	omrno,	Class,	Sitting,	Subject,	Qpset,	Cantevaluate,	Remarks,	Passrecord,	ans1,	ans2,	ans3,	ans4,	ans5,	ans6,	ans7,	ans8,	ans9,	ans10,	ans11,	ans12,	ans13,	ans14,	ans15,	ans16,	ans17,	ans18,	ans19,	ans20,	ans21,	ans22,	ans23,	ans24,	ans25,	ans26,	ans27,	ans28,	ans29,	ans30,	ans31,	ans32,	ans33,	ans34,	ans35,	ans36,	ans37,	ans38,	ans39,	ans40,	ans41,	ans42,	ans43,	ans44,	ans45,	ans46,	ans47,	ans48,	ans49,	ans50,	ans51,	ans52,	ans53,	ans54,	ans55,	ans56,	ans57,	ans58,	ans59,	ans60,	ans61,	ans62,	ans63,	ans64,	ans65,	ans66,	ans67,	ans68,	ans69,	ans70,	ans71,	ans72,	ans73,	ans74,	ans75,	ans76,	ans77,	ans78,	ans79,	ans80,	ans81,	ans82,	ans83,	ans84,	ans85,	ans86,	ans87,	ans88,	ans89,	ans90,	ans91,	ans92,	ans93,	ans94,	ans95,	ans96,	ans97,	ans98,	ans99,	ans100,	ans101,	ans102,	ans103,	ans104,	ans105,	ans106,	ans107,	ans108,	ans109,	ans110,	ans111,	ans112,	ans113,	ans114,	ans115,	ans116,	ans117,	ans118,	ans119,	ans120,	ans121,	ans122,	ans123,	ans124,	ans125,	ans126,	ans127,	ans128,	ans129,	ans130,	ans131,	ans132,	ans133,	ans134,	ans135,	ans136,	ans137,	ans138,	ans139,	ans140,	ans141,	ans142,	ans143,	ans144,	ans145,	ans146,	ans147,	ans148,	ans149,	ans150,	ans151,	ans152,	ans153,	ans154,	ans155,	ans156,	ans157,	ans158,	ans159,	ans160,	ans161,	ans162,	ans163,	ans164,	ans165,	ans166,	ans167,	ans168,	ans169,	ans170,	ans171,	ans172,	ans173,	ans174,	ans175,	ans176,	ans177,	ans178,	ans179,	ans180,	ans181,	ans182,	ans183,	ans184,	ans185,	ans186,	ans187,	ans188,	ans189,	ans190,	ans191,	ans192,	ans193,	ans194,	ans195,	ans196,	ans197,	ans198,	ans199,	ans200,	ans201,	ans202,	ans203,	ans204,	ans205,	ans206,	ans207,	ans208,	ans209,	ans210,	ans211,	ans212,	ans213,	ans214,	ans215,	ans216,	ans217,	ans218,	ans219,	ans220,	ans221,	ans222,	ans223,	ans224,	ans225,	Rundate,	Batch,	sequence FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=<db-password>;')...[final] "


        Dim marksql As String
        ' Only markingscheme rows with a non-null correctmarks are part of this copy; each row
        ' keeps its fromqn to toqn range and its group1 value.
        marksql = "insert into markingscheme (qpcode,	fromqn,	toqn,	correctmarks,	wrongmarks,	group1 ) select @testcode+qpcode,	fromqn,	toqn,	correctmarks,	wrongmarks,	group1 FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=<db-password>;')...[markingscheme]  where correctmarks is not null"
        Dim papercodesql As String
        Dim sqlcmd1 As SqlCommand
        Dim scheduleqpsql As String
        ' centrecode takes the bare centre code and qpcode the prefixed one. The source column
        ' remarks is written to remarkt.
        scheduleqpsql = "insert into testschedules (centrecode,qpcode,	testdate,	teststart,	testend,	batchlot,	venue,	examincharge,	remarkt)select @testcode,	@testcode+qpcode,	testdate,	teststart,	testend,	batchlot,	venue,	examincharge,	remarks FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=<db-password>;')...[testschedule]"
        ' Rows are taken from testschedule only where papertype is set. class and phase are
        ' written as null and shared as '*'. The source subjects1 to subjects6 columns feed
        ' subject1 to subject6.
        papercodesql = "insert into papercodes (centrecode,	qpcode,	class,	testtype,	papertype,	originallot,	phase,	shared,	maxmarks,	remarkp,	templatecode,	subject1,	subject2,	subject3,	subject4,	subject5,	subject6) select @testcode,	@testcode+qpcode,	null,	testtype,	papertype,	batchlot,	null,	'*',	maxmarks,	remarks,	templatecode,	subjects1,	subjects2,	subjects3,	subjects4,	subjects5,	subjects6 FROM OpenDataSource( 'Microsoft.Jet.OLEDB.4.0', 'Data Source=C:\eval.mdb;Jet OLEDB:Database Password=<db-password>;')...[testschedule]  where papertype is not null"



        ' The connection string comes from application settings, so the target database can change
        ' without changing this code.
        constr = My.Settings.AcademicsSql
        sqlcon = New SqlConnection()
        dataAdapter1 = New SqlDataAdapter
        sqlcmd1 = New SqlCommand()
        cmdbuilder = New SqlCommandBuilder()
        ds = New DataSet
        ' The label is set before the Try block, so after a failure it still reads "Converting"
        ' and the message box is the only sign of the error.
        Label1.Text = "Converting Correct Answers Table"
        Try

            If sqlcon.State = ConnectionState.Open Then
                sqlcon.Close()
            End If

            sqlcon.ConnectionString = constr
            ' Opening here is inside the Try, so a bad connection string or an unreachable server
            ' ends up in the Catch below.
            sqlcon.Open()
            sqlcmd1 = New SqlClient.SqlCommand(sql, sqlcon)
            ' The centre code goes in as a parameter rather than being joined into the SQL text.
            ' Because the code is a string, + in the statement joins text rather than adding
            ' numbers.
            sqlcmd1.Parameters.AddWithValue("@testcode", testcode)
            dataAdapter1 = New SqlClient.SqlDataAdapter()
            dataAdapter1.SelectCommand = sqlcmd1
            ds.Clear()
            ' Fill executes the command, and the insert happens entirely on the server. The copied
            ' rows go straight into correctanswers and are not kept in ds. Clicking again with the
            ' same code inserts the same rows again unless a key on correctanswers rejects them.
            dataAdapter1.Fill(ds, "correct")
            ' Reached only if the insert statement finished without raising an exception.
            Label1.Text = "Completed converting  Correct Answers."

        Catch ex As Exception
            ' Any failure, whether from the connection, a mismatched column, the Jet file or a
            ' duplicate key, shows the full exception text. The handler then returns normally.
            MsgBox("Error in copying correctanswers." & ex.ToString())

        Finally
            ' Runs on both success and failure and closes the connection.
            sqlcon.Dispose()
        End Try
    End Sub
End Class
