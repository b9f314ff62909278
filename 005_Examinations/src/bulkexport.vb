' Copies rows with StudentID, Qpcode and ans1 to ans225 columns from an Excel workbook into SQL
' Server tables, and runs server-side checks on them. The upload and master-load buttons share one
' chain. checksheetname picks the file and reads Sheet1's header into s1. checkcols or checkcols1
' compares those names by position, and checktotal counts the rows. The full sheet is then read
' into the shared table s1x and split across four threads that insert row by row, while the UI
' thread polls the shared counters. Each helper reports through the ERROR_CODE field, which
' callers read instead of return values. The bulk buttons instead copy the whole sheet into
' dbo.responset and run a procedure whose result code, matched by substring, picks the message and
' whether showerror fills the grid.
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows

Partial Public Class bulkexport
    Inherits Window
    ''' <summary>
    ''' SqlClient connection string read by getedatap5, the only method shown that uses it.
    ''' </summary>
    Dim CN5s As String = My.Settings.EExaminations
    ''' <summary>
    ''' Path from the most recent file dialog, set by checksheetname, Button1_Click and
    ''' Button2_Click. It is spliced into the OLE DB Data Source, so each later workbook connection
    ''' targets the last file picked.
    ''' </summary>
    Dim strFilename = ""
    Dim centre As Object = defaultsccode
    Dim qp6 As String
    Dim batchcode As String
    ''' <summary>
    ''' Shared by every method and read by the four copy threads. Holds s1 (the header probe) and
    ''' s1x (the count, then the full sheet). Clear only empties rows; s1 is dropped before each
    ''' probe, but the s1x column set persists across runs in this window and later fills append
    ''' any unmatched column at the end.
    ''' </summary>
    Dim dsclientx As New DataSet
    Dim pitem1 As String
    Dim citem1 As String
    ''' <summary>
    ''' Status channel between the helpers and the handlers. checksheetname and the column checks
    ''' set 0 for pass and 1 for failure, and the column checks set 2 on an exception. checktotal
    ''' stores the row count here. Handlers reset it to 0, call the helper, then test this field.
    ''' </summary>
    Dim ERROR_CODE As Integer
    Dim enos_invalid = ""
    Dim qpcodes_invalid = ""
    Dim dsClientt As New DataSet
    ''' <summary>
    ''' The one OLE DB connection to the chosen workbook, reused by every Excel read. Each method
    ''' that opens it first closes it if it is open, because Open on an already open connection
    ''' throws.
    ''' </summary>
    Dim conClientt As New OleDbConnection
    Dim daClientt As New OleDbDataAdapter
    Dim cmdBuilderClientt As New OleDbCommandBuilder
    Dim sqlClientt As New OleDbCommand
    Dim dsClientt1 As New DataSet
    Dim conClientt1 As New OleDbConnection
    Dim daClientt1 As New OleDbDataAdapter
    Dim cmdBuilderClientt1 As New OleDbCommandBuilder
    Dim sqlClientt1 As New OleDbCommand
    Dim reg_data = 0
    Dim enos = 99
    Dim dsClients As New DataSet
    Dim conClients As New OleDbConnection
    Dim daClients As New OleDbDataAdapter
    Dim cmdBuilderClients As New OleDbCommandBuilder
    Dim sqlClients As New OleDbCommand
    Dim pitem2 As String
    Dim citem2 As String
    ''' <summary>
    ''' Rows written by the copy threads in the current run. The workers increment it under cntLock,
    ''' and the UI polling loop reads it for the progress text.
    ''' </summary>
    Dim inserted_cnt = 0
    ''' <summary>
    ''' Lock guarding inserted_cnt, invalid_eno and err_in while the four worker threads update
    ''' them.
    ''' </summary>
    Dim cntLock As New Object
    ''' <summary>
    ''' Midpoint of the sheet rows, rowtotal / 2 rounded up, set before the workers start. The
    ''' workers use it to split rows into a first half (rows 0 to m1) and a second half (rows after
    ''' m1), each shared out by odd and even index.
    ''' </summary>
    Dim m1 = 0
    Dim evalstatus As Integer
    Dim blot = ""
    Dim totrows = 0
    Dim aval
    ''' <summary>
    ''' Count of rows whose insert threw in the current run. The handlers reset it, and the master
    ''' load shows it when finished.
    ''' </summary>
    Dim invalid_eno = 0
    Dim invalid_qp = 0
    Dim differed_qp = 0
    Dim differed_batch = 0
    ''' <summary>
    ''' Completion signal shared with background threads. In an upload each worker adds 1 when its
    ''' loop ends, and the UI waits for 4. In the validity check, checknow sets 3 on success or 2 on
    ''' failure, and the UI waits while it is 0.
    ''' </summary>
    Dim err_in
    Dim err_out
    Dim qpa = ""
    ''' <summary>
    ''' The same 238 expected header names, in the same order, as the list inside checkcols.
    ''' </summary>
    Dim cnames() As Object = {"StudentID", "Qpcode", "Name", "Dob", "omrno", "Class", "Sitting", "Subject", "Qpset", "Cantevaluate", "Remarks", "Passrecord", "ans1", "ans2", "ans3", "ans4", "ans5", "ans6", "ans7", "ans8", "ans9", "ans10", "ans11", "ans12", "ans13", "ans14", "ans15", "ans16", "ans17", "ans18", "ans19", "ans20", "ans21", "ans22", "ans23", "ans24", "ans25", "ans26", "ans27", "ans28", "ans29", "ans30", "ans31", "ans32", "ans33", "ans34", "ans35", "ans36", "ans37", "ans38", "ans39", "ans40", "ans41", "ans42", "ans43", "ans44", "ans45", "ans46", "ans47", "ans48", "ans49", "ans50", "ans51", "ans52", "ans53", "ans54", "ans55", "ans56", "ans57", "ans58", "ans59", "ans60", "ans61", "ans62", "ans63", "ans64", "ans65", "ans66", "ans67", "ans68", "ans69", "ans70", "ans71", "ans72", "ans73", "ans74", "ans75", "ans76", "ans77", "ans78", "ans79", "ans80", "ans81", "ans82", "ans83", "ans84", "ans85", "ans86", "ans87", "ans88", "ans89", "ans90", "ans91", "ans92", "ans93", "ans94", "ans95", "ans96", "ans97", "ans98", "ans99", "ans100", "ans101", "ans102", "ans103", "ans104", "ans105", "ans106", "ans107", "ans108", "ans109", "ans110", "ans111", "ans112", "ans113", "ans114", "ans115", "ans116", "ans117", "ans118", "ans119", "ans120", "ans121", "ans122", "ans123", "ans124", "ans125", "ans126", "ans127", "ans128", "ans129", "ans130", "ans131", "ans132", "ans133", "ans134", "ans135", "ans136", "ans137", "ans138", "ans139", "ans140", "ans141", "ans142", "ans143", "ans144", "ans145", "ans146", "ans147", "ans148", "ans149", "ans150", "ans151", "ans152", "ans153", "ans154", "ans155", "ans156", "ans157", "ans158", "ans159", "ans160", "ans161", "ans162", "ans163", "ans164", "ans165", "ans166", "ans167", "ans168", "ans169", "ans170", "ans171", "ans172", "ans173", "ans174", "ans175", "ans176", "ans177", "ans178", "ans179", "ans180", "ans181", "ans182", "ans183", "ans184", "ans185", "ans186", "ans187", "ans188", "ans189", "ans190", "ans191", "ans192", "ans193", "ans194", "ans195", "ans196", "ans197", "ans198", "ans199", "ans200", "ans201", "ans202", "ans203", "ans204", "ans205", "ans206", "ans207", "ans208", "ans209", "ans210", "ans211", "ans212", "ans213", "ans214", "ans215", "ans216", "ans217", "ans218", "ans219", "ans220", "ans221", "ans222", "ans223", "ans224", "ans225", "centrecode"}
    ''' <summary>
    ''' OLE DB form of the Examinations setting, with the SQLOLEDB provider prefixed so the OleDb
    ''' classes can reach SQL Server. The copy threads and showit each build their own connections
    ''' from it.
    ''' </summary>
    Dim cConnectionString As String = "Provider=SQLOLEDB;" & My.Settings.Examinations

    ''' <summary>
    ''' Runs the named stored procedure on a new connection from CN5s and returns its first result
    ''' set as a DataTable. cmd must already carry its parameters; this method sets type, text,
    ''' connection and a 1000-second timeout, then disposes cmd. Open happens before the Try, so a
    ''' connection failure reaches the caller as an exception.
    ''' </summary>
    Private Function getedatap5(ByVal sp_name As String, ByVal cmd As System.Data.SqlClient.SqlCommand) As DataTable
        Dim cn As New System.Data.SqlClient.SqlConnection(CN5s)
        cn.Open()
        Dim dta As New System.Data.SqlClient.SqlDataAdapter
        Dim rvdt As New DataTable
        cmd.CommandType = System.Data.CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn
        cmd.CommandTimeout = 1000
        dta = New System.Data.SqlClient.SqlDataAdapter(cmd)
        Try
            dta.Fill(rvdt)
        Catch ex As Exception

            ' A failed Fill becomes a one-cell result so callers can branch on it like a procedure
            ' result. Exception text containing publish gives Ecc = P1 and text containing UNIQUE
            ' gives P2; publish is tested first, so text with both gives P1. Any other error is
            ' shown and the table is returned as Fill left it.
            If InStr(ex.ToString, "publish") > 0 Then
                rvdt.Columns.Add("Ecc")
                rvdt.Rows.Add("P1")

            Else
                If InStr(ex.ToString, "UNIQUE") > 0 Then
                    rvdt.Columns.Add("Ecc")
                    rvdt.Rows.Add("P2")

                Else
                    MsgBox(ex.ToString)
                End If
            End If

        Finally
        End Try
        ' Reached on both paths because the Catch does not rethrow, so the command is disposed and
        ' the connection closed either way.
        cmd.Dispose()
        cn.Close()
        Return rvdt
    End Function

    ''' <summary>
    ''' Fills the status labels with the account from defaultuser and the input rules before any
    ''' button is used. Later steps overwrite these same labels with progress.
    ''' </summary>
    Private Sub bulkexport1_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles bulkexport1.Loaded
        Upstat.Text = "Going to upload in " + defaultuser + " account."
        Upstat2.Text = "Sheet Name should be sheet1."
        Upstat3.Text = "Studentid should be 13 Digits."
        Upstat4.Text = "Qpcode should be 8 digits."
        Upstat5.Text = "Centrecode should be 2 digit."
        Upstat6.Text = "............."
        Upstat7.Text = "............."
        Upstat8.Text = "............."
        Upstat9.Text = "............."
    End Sub

    ''' <summary>
    ''' Asks for a workbook, points conClientt at it and reads Sheet1's header into dsclientx table
    ''' s1, which checkcols and checkcols1 compare next. Sets ERROR_CODE to 1 when the dialog is
    ''' cancelled or the query fails, otherwise 0, and returns that value.
    ''' </summary>
    Private Function checksheetname() As Integer
        Dim fname As Integer = 0
        Dim ofd As New Microsoft.Win32.OpenFileDialog()
        With ofd
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"
            ' ShowDialog returns a nullable Boolean; .Value is True only when a file was chosen,
            ' so a cancel takes the Else branch.
            If .ShowDialog.Value Then
                strFilename = .FileName
            Else
                ERROR_CODE = 1
                Return ERROR_CODE
            End If
        End With
        ofd = Nothing

        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If
        ' The provider is chosen by substring: a path containing .xlsx uses ACE 12.0, and anything
        ' else, such as .xls, uses Jet 4.0. HDR=YES makes the first sheet row the column names.
        If InStr(strFilename, ".xlsx") > 0 Then
            conClientt.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else
            conClientt.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
        End If

        ' Open is outside the Try, so a failure to open the file raises here rather than setting
        ' ERROR_CODE to 1.
        conClientt.Open()
        Try
            ' TOP 1 keeps the read small because only the column names are needed. The fixed name
            ' [Sheet1$] means a workbook without that sheet makes this Fill throw, which gives
            ' ERROR_CODE 1.
            sqlClientt = New OleDbCommand("Select top 1  * from [Sheet1$]", conClientt)
            daClientt.SelectCommand = sqlClientt
            ' Clear empties every table's rows, and s1 is also removed, so the new column set
            ' comes only from this file rather than being merged with the previous one.
            dsclientx.Clear()
            If dsclientx.Tables.Contains("s1") Then dsclientx.Tables.Remove("s1")
            daClientt.Fill(dsclientx, "s1")
            ERROR_CODE = 0
        Catch ex As Exception
            ERROR_CODE = 1
        End Try
        Return ERROR_CODE
    End Function

    ''' <summary>
    ''' Compares s1's header names with the 238 expected names by position, ignoring case.
    ''' ERROR_CODE is 0 only when all 238 positions match. Columns past the 238th are not examined,
    ''' and a sheet with fewer columns fails because missing positions are not counted. Example: a
    ''' third column named FullName leaves c at 237 and gives 1. An exception, such as s1 being
    ''' absent, gives 2.
    ''' </summary>
    Private Function checkcols() As Integer
        Try
            Dim v
            Dim columns() As String = {"StudentID", "Qpcode", "Name", "Dob", "omrno", "Class", "Sitting", "Subject", "Qpset", "Cantevaluate", "Remarks", "Passrecord", "ans1", "ans2", "ans3", "ans4", "ans5", "ans6", "ans7", "ans8", "ans9", "ans10", "ans11", "ans12", "ans13", "ans14", "ans15", "ans16", "ans17", "ans18", "ans19", "ans20", "ans21", "ans22", "ans23", "ans24", "ans25", "ans26", "ans27", "ans28", "ans29", "ans30", "ans31", "ans32", "ans33", "ans34", "ans35", "ans36", "ans37", "ans38", "ans39", "ans40", "ans41", "ans42", "ans43", "ans44", "ans45", "ans46", "ans47", "ans48", "ans49", "ans50", "ans51", "ans52", "ans53", "ans54", "ans55", "ans56", "ans57", "ans58", "ans59", "ans60", "ans61", "ans62", "ans63", "ans64", "ans65", "ans66", "ans67", "ans68", "ans69", "ans70", "ans71", "ans72", "ans73", "ans74", "ans75", "ans76", "ans77", "ans78", "ans79", "ans80", "ans81", "ans82", "ans83", "ans84", "ans85", "ans86", "ans87", "ans88", "ans89", "ans90", "ans91", "ans92", "ans93", "ans94", "ans95", "ans96", "ans97", "ans98", "ans99", "ans100", "ans101", "ans102", "ans103", "ans104", "ans105", "ans106", "ans107", "ans108", "ans109", "ans110", "ans111", "ans112", "ans113", "ans114", "ans115", "ans116", "ans117", "ans118", "ans119", "ans120", "ans121", "ans122", "ans123", "ans124", "ans125", "ans126", "ans127", "ans128", "ans129", "ans130", "ans131", "ans132", "ans133", "ans134", "ans135", "ans136", "ans137", "ans138", "ans139", "ans140", "ans141", "ans142", "ans143", "ans144", "ans145", "ans146", "ans147", "ans148", "ans149", "ans150", "ans151", "ans152", "ans153", "ans154", "ans155", "ans156", "ans157", "ans158", "ans159", "ans160", "ans161", "ans162", "ans163", "ans164", "ans165", "ans166", "ans167", "ans168", "ans169", "ans170", "ans171", "ans172", "ans173", "ans174", "ans175", "ans176", "ans177", "ans178", "ans179", "ans180", "ans181", "ans182", "ans183", "ans184", "ans185", "ans186", "ans187", "ans188", "ans189", "ans190", "ans191", "ans192", "ans193", "ans194", "ans195", "ans196", "ans197", "ans198", "ans199", "ans200", "ans201", "ans202", "ans203", "ans204", "ans205", "ans206", "ans207", "ans208", "ans209", "ans210", "ans211", "ans212", "ans213", "ans214", "ans215", "ans216", "ans217", "ans218", "ans219", "ans220", "ans221", "ans222", "ans223", "ans224", "ans225", "centrecode"}
            Dim Instruction() As String = New String(250) {}
            Dim Instruction1() As String = New String(250) {}

            Dim i As Integer = 0
            Dim c As Integer = 0
            For i = 0 To columns.Length - 1
                If i <= dsclientx.Tables("s1").Columns.Count - 1 Then
                    If UCase(columns(i)) = UCase(dsclientx.Tables("s1").Columns(i).ToString) Then
                        c = c + 1
                    Else
                        ' Mismatches are recorded as sheet-name and expected-name pairs. v starts
                        ' as Nothing, which VB treats as 0 when used as an index, and both arrays
                        ' last only for this call.
                        Instruction(v) = dsclientx.Tables("s1").Columns(i).ToString()
                        Instruction1(v) = columns(i)
                        v = v + 1
                    End If
                Else
                    Instruction(v) = ""
                    Instruction1(v) = columns(i)
                    v = v + 1
                End If
            Next i

            ' Closes the workbook connection left open by checksheetname; checktotal reopens it.
            If conClientt.State = ConnectionState.Open Then conClientt.Close()
            If Not (c = columns.Length) Then
                ERROR_CODE = 1
            Else
                ERROR_CODE = 0
            End If
        Catch ex As Exception
            ERROR_CODE = 2
            MsgBox("Error in checking Column names.")
        End Try
        Return ERROR_CODE
    End Function

    ''' <summary>
    ''' Same positional, case-insensitive check as checkcols, but only for the first two columns,
    ''' StudentID then Qpcode. Anything after them is ignored, so ERROR_CODE 0 needs only those two
    ''' headers in that order.
    ''' </summary>
    Private Function checkcols1() As Integer
        Try
            Dim v
            Dim columns() As String = {"StudentID", "Qpcode"}
            Dim Instruction() As String = New String(250) {}
            Dim Instruction1() As String = New String(250) {}

            Dim i As Integer = 0
            Dim c As Integer = 0
            For i = 0 To columns.Length - 1
                If i <= dsclientx.Tables("s1").Columns.Count - 1 Then
                    If UCase(columns(i)) = UCase(dsclientx.Tables("s1").Columns(i).ToString) Then
                        c = c + 1
                    Else
                        Instruction(v) = dsclientx.Tables("s1").Columns(i).ToString()
                        Instruction1(v) = columns(i)
                        v = v + 1
                    End If
                Else
                    Instruction(v) = ""
                    Instruction1(v) = columns(i)
                    v = v + 1
                End If
            Next i

            If conClientt.State = ConnectionState.Open Then conClientt.Close()
            If Not (c = columns.Length) Then
                ERROR_CODE = 1
            Else
                ERROR_CODE = 0
            End If
        Catch ex As Exception
            ERROR_CODE = 2
            MsgBox("Error in checking Column names.")
        End Try
        Return ERROR_CODE
    End Function

    ''' <summary>
    ''' Counts Sheet1's data rows into dsclientx table s1x and stores the count in ERROR_CODE as
    ''' well as returning it; with HDR=YES the header row is not counted. The handlers later fill
    ''' the full sheet into this same s1x. The count column therefore stays as column 0, with every
    ''' sheet column one place to the right, which is why the copy threads read sheet data from
    ''' index 1.
    ''' </summary>
    Private Function checktotal() As String
        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If
        conClientt.Open()

        sqlClientt = New OleDbCommand("Select  count(*) from [Sheet1$]", conClientt)
        daClientt.SelectCommand = sqlClientt
        dsclientx.Clear()
        daClientt.Fill(dsclientx, "s1x")
        ' Rows(0) is the count row because Clear removed the earlier rows. Item(0) is the count
        ' column, since it was the first column s1x ever received.
        ERROR_CODE = dsclientx.Tables("s1x").Rows(0).Item(0)
        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If
        Return ERROR_CODE

    End Function

    ''' <summary>
    ''' Full upload: runs checksheetname, checkcols and checktotal in that order and stops at the
    ''' first failure. It then reads all of Sheet1 into s1x and copies it to response_temp with
    ''' movrec1S to movrec4S. Each check depends on the one before: checkcols reads s1 from
    ''' checksheetname, and checktotal reopens the path picked there. The handler stays in its
    ''' polling loop until all four workers finish.
    ''' </summary>
    Private Sub Movedata_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Movedata.Click

        ' Reset before each step because the helpers report only through this field. A cancelled
        ' dialog also yields 1, so it shows the sheet-name message.
        ERROR_CODE = 0
        checksheetname()
        If ERROR_CODE = 0 Then
            Upstat2.Text = "Sheet name accepted."
        ElseIf ERROR_CODE = 1 Then
            MsgBox("Error in accessing Excel sheet, Sheet name should be sheet1 / File is open.")
            Exit Sub
        End If

        ERROR_CODE = 0
        checkcols()
        If ERROR_CODE = 0 Then
            Upstat3.Text = "Column names are correct."
        ElseIf ERROR_CODE = 1 Then
            MsgBox("Incorrect Column names. please check.")
            Exit Sub
        Else
            MsgBox("Error in checking. Please retry.")
            Exit Sub
        End If

        ERROR_CODE = 0
        ' The return value is ignored and the count is read back from ERROR_CODE. A zero count
        ' stops here, so the row split below never runs on an empty sheet, where movrec2S would
        ' ask for row 0.
        checktotal()
        If ERROR_CODE > 0 Then
            Upstat4.Text = "Trying to upload " & ERROR_CODE & " records."
        Else
            MsgBox("No records found to upload.")
            Exit Sub
        End If
        Dim rowtotal As Integer
        inserted_cnt = 0
        err_in = 0
        invalid_eno = 0

        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If
        conClientt.Open()

        sqlClientt = New OleDbCommand("Select  *  from [Sheet1$]", conClientt)
        daClientt.SelectCommand = sqlClientt
        ' Clear removes the count row but keeps s1x's columns, so the count column stays at
        ' position 0 ahead of the sheet's columns.
        dsclientx.Clear()
        daClientt.Fill(dsclientx, "s1x")
        rowtotal = dsclientx.Tables("s1x").Rows.Count
        m1 = 0
        ' m1 is rowtotal / 2 rounded up. With 10 rows, m1 = 5: movrec2S takes rows 0, 2, 4,
        ' movrec1S takes 1, 3, 5, movrec3S takes 6, 8 and movrec4S takes 7, 9. With 7 rows, m1 = 4
        ' and the sets are 0, 2, 4 / 1, 3 / 5 / 6. In both examples every row goes to exactly one
        ' thread.
        If rowtotal Mod 2 = 0 Then
            m1 = rowtotal / 2
        Else
            m1 = (rowtotal + 1) / 2
        End If


        ' All four threads read s1x and m1 without locking and write only their counters under
        ' cntLock. s1x must stay unchanged until they finish, which the loop below ensures by
        ' holding the UI thread.
        Dim thread1 As New System.Threading.Thread(AddressOf movrec1S)
        thread1.Start()
        Dim thread2 As New System.Threading.Thread(AddressOf movrec2S)
        thread2.Start()

        Dim thread3 As New System.Threading.Thread(AddressOf movrec3S)
        thread3.Start()

        Dim thread4 As New System.Threading.Thread(AddressOf movrec4S)
        thread4.Start()

        ' Busy-waits on the UI thread until each worker has added 1 to err_in, refreshing the
        ' progress text from inserted_cnt on every pass. Per-row insert errors are caught inside
        ' the workers, so a thread with failed rows still reaches its increment.
        Do While Not (err_in = 4)
            Upstat5.Text = "Copying records " & inserted_cnt.ToString & " of " & dsclientx.Tables("s1x").Rows.Count.ToString
            System.Windows.Forms.Application.DoEvents()
            Upstat5.UpdateLayout()
        Loop

        MsgBox("Completed copying the records.")
    End Sub
    ''' <summary>
    ''' Worker for the even rows from 0 up to m1. It uses the response_temp select, filtered on
    ''' studentid '999', as the schema for filldata and as the base from which OleDbCommandBuilder
    ''' derives the INSERT. It then sends one row per Update, so a failing row does not stop the
    ''' rest.
    ''' </summary>
    Private Sub movrec2S()
        Dim sqlx As String

        sqlx = "StudentID,Qpcode,Name,Dob,omrno,Class,Sitting,Subject,Qpset,Cantevaluate,Remarks,Passrecord,ans1,ans2,ans3,ans4,ans5,ans6,ans7,ans8,ans9,ans10,ans11,ans12,ans13,ans14,ans15,ans16,ans17,ans18,ans19,ans20,ans21,ans22,ans23,ans24,ans25,ans26,ans27,ans28,ans29,ans30,ans31,ans32,ans33,ans34,ans35,ans36,ans37,ans38,ans39,ans40,ans41,ans42,ans43,ans44,ans45,ans46,ans47,ans48,ans49,ans50,ans51,ans52,ans53,ans54,ans55,ans56,ans57,ans58,ans59,ans60,ans61,ans62,ans63,ans64,ans65,ans66,ans67,ans68,ans69,ans70,ans71,ans72,ans73,ans74,ans75,ans76,ans77,ans78,ans79,ans80,ans81,ans82,ans83,ans84,ans85,ans86,ans87,ans88,ans89,ans90,ans91,ans92,ans93,ans94,ans95,ans96,ans97,ans98,ans99,ans100,ans101,ans102,ans103,ans104,ans105,ans106,ans107,ans108,ans109,ans110,ans111,ans112,ans113,ans114,ans115,ans116,ans117,ans118,ans119,ans120,ans121,ans122,ans123,ans124,ans125,ans126,ans127,ans128,ans129,ans130,ans131,ans132,ans133,ans134,ans135,ans136,ans137,ans138,ans139,ans140,ans141,ans142,ans143,ans144,ans145,ans146,ans147,ans148,ans149,ans150,ans151,ans152,ans153,ans154,ans155,ans156,ans157,ans158,ans159,ans160,ans161,ans162,ans163,ans164,ans165,ans166,ans167,ans168,ans169,ans170,ans171,ans172,ans173,ans174,ans175,ans176,ans177,ans178,ans179,ans180,ans181,ans182,ans183,ans184,ans185,ans186,ans187,ans188,ans189,ans190,ans191,ans192,ans193,ans194,ans195,ans196,ans197,ans198,ans199,ans200,ans201,ans202,ans203,ans204,ans205,ans206,ans207,ans208,ans209,ans210,ans211,ans212,ans213,ans214,ans215,ans216,ans217,ans218,ans219,ans220,ans221,ans222,ans223,ans224,ans225,centrecode"

        Dim strConn As String = cConnectionString
        Dim conn As New OleDbConnection(strConn)
        Dim ds3 As New DataSet
        ' The select lists the 238 sheet columns followed by response_creator and
        ' response_createdon, so filldata columns 0 to 239 line up with the indexes written below.
        Dim da As New OleDbDataAdapter("select " & sqlx & ",response_creator,response_createdon from response_temp where studentid='999'", strConn)
        Dim cmd As New OleDbCommandBuilder(da)
        da.Fill(ds3, "filldata")

        Dim dr1 As DataRow
        ' Visits rows 0, 2, 4 and so on up to m1. With m1 = 5 that is 0, 2, 4; row 5 belongs to
        ' movrec1S.
        For i = 0 To m1 Step 2
            dr1 = dsclientx.Tables("s1x").Rows(i)
            Dim dr = ds3.Tables("filldata").NewRow
            ' last counts the s1x columns, including checktotal's count column at position 0. For
            ' a full 238-column sheet last = 239, so bt runs from 1 to 238 and s1x column bt lands
            ' in filldata column bt - 1.
            Dim last = dsclientx.Tables("s1x").Columns.Count
            For bt = 1 To last - 1
                ' filldata column 11, Passrecord in the select list, is written as 0 instead of
                ' the sheet's value.
                If bt = 12 Then
                    dr(bt - 1) = 0
                Else
                    ' On the final s1x column the value goes to bt - 1, and the next two columns
                    ' get defaultuser and the current time as yyyy-MM-dd HH:mm text. With last =
                    ' 239, bt = 238 writes centrecode to 237, the user to 238 (response_creator)
                    ' and the time to 239 (response_createdon).
                    If last - bt = 1 Then
                        dr(bt - 1) = dr1(bt).ToString
                        dr(bt) = defaultuser
                        dr(bt + 1) = Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm")
                    Else
                        ' A DBNull or empty cell gives an empty string here and is skipped, so
                        ' that column keeps its default instead of storing an empty string.
                        If dr1(bt).ToString = "" Then
                        Else
                            dr(bt - 1) = dr1(bt).ToString
                        End If
                    End If
                End If
            Next
            ' Each row is added and sent on its own Update, so an exception belongs to this row
            ' alone. A successful Update accepts the row, so later Updates do not send it again.
            ds3.Tables("filldata").Rows.Add(dr)
            Try
                da.Update(ds3, "filldata")
                SyncLock cntLock
                    inserted_cnt = inserted_cnt + 1
                End SyncLock
            Catch ex As Exception
                SyncLock cntLock
                    invalid_eno = invalid_eno + 1
                End SyncLock
                ' Delete on a newly added row removes it from the table, so the next Update does
                ' not retry the failed row.
                dr.Delete()
            End Try
        Next i
        ' Signals this worker's completion to the polling loop in Movedata_Click.
        SyncLock cntLock
            err_in = err_in + 1
        End SyncLock
    End Sub

    ''' <summary>
    ''' Same copying as movrec2S for the odd rows from 1 up to m1. Math.Min caps the end at the last
    ''' row index: with one data row, m1 = 1 and the last index is 0, so this loop does not run.
    ''' </summary>
    Private Sub movrec1S()
        Dim sqlx As String

        sqlx = "StudentID,Qpcode,Name,Dob,omrno,Class,Sitting,Subject,Qpset,Cantevaluate,Remarks,Passrecord,ans1,ans2,ans3,ans4,ans5,ans6,ans7,ans8,ans9,ans10,ans11,ans12,ans13,ans14,ans15,ans16,ans17,ans18,ans19,ans20,ans21,ans22,ans23,ans24,ans25,ans26,ans27,ans28,ans29,ans30,ans31,ans32,ans33,ans34,ans35,ans36,ans37,ans38,ans39,ans40,ans41,ans42,ans43,ans44,ans45,ans46,ans47,ans48,ans49,ans50,ans51,ans52,ans53,ans54,ans55,ans56,ans57,ans58,ans59,ans60,ans61,ans62,ans63,ans64,ans65,ans66,ans67,ans68,ans69,ans70,ans71,ans72,ans73,ans74,ans75,ans76,ans77,ans78,ans79,ans80,ans81,ans82,ans83,ans84,ans85,ans86,ans87,ans88,ans89,ans90,ans91,ans92,ans93,ans94,ans95,ans96,ans97,ans98,ans99,ans100,ans101,ans102,ans103,ans104,ans105,ans106,ans107,ans108,ans109,ans110,ans111,ans112,ans113,ans114,ans115,ans116,ans117,ans118,ans119,ans120,ans121,ans122,ans123,ans124,ans125,ans126,ans127,ans128,ans129,ans130,ans131,ans132,ans133,ans134,ans135,ans136,ans137,ans138,ans139,ans140,ans141,ans142,ans143,ans144,ans145,ans146,ans147,ans148,ans149,ans150,ans151,ans152,ans153,ans154,ans155,ans156,ans157,ans158,ans159,ans160,ans161,ans162,ans163,ans164,ans165,ans166,ans167,ans168,ans169,ans170,ans171,ans172,ans173,ans174,ans175,ans176,ans177,ans178,ans179,ans180,ans181,ans182,ans183,ans184,ans185,ans186,ans187,ans188,ans189,ans190,ans191,ans192,ans193,ans194,ans195,ans196,ans197,ans198,ans199,ans200,ans201,ans202,ans203,ans204,ans205,ans206,ans207,ans208,ans209,ans210,ans211,ans212,ans213,ans214,ans215,ans216,ans217,ans218,ans219,ans220,ans221,ans222,ans223,ans224,ans225,centrecode"

        Dim strConn As String = cConnectionString
        Dim conn As New OleDbConnection(strConn)
        Dim ds3 As New DataSet
        Dim da As New OleDbDataAdapter("select " & sqlx & ",response_creator,response_createdon from response_temp where studentid='999'", strConn)
        Dim cmd As New OleDbCommandBuilder(da)
        da.Fill(ds3, "filldata")

        Dim dr1 As DataRow
        For i = 1 To Math.Min(CInt(Int(m1)), dsclientx.Tables("s1x").Rows.Count - 1) Step 2
            dr1 = dsclientx.Tables("s1x").Rows(i)
            Dim dr = ds3.Tables("filldata").NewRow
            Dim last = dsclientx.Tables("s1x").Columns.Count
            For bt = 1 To last - 1
                If bt = 12 Then
                    dr(bt - 1) = 0
                Else
                    If last - bt = 1 Then
                        dr(bt - 1) = dr1(bt).ToString
                        dr(bt) = defaultuser
                        dr(bt + 1) = Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm")
                    Else
                        If dr1(bt).ToString = "" Then
                        Else
                            dr(bt - 1) = dr1(bt).ToString
                        End If
                    End If
                End If
            Next
            ds3.Tables("filldata").Rows.Add(dr)
            Try
                da.Update(ds3, "filldata")
                SyncLock cntLock
                    inserted_cnt = inserted_cnt + 1
                End SyncLock
            Catch ex As Exception
                SyncLock cntLock
                    invalid_eno = invalid_eno + 1
                End SyncLock
                dr.Delete()
            End Try
        Next i
        SyncLock cntLock
            err_in = err_in + 1
        End SyncLock
    End Sub

    ''' <summary>
    ''' Same copying as movrec2S for rows m1 + 1, m1 + 3 and so on to the end. With 7 rows, m1 = 4
    ''' and it copies row 5 only.
    ''' </summary>
    Private Sub movrec3S()
        Dim sqlx As String
        sqlx = "StudentID,Qpcode,Name,Dob,omrno,Class,Sitting,Subject,Qpset,Cantevaluate,Remarks,Passrecord,ans1,ans2,ans3,ans4,ans5,ans6,ans7,ans8,ans9,ans10,ans11,ans12,ans13,ans14,ans15,ans16,ans17,ans18,ans19,ans20,ans21,ans22,ans23,ans24,ans25,ans26,ans27,ans28,ans29,ans30,ans31,ans32,ans33,ans34,ans35,ans36,ans37,ans38,ans39,ans40,ans41,ans42,ans43,ans44,ans45,ans46,ans47,ans48,ans49,ans50,ans51,ans52,ans53,ans54,ans55,ans56,ans57,ans58,ans59,ans60,ans61,ans62,ans63,ans64,ans65,ans66,ans67,ans68,ans69,ans70,ans71,ans72,ans73,ans74,ans75,ans76,ans77,ans78,ans79,ans80,ans81,ans82,ans83,ans84,ans85,ans86,ans87,ans88,ans89,ans90,ans91,ans92,ans93,ans94,ans95,ans96,ans97,ans98,ans99,ans100,ans101,ans102,ans103,ans104,ans105,ans106,ans107,ans108,ans109,ans110,ans111,ans112,ans113,ans114,ans115,ans116,ans117,ans118,ans119,ans120,ans121,ans122,ans123,ans124,ans125,ans126,ans127,ans128,ans129,ans130,ans131,ans132,ans133,ans134,ans135,ans136,ans137,ans138,ans139,ans140,ans141,ans142,ans143,ans144,ans145,ans146,ans147,ans148,ans149,ans150,ans151,ans152,ans153,ans154,ans155,ans156,ans157,ans158,ans159,ans160,ans161,ans162,ans163,ans164,ans165,ans166,ans167,ans168,ans169,ans170,ans171,ans172,ans173,ans174,ans175,ans176,ans177,ans178,ans179,ans180,ans181,ans182,ans183,ans184,ans185,ans186,ans187,ans188,ans189,ans190,ans191,ans192,ans193,ans194,ans195,ans196,ans197,ans198,ans199,ans200,ans201,ans202,ans203,ans204,ans205,ans206,ans207,ans208,ans209,ans210,ans211,ans212,ans213,ans214,ans215,ans216,ans217,ans218,ans219,ans220,ans221,ans222,ans223,ans224,ans225,centrecode"

        Dim strConn As String = cConnectionString
        Dim conn As New OleDbConnection(strConn)
        Dim ds3 As New DataSet
        Dim da As New OleDbDataAdapter("select " & sqlx & ",response_creator,response_createdon from response_temp where studentid='999'", strConn)
        Dim cmd As New OleDbCommandBuilder(da)
        da.Fill(ds3, "filldata")

        Dim dr1 As DataRow
        For i = m1 + 1 To dsclientx.Tables("s1x").Rows.Count - 1 Step 2
            dr1 = dsclientx.Tables("s1x").Rows(i)
            Dim dr = ds3.Tables("filldata").NewRow
            Dim last = dsclientx.Tables("s1x").Columns.Count
            For bt = 1 To last - 1
                If bt = 12 Then
                    dr(bt - 1) = 0
                Else
                    If last - bt = 1 Then
                        dr(bt - 1) = dr1(bt).ToString
                        dr(bt) = defaultuser
                        dr(bt + 1) = Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm")
                    Else
                        If dr1(bt).ToString = "" Then
                        Else
                            dr(bt - 1) = dr1(bt).ToString
                        End If
                    End If
                End If
            Next
            ds3.Tables("filldata").Rows.Add(dr)
            Try
                da.Update(ds3, "filldata")
                SyncLock cntLock
                    inserted_cnt = inserted_cnt + 1
                End SyncLock
            Catch ex As Exception
                SyncLock cntLock
                    invalid_eno = invalid_eno + 1
                End SyncLock
                dr.Delete()
            End Try
        Next i
        SyncLock cntLock
            err_in = err_in + 1
        End SyncLock
    End Sub

    ''' <summary>
    ''' Same copying as movrec2S for rows m1 + 2, m1 + 4 and so on to the end. With 10 rows, m1 = 5
    ''' and it copies rows 7 and 9.
    ''' </summary>
    Private Sub movrec4S()
        Dim sqlx As String

        sqlx = "StudentID,Qpcode,Name,Dob,omrno,Class,Sitting,Subject,Qpset,Cantevaluate,Remarks,Passrecord,ans1,ans2,ans3,ans4,ans5,ans6,ans7,ans8,ans9,ans10,ans11,ans12,ans13,ans14,ans15,ans16,ans17,ans18,ans19,ans20,ans21,ans22,ans23,ans24,ans25,ans26,ans27,ans28,ans29,ans30,ans31,ans32,ans33,ans34,ans35,ans36,ans37,ans38,ans39,ans40,ans41,ans42,ans43,ans44,ans45,ans46,ans47,ans48,ans49,ans50,ans51,ans52,ans53,ans54,ans55,ans56,ans57,ans58,ans59,ans60,ans61,ans62,ans63,ans64,ans65,ans66,ans67,ans68,ans69,ans70,ans71,ans72,ans73,ans74,ans75,ans76,ans77,ans78,ans79,ans80,ans81,ans82,ans83,ans84,ans85,ans86,ans87,ans88,ans89,ans90,ans91,ans92,ans93,ans94,ans95,ans96,ans97,ans98,ans99,ans100,ans101,ans102,ans103,ans104,ans105,ans106,ans107,ans108,ans109,ans110,ans111,ans112,ans113,ans114,ans115,ans116,ans117,ans118,ans119,ans120,ans121,ans122,ans123,ans124,ans125,ans126,ans127,ans128,ans129,ans130,ans131,ans132,ans133,ans134,ans135,ans136,ans137,ans138,ans139,ans140,ans141,ans142,ans143,ans144,ans145,ans146,ans147,ans148,ans149,ans150,ans151,ans152,ans153,ans154,ans155,ans156,ans157,ans158,ans159,ans160,ans161,ans162,ans163,ans164,ans165,ans166,ans167,ans168,ans169,ans170,ans171,ans172,ans173,ans174,ans175,ans176,ans177,ans178,ans179,ans180,ans181,ans182,ans183,ans184,ans185,ans186,ans187,ans188,ans189,ans190,ans191,ans192,ans193,ans194,ans195,ans196,ans197,ans198,ans199,ans200,ans201,ans202,ans203,ans204,ans205,ans206,ans207,ans208,ans209,ans210,ans211,ans212,ans213,ans214,ans215,ans216,ans217,ans218,ans219,ans220,ans221,ans222,ans223,ans224,ans225,centrecode"

        Dim strConn As String = cConnectionString
        Dim conn As New OleDbConnection(strConn)
        Dim ds3 As New DataSet
        Dim da As New OleDbDataAdapter("select " & sqlx & ",response_creator,response_createdon from response_temp where studentid='999'", strConn)
        Dim cmd As New OleDbCommandBuilder(da)
        da.Fill(ds3, "filldata")

        Dim dr1 As DataRow
        For i = m1 + 2 To dsclientx.Tables("s1x").Rows.Count - 1 Step 2
            dr1 = dsclientx.Tables("s1x").Rows(i)
            Dim dr = ds3.Tables("filldata").NewRow
            Dim last = dsclientx.Tables("s1x").Columns.Count
            For bt = 1 To last - 1
                If bt = 12 Then
                    dr(bt - 1) = 0
                Else
                    If last - bt = 1 Then
                        dr(bt - 1) = dr1(bt).ToString
                        dr(bt) = defaultuser
                        dr(bt + 1) = Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm")
                    Else
                        If dr1(bt).ToString = "" Then
                        Else
                            dr(bt - 1) = dr1(bt).ToString
                        End If
                    End If
                End If
            Next
            ds3.Tables("filldata").Rows.Add(dr)
            Try
                da.Update(ds3, "filldata")
                SyncLock cntLock
                    inserted_cnt = inserted_cnt + 1
                End SyncLock
            Catch ex As Exception
                SyncLock cntLock
                    invalid_eno = invalid_eno + 1
                End SyncLock
                dr.Delete()
            End Try
        Next i
        SyncLock cntLock
            err_in = err_in + 1
        End SyncLock

    End Sub

    ''' <summary>
    ''' Runs the parameterless procedure check_temp1 on a connection from fmodule.CN3 with a
    ''' 5000-second timeout. It reports only through err_in: 3 after the call returns, or 2 if
    ''' opening or running it throws.
    ''' </summary>
    Private Sub checknow()
        Dim cn As New System.Data.SqlClient.SqlConnection(fmodule.CN3)
        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = New System.Data.SqlClient.SqlCommand

        cmd.CommandType = System.Data.CommandType.StoredProcedure
        cmd.Parameters.Clear()

        cmd.CommandText = "check_temp1"
        Try

            cmd.Connection = cn
            cmd.CommandTimeout = 5000
            cn.Open()

            cmd.ExecuteNonQuery()
            cn.Close()

            err_in = 3

        Catch ex As Exception
            If cn.State = ConnectionState.Open Then cn.Close()

            err_in = 2
        End Try

    End Sub
    ''' <summary>
    ''' Starts checknow on a worker thread, then spins on the UI thread, growing a row of dots in
    ''' Upstat6 each pass, until checknow moves err_in off 0. A value of 1 or 2 is reported as a
    ''' failure; 3 ends with the completion text.
    ''' </summary>
    Private Sub Button_valid_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button_valid.Click
        err_in = 0
        Dim checkdata As New System.Threading.Thread(AddressOf checknow)
        checkdata.Start()
        ' err_in also serves as the upload completion counter, so the reset to 0 above is what
        ' makes this loop wait for checknow.
        Do While err_in = 0
            ' Once the label equals the full dot string compared here it restarts at one dot;
            ' otherwise one dot is added per pass.
            If Upstat6.Text = "................................" Then
                Upstat6.Text = "."

                System.Windows.Forms.Application.DoEvents()
                Upstat6.UpdateLayout()
            Else
                Upstat6.Text = Upstat6.Text.ToString & "."
                System.Windows.Forms.Application.DoEvents()
                Upstat6.UpdateLayout()
            End If
        Loop
        If err_in = 1 Or err_in = 2 Then
            MsgBox("Error in Checking the validity. Please try again.")
        Else
            Upstat6.Text = "Validity check over."
            System.Windows.Forms.Application.DoEvents()
            Upstat6.UpdateLayout()
        End If
    End Sub

    ''' <summary>
    ''' Loads every response_temp row whose statusflag is neither null nor empty into the grid.
    ''' isnull maps null to an empty string, so one test excludes both. An exception while binding
    ''' the grid is caught and ignored.
    ''' </summary>
    Private Sub showit()
        Dim strConn As String = cConnectionString
        Dim conn As New OleDbConnection(strConn)
        Dim ds3 As New DataSet
        Dim da As New OleDbDataAdapter("select * from response_temp where isnull(statusflag,'')<>'' ", strConn)
        Dim cmd As New OleDbCommandBuilder(da)
        da.Fill(ds3, "filldata")
        Try
            datagridView1.ItemsSource = ds3.Tables("filldata")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Master load: the same check, count and row split as Movedata_Click. Here checkcols1 requires
    ''' only StudentID and Qpcode as the first two headers, and movrec1S1 to movrec4S1 insert just
    ''' those two values into exam_master. After the workers finish it shows this run's inserted and
    ''' failed counts.
    ''' </summary>
    Private Sub Loadmaster_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Loadmaster.Click

        ERROR_CODE = 0
        checksheetname()
        If ERROR_CODE = 0 Then
            Upstat2.Text = "Sheet name accepted."
        ElseIf ERROR_CODE = 1 Then
            MsgBox("Error in accessing Excel sheet, Sheet name should be sheet1 / File is open.")
            Exit Sub
        End If

        ERROR_CODE = 0
        ' Only the first two header names are checked, so sheets with extra columns after them
        ' pass.
        checkcols1()
        If ERROR_CODE = 0 Then
            Upstat3.Text = "Column names are correct."
        ElseIf ERROR_CODE = 1 Then
            MsgBox("Incorrect Column names. please check.")
            Exit Sub
        Else
            MsgBox("Error in checking. Please retry.")
            Exit Sub
        End If
        ERROR_CODE = 0
        checktotal()
        If ERROR_CODE > 0 Then
            Upstat4.Text = "Trying to upload " & ERROR_CODE & " records."
        Else
            MsgBox("No records found to upload.")
            Exit Sub
        End If
        Dim rowtotal As Integer
        inserted_cnt = 0
        err_in = 0
        invalid_eno = 0

        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If
        conClientt.Open()

        sqlClientt = New OleDbCommand("Select  *  from [Sheet1$]", conClientt)
        daClientt.SelectCommand = sqlClientt
        dsclientx.Clear()
        daClientt.Fill(dsclientx, "s1x")
        rowtotal = dsclientx.Tables("s1x").Rows.Count
        m1 = 0
        If rowtotal Mod 2 = 0 Then
            m1 = rowtotal / 2
        Else
            m1 = (rowtotal + 1) / 2
        End If


        ' The row split matches the upload and uses the m1 computed just above.
        Dim thread1 As New System.Threading.Thread(AddressOf movrec1S1)
        thread1.Start()
        Dim thread2 As New System.Threading.Thread(AddressOf movrec2S1)
        thread2.Start()

        Dim thread3 As New System.Threading.Thread(AddressOf movrec3S1)
        thread3.Start()

        Dim thread4 As New System.Threading.Thread(AddressOf movrec4S1)
        thread4.Start()

        Do While Not (err_in = 4)
            Upstat5.Text = "Copying records " & inserted_cnt.ToString & " of " & dsclientx.Tables("s1x").Rows.Count.ToString
            System.Windows.Forms.Application.DoEvents()
            Upstat5.UpdateLayout()
        Loop


        Dim strConn As String = cConnectionString
        Dim conn As New OleDbConnection(strConn)
        Dim ds3 As New DataSet
        ' Counts exam_master rows for the qpcode literal here. The figure shown is inserted_cnt
        ' for this run; failures are then shown from invalid_eno.
        Dim da As New OleDbDataAdapter(" select count(*) from exam_master where qpcode='990046'", strConn)

        da.Fill(ds3, "fdata")
        ' inserted_cnt and invalid_eno were reset before the workers started, so these figures
        ' cover only this run.
        Upstat5.Text = inserted_cnt.ToString & " records copied."

        Upstat6.Text = "Error ...." & invalid_eno
        MsgBox("Completed copying the records.")
    End Sub
    ''' <summary>
    ''' Inserts StudentID and Qpcode for rows 0, 2, 4 up to m1 into exam_master, one command per
    ''' row. Item(1) and Item(2) are the sheet's first two columns because s1x column 0 holds
    ''' checktotal's count. OLE DB binds ? markers by position, so the @ names are only labels and
    ''' the AddWithValue order must match the column list.
    ''' </summary>
    Private Sub movrec2S1()
        Dim sqlx As String

        For i = 0 To m1 Step 2
            sqlx = "StudentID,Qpcode"
            Dim strConn As String = cConnectionString
            Dim conn As New OleDbConnection(strConn)
            Dim ds3 As New DataSet

            Dim insertCmd As New OleDbCommand("Insert into exam_master ( " & sqlx & ") values(?,?)", conn)
            insertCmd.Parameters.AddWithValue("@studentid", dsclientx.Tables("s1x").Rows(i).Item(1).ToString)
            insertCmd.Parameters.AddWithValue("@qpcode", dsclientx.Tables("s1x").Rows(i).Item(2).ToString)
            Dim da As New OleDbDataAdapter(insertCmd)
            Dim cmd As New OleDbCommandBuilder(da)

            Try
                ' Fill runs the INSERT as its select command, opening and closing the new
                ' connection itself; an INSERT returns no result set, so no table is added. Any
                ' thrown error is counted in invalid_eno and the loop moves on.
                da.Fill(ds3, "filldata")
                SyncLock cntLock
                    inserted_cnt = inserted_cnt + 1
                End SyncLock
            Catch ex As Exception
                SyncLock cntLock
                    invalid_eno = invalid_eno + 1
                End SyncLock
            End Try
        Next i
        SyncLock cntLock
            err_in = err_in + 1
        End SyncLock
    End Sub

    ''' <summary>
    ''' Same insert as movrec2S1 for the odd rows 1, 3 up to m1. Math.Min caps the end at the last
    ''' row index, so a one-row sheet gives no iterations here.
    ''' </summary>
    Private Sub movrec1S1()
        Dim sqlx As String
        For i = 1 To Math.Min(CInt(Int(m1)), dsclientx.Tables("s1x").Rows.Count - 1) Step 2
            sqlx = "StudentID,Qpcode"
            Dim strConn As String = cConnectionString
            Dim conn As New OleDbConnection(strConn)
            Dim ds3 As New DataSet

            Dim insertCmd As New OleDbCommand("Insert into exam_master ( " & sqlx & ") values(?,?)", conn)
            insertCmd.Parameters.AddWithValue("@studentid", dsclientx.Tables("s1x").Rows(i).Item(1).ToString)
            insertCmd.Parameters.AddWithValue("@qpcode", dsclientx.Tables("s1x").Rows(i).Item(2).ToString)
            Dim da As New OleDbDataAdapter(insertCmd)
            Dim cmd As New OleDbCommandBuilder(da)

            Try
                da.Fill(ds3, "filldata")
                SyncLock cntLock
                    inserted_cnt = inserted_cnt + 1
                End SyncLock
            Catch ex As Exception
                SyncLock cntLock
                    invalid_eno = invalid_eno + 1
                End SyncLock
            End Try
        Next i
        SyncLock cntLock
            err_in = err_in + 1
        End SyncLock
    End Sub

    ''' <summary>
    ''' Same insert as movrec2S1 for rows m1 + 1, m1 + 3 and onward to the last row.
    ''' </summary>
    Private Sub movrec3S1()
        Dim sqlx As String

        For i = m1 + 1 To dsclientx.Tables("s1x").Rows.Count - 1 Step 2
            sqlx = "StudentID,Qpcode"
            Dim strConn As String = cConnectionString
            Dim conn As New OleDbConnection(strConn)
            Dim ds3 As New DataSet

            Dim insertCmd As New OleDbCommand("Insert into exam_master ( " & sqlx & ") values(?,?)", conn)
            insertCmd.Parameters.AddWithValue("@studentid", dsclientx.Tables("s1x").Rows(i).Item(1).ToString)
            insertCmd.Parameters.AddWithValue("@qpcode", dsclientx.Tables("s1x").Rows(i).Item(2).ToString)
            Dim da As New OleDbDataAdapter(insertCmd)
            Dim cmd As New OleDbCommandBuilder(da)

            Try
                da.Fill(ds3, "filldata")
                SyncLock cntLock
                    inserted_cnt = inserted_cnt + 1
                End SyncLock
            Catch ex As Exception
                SyncLock cntLock
                    invalid_eno = invalid_eno + 1
                End SyncLock
            End Try
        Next i
        SyncLock cntLock
            err_in = err_in + 1
        End SyncLock

    End Sub

    ''' <summary>
    ''' Same insert as movrec2S1 for rows m1 + 2, m1 + 4 and onward to the last row.
    ''' </summary>
    Private Sub movrec4S1()
        Dim sqlx As String

        For i = m1 + 2 To dsclientx.Tables("s1x").Rows.Count - 1 Step 2
            sqlx = "StudentID,Qpcode"
            Dim strConn As String = cConnectionString
            Dim conn As New OleDbConnection(strConn)
            Dim ds3 As New DataSet

            Dim insertCmd As New OleDbCommand("Insert into exam_master ( " & sqlx & ") values(?,?)", conn)
            insertCmd.Parameters.AddWithValue("@studentid", dsclientx.Tables("s1x").Rows(i).Item(1).ToString)
            insertCmd.Parameters.AddWithValue("@qpcode", dsclientx.Tables("s1x").Rows(i).Item(2).ToString)
            Dim da As New OleDbDataAdapter(insertCmd)
            Dim cmd As New OleDbCommandBuilder(da)

            Try
                da.Fill(ds3, "filldata")
                SyncLock cntLock
                    inserted_cnt = inserted_cnt + 1
                End SyncLock
            Catch ex As Exception
                SyncLock cntLock
                    invalid_eno = invalid_eno + 1
                End SyncLock
            End Try
        Next i
        SyncLock cntLock
            err_in = err_in + 1
        End SyncLock
    End Sub
    ''' <summary>
    ''' Bulk evaluation path. It reads the first sheet whose name contains sheet1, stamps columns
    ''' 237 and 238, and writes every row to dbo.responset in one SqlBulkCopy. It then runs
    ''' EE_responsecheck for the user prefix and shows the message for the first status code found.
    ''' It works on its own table dtX, not on s1x or the ERROR_CODE helpers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        Dim daCombomid As New DataTable
        Dim cmd As New System.Data.SqlClient.SqlCommand

        Dim para3 As New System.Data.SqlClient.SqlParameter
        para3 = New System.Data.SqlClient.SqlParameter("@user", defaultuser)
        para3.Direction = ParameterDirection.Input
        para3.DbType = DbType.String
        cmd.Parameters.Add(para3)

        ' Runs EE_uploadcheck with the full defaultuser before the file dialog opens, so it runs
        ' even if the dialog is then cancelled.
        daCombomid = getedatap("EE_uploadcheck", cmd)

        Dim ugs1 = defaultuser.ToString
        Dim inst As String()
        ' Only the trimmed text before the first hyphen is used later: a defaultuser of ab-12
        ' gives ab, and a value with no hyphen is used whole.
        inst = ugs1.Split(CType("-", Char))


        Dim xovc As String
        Dim xint As Int16
        Dim ofd As New Microsoft.Win32.OpenFileDialog()

        With ofd
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"
            If .ShowDialog.Value Then
                strFilename = .FileName
            Else
                Exit Sub
            End If
        End With
        ofd = Nothing
        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If
        If InStr(strFilename, ".xlsx") > 0 Then
            conClientt.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else
            conClientt.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"";"
        End If

        conClientt.Open()

        xovc = ""
        ' Walks the workbook's table list and stops at the first name containing SHEET1 in any
        ' case. The schema table is queried again on each pass. If nothing matches, xovc keeps the
        ' last name seen, or stays empty when there are no tables, so the test after the loop
        ' fails and the sheet-name message appears.
        For xint = 0 To conClientt.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing).Rows.Count - 1
            xovc = conClientt.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing).Rows(xint).Item("TABLE_NAME").ToString
            If InStr(UCase(xovc), UCase("sheet1")) > 0 Then Exit For
        Next
        If InStr(UCase(xovc), UCase("sheet1")) = 0 Then
            MsgBox("Incorrect Sheet name.")
        Else

            Dim dtX As New DataTable
            Using daX As New OleDbDataAdapter(Convert.ToString("SELECT * FROM [") & xovc & "]", conClientt)
                daX.Fill(dtX)
                For i As Integer = 0 To dtX.Rows.Count - 1
                    ' Positions 237 and 238 are overwritten in every row with defaultsccode and
                    ' the user prefix, so the sheet needs at least 239 columns or this assignment
                    ' throws. In the 238-name layout that checkcols expects, position 237 is
                    ' centrecode.
                    dtX.Rows(i).Item(237) = defaultsccode
                    dtX.Rows(i).Item(238) = Trim(inst(0).ToString)
                Next i
            End Using
            ' The workbook connection is closed before the bulk copy begins.
            conClientt.Close()

            Dim sqlCon5 = CN4
            Using cnx5 As New System.Data.SqlClient.SqlConnection(sqlCon5)
                ' No column mappings are set, so SqlBulkCopy matches dtX columns to dbo.responset
                ' by ordinal position, and the sheet's column order must follow the table's.
                Using bulk As New System.Data.SqlClient.SqlBulkCopy(cnx5)
                    bulk.DestinationTableName = "dbo.responset"
                    cnx5.Open()
                    Try
                        ' On failure the first 500 characters of the exception text are shown, and
                        ' the handler ends without running the check procedure.
                        bulk.WriteToServer(dtX)
                        cnx5.Close()


                    Catch ex As Exception
                        cnx5.Close()
                        Dim ex1 As String = ex.ToString
                        If ex1.Length > 500 Then
                            MsgBox(ex1.Substring(0, 500))
                        Else
                            MsgBox(ex1)
                        End If
                        Exit Sub

                    End Try

                    Dim daCombomid5 As New DataTable
                    Dim cmd5 As New System.Data.SqlClient.SqlCommand

                    Dim para35 As New System.Data.SqlClient.SqlParameter
                    para35 = New System.Data.SqlClient.SqlParameter("@user", Trim(inst(0)))
                    para35.Direction = ParameterDirection.Input
                    para35.DbType = DbType.String
                    cmd5.Parameters.Add(para35)

                    ' The check runs for the trimmed prefix, while showerror queries with the full
                    ' defaultuser.
                    daCombomid5 = getedatap5("EE_responsecheck", cmd5)
                    ' Codes in the first cell are tested by substring in this order, so the first
                    ' code found wins. P1 and P2 can also come from getedatap5 itself when the
                    ' procedure's error text contains publish or UNIQUE. E1 to E6 also fill the
                    ' grid through showerror; other codes only show a message, and an empty result
                    ' shows nothing.
                    If daCombomid5.Rows.Count > 0 Then
                        If InStr(daCombomid5.Rows(0)(0).ToString, "P1") > 0 Then
                            MsgBox("Evaluation Success and Publish on web will take some time.")
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "P2") > 0 Then
                            MsgBox("Primary key violation. Evaluation terminated.")
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E1") > 0 Then
                            MsgBox("Duplicate records found.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E2") > 0 Then
                            MsgBox("QP code format incorrect.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E3") > 0 Then
                            MsgBox("Invalid QP code found.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E4") > 0 Then
                            MsgBox("Studentid format incorrect.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E5") > 0 Then
                            MsgBox("Marking scheme not found.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E6") > 0 Then
                            MsgBox("Correct Answers not found.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "W1") > 0 Then
                            MsgBox("Concept codes not found, evaluation Completed.")
                        Else
                            MsgBox("Evaluation Completed.")
                        End If
                    End If
                End Using
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Runs EE_showError for the full defaultuser through getedatap and binds the result's
    ''' DefaultView to the grid, replacing what was shown before.
    ''' </summary>
    Private Sub showerror()
        Dim daCombomid5 As New DataTable
        Dim cmd As New System.Data.SqlClient.SqlCommand

        Dim para3 As New System.Data.SqlClient.SqlParameter
        para3 = New System.Data.SqlClient.SqlParameter("@user", defaultuser)
        para3.Direction = ParameterDirection.Input
        para3.DbType = DbType.String
        cmd.Parameters.Add(para3)

        daCombomid5 = getedatap("EE_showError", cmd)

        datagridView1.ItemsSource = daCombomid5.DefaultView
    End Sub
    ''' <summary>
    ''' Same bulk path as Button1_Click: file pick, sheet search, stamping of columns 237 and 238,
    ''' then the bulk copy into dbo.responset. The follow-up procedure is EE_responsecheckP instead
    ''' of EE_responsecheck.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        Dim daCombomid As New DataTable
        Dim cmd As New System.Data.SqlClient.SqlCommand

        Dim para3 As New System.Data.SqlClient.SqlParameter
        para3 = New System.Data.SqlClient.SqlParameter("@user", defaultuser)
        para3.Direction = ParameterDirection.Input
        para3.DbType = DbType.String
        cmd.Parameters.Add(para3)

        daCombomid = getedatap("EE_uploadcheck", cmd)

        Dim ugs1 = defaultuser.ToString
        Dim inst As String()
        inst = ugs1.Split(CType("-", Char))


        Dim xovc As String
        Dim xint As Int16
        Dim ofd As New Microsoft.Win32.OpenFileDialog()

        With ofd
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"
            If .ShowDialog.Value Then
                strFilename = .FileName
            Else
                Exit Sub
            End If
        End With
        ofd = Nothing
        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If
        If InStr(strFilename, ".xlsx") > 0 Then
            conClientt.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else
            conClientt.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"";"
        End If

        conClientt.Open()

        xovc = ""
        For xint = 0 To conClientt.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing).Rows.Count - 1
            xovc = conClientt.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing).Rows(xint).Item("TABLE_NAME").ToString
            If InStr(UCase(xovc), UCase("sheet1")) > 0 Then Exit For
        Next
        If InStr(UCase(xovc), UCase("sheet1")) = 0 Then
            MsgBox("Incorrect Sheet name.")
        Else

            Dim dtX As New DataTable
            Using daX As New OleDbDataAdapter(Convert.ToString("SELECT * FROM [") & xovc & "]", conClientt)
                daX.Fill(dtX)
                For i As Integer = 0 To dtX.Rows.Count - 1
                    ' Same stamping as Button1_Click, so this sheet also needs at least 239
                    ' columns.
                    dtX.Rows(i).Item(237) = defaultsccode
                    dtX.Rows(i).Item(238) = Trim(inst(0).ToString)
                Next i
            End Using
            conClientt.Close()

            Dim sqlCon5 = CN4
            Using cnx5 As New System.Data.SqlClient.SqlConnection(sqlCon5)
                Using bulk As New System.Data.SqlClient.SqlBulkCopy(cnx5)
                    bulk.DestinationTableName = "dbo.responset"
                    cnx5.Open()
                    Try
                        bulk.WriteToServer(dtX)
                        cnx5.Close()


                    Catch ex As Exception
                        cnx5.Close()
                        Dim ex1 As String = ex.ToString
                        If ex1.Length > 500 Then
                            MsgBox(ex1.Substring(0, 500))
                        Else
                            MsgBox(ex1)
                        End If
                        Exit Sub

                    End Try

                    Dim daCombomid5 As New DataTable
                    Dim cmd5 As New System.Data.SqlClient.SqlCommand

                    Dim para35 As New System.Data.SqlClient.SqlParameter
                    para35 = New System.Data.SqlClient.SqlParameter("@user", Trim(inst(0)))
                    para35.Direction = ParameterDirection.Input
                    para35.DbType = DbType.String
                    cmd5.Parameters.Add(para35)

                    ' As in Button1_Click, an error that getedatap5 does not map leaves a table
                    ' that can be empty, and an empty result shows no further message.
                    daCombomid5 = getedatap5("EE_responsecheckP", cmd5)
                    If daCombomid5.Rows.Count > 0 Then
                        ' Success here is the text publishqp in the result. This handler has no P1
                        ' branch, so an exception that getedatap5 maps to P1
                        ' reaches the final Else.
                        If InStr(daCombomid5.Rows(0)(0).ToString, "publishqp") > 0 Then
                            MsgBox("Evaluation Success and Reports preparation will take some time. Please try the reports after 15-30 Minutes.")
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "P2") > 0 Then
                            MsgBox("Primary key violation. Evaluation terminated.")
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E1") > 0 Then
                            MsgBox("Duplicate records found.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E2") > 0 Then
                            MsgBox("QP code format incorrect.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E3") > 0 Then
                            MsgBox("Invalid QP code found.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E4") > 0 Then
                            MsgBox("Studentid format incorrect.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E5") > 0 Then
                            MsgBox("Marking scheme not found.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "E6") > 0 Then
                            MsgBox("Correct Answers not found.")
                            showerror()
                        ElseIf InStr(daCombomid5.Rows(0)(0).ToString, "W1") > 0 Then
                            MsgBox("Concept codes not found, evaluation Completed.")
                        Else
                            MsgBox("Evaluation Completed.")
                        End If
                    End If
                End Using
            End Using

        End If
    End Sub

End Class
