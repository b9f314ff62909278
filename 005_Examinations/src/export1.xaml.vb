' Imports an exam response workbook, checks it against the server's schedule and existing records,
' copies the accepted rows into the server response table, and starts evaluation and the follow-up
' stored procedures. The operator picks a centre and enters an 8-character qpcode; Button1_Click
' then fills the batch list. Movedata_Click opens the workbook through loadfile, which checks
' Sheet1 and its 237 fixed columns and shows the rows in datagridView1. Each Button2 click runs
' evaluate, a step machine keyed by the shared ERROR_CODE field. It runs the checks in a fixed
' order and halts at a failing step, so the operator can correct the grid or sheet and click
' again. The sheet helpers share the workbook connection conClientt, the scratch DataSet dsclientx
' and the invalid-value lists, closing the connection if open and reopening it before use.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Threading

Partial Public Class export1
    ''' <summary>
    ''' Declared WithEvents, so the new instance assigned in Button2_Click stays wired to bw_DoWork
    ''' and bw_RunWorkerCompleted.
    ''' </summary>
    Private WithEvents bw As New BackgroundWorker
    ''' <summary>
    ''' Workbook path chosen in loadfile. Existing_check opens its own connection on this same path,
    ''' so it must not change between loading and the evaluation run.
    ''' </summary>
    Private strFilename = ""
    ''' <summary>
    ''' Two-character centre code passed to the schedule, batch and record lookups. It starts as
    ''' defaultsccode and is replaced when clcentres loses focus with exactly one item selected.
    ''' </summary>
    Private centre = defaultsccode
    ''' <summary>
    ''' First six characters of the trimmed qpcode, set in Button1_Click. delrecord matches server
    ''' rows by this prefix, so any qpcode starting with it is affected.
    ''' </summary>
    Private qp6 As String
    ''' <summary>
    ''' Batch selection built by Movedata_Click: either a single code as it is, or a parenthesised
    ''' quoted list such as ('B1','B2'). CheckBox1_Checked passes it unchanged to the mail request.
    ''' </summary>
    Private batchcode As String
    ''' <summary>
    ''' Scratch DataSet that the sheet helpers clear and refill. Clear empties the rows but keeps
    ''' the tables added under names such as s1, s1y, a1 and b1, so its rows only reflect the latest
    ''' query.
    ''' </summary>
    Private dsclientx As New DataSet
    Private pitem1 As String
    Private citem1 As String
    ''' <summary>
    ''' Step number of evaluate's state machine, not just an error flag. On success the steps run 0,
    ''' 7, 8, 9, 1, 2, 6, 3, 5, 10, 11, with 4 as the resume point after already-uploaded rows are
    ''' found. A failing step leaves a value that makes the next Button2 click retry from there.
    ''' show_dg1 and datagridView1_RowEditEnding also branch on it.
    ''' </summary>
    Private ERROR_CODE As Integer
    ''' <summary>
    ''' Comma-separated list of quoted StudentIDs built by enocheck, rnocheck or dupcheck. show_dg1
    ''' and datagridView1_RowEditEnding splice it into IN (...) clauses, so entries must go through
    ''' QuotedText. An empty string means no StudentID filter.
    ''' </summary>
    Private enos_invalid = ""
    ''' <summary>
    ''' Quoted list of rejected qpcodes in the same form. A qpcode appears twice when it fails both
    ''' the length test and the equality test.
    ''' </summary>
    Private qpcodes_invalid = ""
    Private dsClientt As New DataSet
    ''' <summary>
    ''' OleDb connection to the chosen workbook. loadfile points it at the file, and the sheet
    ''' helpers close it if open and reopen it before querying.
    ''' </summary>
    Private conClientt As New OleDbConnection
    Private daClientt As New OleDbDataAdapter
    Private cmdBuilderClientt As New OleDbCommandBuilder
    Private sqlClientt As New OleDbCommand
    ''' <summary>
    ''' Set by show_dg1 while ERROR_CODE is 0: 99 when some passrecord=0 row has ans225 equal to
    ''' 'R', otherwise 0. At 99, evaluate validates StudentIDs with rnocheck (19 characters) instead
    ''' of enocheck (13).
    ''' </summary>
    Private reg_data = 0
    ''' <summary>
    ''' Second set of OleDb objects; in this class they are used only by show_dg2 to fill
    ''' datagridView2 from the response table.
    ''' </summary>
    Private dsClients As New DataSet
    Private conClients As New OleDbConnection
    Private daClients As New OleDbDataAdapter
    Private cmdBuilderClients As New OleDbCommandBuilder
    Private sqlClients As New OleDbCommand
    Private cConnectionString As String = "Provider=SQLOLEDB;" & My.Settings.Examinations

    Private pitem2 As String
    Private citem2 As String
    ''' <summary>
    ''' Set to 1 only by evaluate's step 11. bw_RunWorkerCompleted shows the success message only
    ''' when it reads 1.
    ''' </summary>
    Private evalstatus As Integer

    ''' <summary>
    ''' Fills clcentres from a server table function. When applicablecentres is '*' it lists all
    ''' centres; otherwise it uses the function filtered by that value, with Nothing passed as an
    ''' empty string. Only the first column of each row is shown. If the connection fails, the
    ''' method exits before Clear, so the list keeps its old items.
    ''' </summary>
    Private Sub Export_response1_Loaded(sender As Object, e As RoutedEventArgs) Handles Export_response1.Loaded
        Dim con As New SqlClient.SqlConnection(CN1)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim daclient As New SqlClient.SqlDataAdapter
        Dim dtclient As New DataTable
        If applicablecentres = "*" Then
            daclient = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", con)
        Else
            daclient = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", con)
            daclient.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))
        End If

        daclient.SelectCommand.CommandType = CommandType.Text
        daclient.Fill(dtclient)
        con.Close()
        clcentres.Items.Clear()
        For Each r As DataRow In dtclient.Rows
            clcentres.Items.Add(r(0).ToString)
        Next

    End Sub

    ''' <summary>
    ''' Exactly one selected item gives its first two characters (an item 'AB123' gives 'AB'); none
    ''' or several selected fall back to defaultsccode. Because this runs on focus loss, a changed
    ''' selection only takes effect once the list is left.
    ''' </summary>
    Private Sub clcentres_LostFocus(sender As Object, e As RoutedEventArgs) Handles clcentres.LostFocus
        If clcentres.SelectedItems.Count <> 1 Then
            centre = defaultsccode
        Else
            centre = clcentres.SelectedItem.ToString.Substring(0, 2)
        End If

    End Sub

    ''' <summary>
    ''' Builds batchcode from the batch list, then loads the workbook. With nothing selected, every
    ''' listed batch goes into a list; with one selected, the bare code is used; with several, a
    ''' list of the selected ones. For items B1 and B2 the list form is ('B1','B2'). An empty batch
    ''' list yields '()', which is rejected just like an empty code.
    ''' </summary>
    Private Sub Movedata_Click(sender As Object, e As RoutedEventArgs) Handles Movedata.Click
        batchcode = ""
        Dim s As String
        If clbatch.SelectedItems.Count = 0 Then
            Dim f As String
            batchcode = "("
            For Each f In clbatch.Items
                batchcode = batchcode & "'" & f & "',"
            Next
            batchcode = batchcode.TrimEnd(",")
            batchcode = batchcode & ")"
        ElseIf clbatch.SelectedItems.Count = 1 Then
            batchcode = clbatch.SelectedItem
        ElseIf clbatch.SelectedItems.Count > 1 Then
            Dim f As String
            batchcode = "("
            For Each f In clbatch.SelectedItems
                batchcode = batchcode & "'" & f & "',"
            Next
            batchcode = batchcode.TrimEnd(",")
            batchcode = batchcode & ")"
        End If
        If batchcode = "" Or batchcode = "()" Then
            MsgBox("Batch code is empty.")
            Exit Sub
        End If

        ' loadfile can stop early (cancelled dialog, wrong sheet, wrong columns). ERROR_CODE is
        ' reset to 0 afterwards in any case, so the next Button2 click starts evaluate from its
        ' first step.
        loadfile()

        ERROR_CODE = 0
    End Sub
    ''' <summary>
    ''' Opens a workbook the operator picks and checks it before any upload. Sheet1 must exist and
    ''' its first 237 columns must carry the expected names in order; then the row count is shown
    ''' and show_dg1 fills the grid. The fixed order matters because later code reads columns by
    ''' position: 0 StudentID, 1 Qpcode, 10 Remarks, 11 Passrecord.
    ''' </summary>
    Private Sub loadfile()

        Dim i As Integer = 0
        Dim ofd As New OpenFileDialog
        With ofd
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"

            If .ShowDialog.Value Then
                strFilename = .FileName
            Else
                Exit Sub
            End If
        End With
        ' The previous workbook connection is closed before its ConnectionString changes, because
        ' an open OleDbConnection refuses a new connection string.
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        ' A path containing '.xlsx' anywhere uses the ACE 12.0 provider; any other path uses Jet
        ' 4.0 for the older binary format. HDR=YES turns the first sheet row into the column names
        ' that the header check compares.
        If InStr(strFilename, ".xlsx") > 0 Then 'Microsoft.ACE.OLEDB.12.0
            conClientt.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else

            conClientt.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";" & _
                                     "Extended Properties=""Excel 8.0;HDR=Yes"""
        End If
        conClientt.Open()
        '*************** to check the sheet name is Sheet1 or not *************
        Dim errey As Integer = 0

        Try
            ' A one-row read of [Sheet1$] proves the sheet exists and supplies the header columns
            ' for the name check. It throws when no sheet is named Sheet1 or the file cannot be
            ' opened.
            sqlClientt = New OleDbCommand("Select top 1  * from [Sheet1$]", conClientt)
            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()

            daClientt.Fill(dsclientx, "s1")
            Upstat.Text = "Sheet name is accepted."

            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            MessageBox.Show(" Sheet Name should be Sheet1 or Excel file is open.")
            ERROR_CODE = 1
            conClientt.Close()
            Exit Sub
        End Try

        '**************** to check the column names are correct or not *********************
        Try
            ' Expected header of 237 names (indices 0 to 236): eleven identity and control
            ' columns, Passrecord at index 11, then ans1 to ans225 at indices 12 to 236.
            Dim stElectedColumns As [String]() = New [String](236) {}
            stElectedColumns(0) = "StudentID"
            stElectedColumns(1) = "Qpcode"
            stElectedColumns(2) = "Name"
            stElectedColumns(3) = "Dob"
            stElectedColumns(4) = "omrno"
            stElectedColumns(5) = "Class"
            stElectedColumns(6) = "Sitting"
            stElectedColumns(7) = "Subject"
            stElectedColumns(8) = "Qpset"
            stElectedColumns(9) = "Cantevaluate"
            stElectedColumns(10) = "Remarks"
            stElectedColumns(11) = "Passrecord"
            stElectedColumns(12) = "ans1"
            stElectedColumns(13) = "ans2"
            stElectedColumns(14) = "ans3"
            stElectedColumns(15) = "ans4"
            stElectedColumns(16) = "ans5"
            stElectedColumns(17) = "ans6"
            stElectedColumns(18) = "ans7"
            stElectedColumns(19) = "ans8"
            stElectedColumns(20) = "ans9"
            stElectedColumns(21) = "ans10"
            stElectedColumns(22) = "ans11"
            stElectedColumns(23) = "ans12"
            stElectedColumns(24) = "ans13"
            stElectedColumns(25) = "ans14"
            stElectedColumns(26) = "ans15"
            stElectedColumns(27) = "ans16"
            stElectedColumns(28) = "ans17"
            stElectedColumns(29) = "ans18"
            stElectedColumns(30) = "ans19"
            stElectedColumns(31) = "ans20"
            stElectedColumns(32) = "ans21"
            stElectedColumns(33) = "ans22"
            stElectedColumns(34) = "ans23"
            stElectedColumns(35) = "ans24"
            stElectedColumns(36) = "ans25"
            stElectedColumns(37) = "ans26"
            stElectedColumns(38) = "ans27"
            stElectedColumns(39) = "ans28"
            stElectedColumns(40) = "ans29"
            stElectedColumns(41) = "ans30"
            stElectedColumns(42) = "ans31"
            stElectedColumns(43) = "ans32"
            stElectedColumns(44) = "ans33"
            stElectedColumns(45) = "ans34"
            stElectedColumns(46) = "ans35"
            stElectedColumns(47) = "ans36"
            stElectedColumns(48) = "ans37"
            stElectedColumns(49) = "ans38"
            stElectedColumns(50) = "ans39"
            stElectedColumns(51) = "ans40"
            stElectedColumns(52) = "ans41"
            stElectedColumns(53) = "ans42"
            stElectedColumns(54) = "ans43"
            stElectedColumns(55) = "ans44"
            stElectedColumns(56) = "ans45"
            stElectedColumns(57) = "ans46"
            stElectedColumns(58) = "ans47"
            stElectedColumns(59) = "ans48"
            stElectedColumns(60) = "ans49"
            stElectedColumns(61) = "ans50"
            stElectedColumns(62) = "ans51"
            stElectedColumns(63) = "ans52"
            stElectedColumns(64) = "ans53"
            stElectedColumns(65) = "ans54"
            stElectedColumns(66) = "ans55"
            stElectedColumns(67) = "ans56"
            stElectedColumns(68) = "ans57"
            stElectedColumns(69) = "ans58"
            stElectedColumns(70) = "ans59"
            stElectedColumns(71) = "ans60"
            stElectedColumns(72) = "ans61"
            stElectedColumns(73) = "ans62"
            stElectedColumns(74) = "ans63"
            stElectedColumns(75) = "ans64"
            stElectedColumns(76) = "ans65"
            stElectedColumns(77) = "ans66"
            stElectedColumns(78) = "ans67"
            stElectedColumns(79) = "ans68"
            stElectedColumns(80) = "ans69"
            stElectedColumns(81) = "ans70"
            stElectedColumns(82) = "ans71"
            stElectedColumns(83) = "ans72"
            stElectedColumns(84) = "ans73"
            stElectedColumns(85) = "ans74"
            stElectedColumns(86) = "ans75"
            stElectedColumns(87) = "ans76"
            stElectedColumns(88) = "ans77"
            stElectedColumns(89) = "ans78"
            stElectedColumns(90) = "ans79"
            stElectedColumns(91) = "ans80"
            stElectedColumns(92) = "ans81"
            stElectedColumns(93) = "ans82"
            stElectedColumns(94) = "ans83"
            stElectedColumns(95) = "ans84"
            stElectedColumns(96) = "ans85"
            stElectedColumns(97) = "ans86"
            stElectedColumns(98) = "ans87"
            stElectedColumns(99) = "ans88"
            stElectedColumns(100) = "ans89"
            stElectedColumns(101) = "ans90"
            stElectedColumns(102) = "ans91"
            stElectedColumns(103) = "ans92"
            stElectedColumns(104) = "ans93"
            stElectedColumns(105) = "ans94"
            stElectedColumns(106) = "ans95"
            stElectedColumns(107) = "ans96"
            stElectedColumns(108) = "ans97"
            stElectedColumns(109) = "ans98"
            stElectedColumns(110) = "ans99"
            stElectedColumns(111) = "ans100"
            stElectedColumns(112) = "ans101"
            stElectedColumns(113) = "ans102"
            stElectedColumns(114) = "ans103"
            stElectedColumns(115) = "ans104"
            stElectedColumns(116) = "ans105"
            stElectedColumns(117) = "ans106"
            stElectedColumns(118) = "ans107"
            stElectedColumns(119) = "ans108"
            stElectedColumns(120) = "ans109"
            stElectedColumns(121) = "ans110"
            stElectedColumns(122) = "ans111"
            stElectedColumns(123) = "ans112"
            stElectedColumns(124) = "ans113"
            stElectedColumns(125) = "ans114"
            stElectedColumns(126) = "ans115"
            stElectedColumns(127) = "ans116"
            stElectedColumns(128) = "ans117"
            stElectedColumns(129) = "ans118"
            stElectedColumns(130) = "ans119"
            stElectedColumns(131) = "ans120"
            stElectedColumns(132) = "ans121"
            stElectedColumns(133) = "ans122"
            stElectedColumns(134) = "ans123"
            stElectedColumns(135) = "ans124"
            stElectedColumns(136) = "ans125"
            stElectedColumns(137) = "ans126"
            stElectedColumns(138) = "ans127"
            stElectedColumns(139) = "ans128"
            stElectedColumns(140) = "ans129"
            stElectedColumns(141) = "ans130"
            stElectedColumns(142) = "ans131"
            stElectedColumns(143) = "ans132"
            stElectedColumns(144) = "ans133"
            stElectedColumns(145) = "ans134"
            stElectedColumns(146) = "ans135"
            stElectedColumns(147) = "ans136"
            stElectedColumns(148) = "ans137"
            stElectedColumns(149) = "ans138"
            stElectedColumns(150) = "ans139"
            stElectedColumns(151) = "ans140"
            stElectedColumns(152) = "ans141"
            stElectedColumns(153) = "ans142"
            stElectedColumns(154) = "ans143"
            stElectedColumns(155) = "ans144"
            stElectedColumns(156) = "ans145"
            stElectedColumns(157) = "ans146"
            stElectedColumns(158) = "ans147"
            stElectedColumns(159) = "ans148"
            stElectedColumns(160) = "ans149"
            stElectedColumns(161) = "ans150"
            stElectedColumns(162) = "ans151"
            stElectedColumns(163) = "ans152"
            stElectedColumns(164) = "ans153"
            stElectedColumns(165) = "ans154"
            stElectedColumns(166) = "ans155"
            stElectedColumns(167) = "ans156"
            stElectedColumns(168) = "ans157"
            stElectedColumns(169) = "ans158"
            stElectedColumns(170) = "ans159"
            stElectedColumns(171) = "ans160"
            stElectedColumns(172) = "ans161"
            stElectedColumns(173) = "ans162"
            stElectedColumns(174) = "ans163"
            stElectedColumns(175) = "ans164"
            stElectedColumns(176) = "ans165"
            stElectedColumns(177) = "ans166"
            stElectedColumns(178) = "ans167"
            stElectedColumns(179) = "ans168"
            stElectedColumns(180) = "ans169"
            stElectedColumns(181) = "ans170"
            stElectedColumns(182) = "ans171"
            stElectedColumns(183) = "ans172"
            stElectedColumns(184) = "ans173"
            stElectedColumns(185) = "ans174"
            stElectedColumns(186) = "ans175"
            stElectedColumns(187) = "ans176"
            stElectedColumns(188) = "ans177"
            stElectedColumns(189) = "ans178"
            stElectedColumns(190) = "ans179"
            stElectedColumns(191) = "ans180"
            stElectedColumns(192) = "ans181"
            stElectedColumns(193) = "ans182"
            stElectedColumns(194) = "ans183"
            stElectedColumns(195) = "ans184"
            stElectedColumns(196) = "ans185"
            stElectedColumns(197) = "ans186"
            stElectedColumns(198) = "ans187"
            stElectedColumns(199) = "ans188"
            stElectedColumns(200) = "ans189"
            stElectedColumns(201) = "ans190"
            stElectedColumns(202) = "ans191"
            stElectedColumns(203) = "ans192"
            stElectedColumns(204) = "ans193"
            stElectedColumns(205) = "ans194"
            stElectedColumns(206) = "ans195"
            stElectedColumns(207) = "ans196"
            stElectedColumns(208) = "ans197"
            stElectedColumns(209) = "ans198"
            stElectedColumns(210) = "ans199"
            stElectedColumns(211) = "ans200"
            stElectedColumns(212) = "ans201"
            stElectedColumns(213) = "ans202"
            stElectedColumns(214) = "ans203"
            stElectedColumns(215) = "ans204"
            stElectedColumns(216) = "ans205"
            stElectedColumns(217) = "ans206"
            stElectedColumns(218) = "ans207"
            stElectedColumns(219) = "ans208"
            stElectedColumns(220) = "ans209"
            stElectedColumns(221) = "ans210"
            stElectedColumns(222) = "ans211"
            stElectedColumns(223) = "ans212"
            stElectedColumns(224) = "ans213"
            stElectedColumns(225) = "ans214"
            stElectedColumns(226) = "ans215"
            stElectedColumns(227) = "ans216"
            stElectedColumns(228) = "ans217"
            stElectedColumns(229) = "ans218"
            stElectedColumns(230) = "ans219"
            stElectedColumns(231) = "ans220"
            stElectedColumns(232) = "ans221"
            stElectedColumns(233) = "ans222"
            stElectedColumns(234) = "ans223"
            stElectedColumns(235) = "ans224"
            stElectedColumns(236) = "ans225"
            Dim arProducts As [String]() = New [String](250) {}
            Dim arProducts1 As [String]() = New [String](250) {}
            Dim k As Integer = 0
            Dim m As Integer = 0
            ' Compares position by position, ignoring case; m counts matches, so the sheet passes
            ' only when all 237 positions match. For example, 'studentid' and 'QPCODE' match, but
            ' swapping Name and Dob fails two positions. A sheet with fewer columns fails on the
            ' missing positions. Columns after index 236 are never examined.
            For k = 0 To stElectedColumns.Length - 1

                If k <= dsclientx.Tables("s1").Columns.Count - 1 Then
                    If UCase(stElectedColumns(k)) = UCase(dsclientx.Tables("s1").Columns(k).ToString) Then
                        m = m + 1
                    Else
                        arProducts(i) = String.Copy(dsclientx.Tables("s1").Columns(k).ToString)
                        arProducts1(i) = String.Copy(stElectedColumns(k))
                        i = i + 1
                    End If
                Else
                    arProducts(i) = ""
                    arProducts1(i) = String.Copy(stElectedColumns(k))
                    i = i + 1

                End If
            Next
            ' The connection is closed on both outcomes; the row count below reopens it.
            If conClientt.State = ConnectionState.Open Then conClientt.Close()
            If m <> stElectedColumns.Length Then
                Upstat.Text = "In correct column names in excel sheet. Please check."
                Exit Sub
            Else
                Upstat.Text = "column names in excel sheet are correct."
                System.Windows.Forms.Application.DoEvents()
            End If

        Catch ex As Exception
            ERROR_CODE = 2

            MsgBox("Error in checking Column names.")
            Exit Sub
        End Try

        '**************** to check the number of rows ***************
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        conClientt.Open()
        ' count(*) covers the whole sheet whatever the passrecord value, so this figure can exceed
        ' the number of rows shown in the grid.
        sqlClientt = New OleDbCommand("Select  count(*) from [Sheet1$]", conClientt)
        daClientt.SelectCommand = sqlClientt
        dsclientx.Clear()

        daClientt.Fill(dsclientx, "s1x")
        Dim no As Object
        no = dsclientx.Tables("s1x").Rows(0).Item(0)
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        Upstat.Text = "Trying to upload " & no.ToString & " records."
        System.Windows.Forms.Application.DoEvents()
        ' show_dg1 receives whatever ERROR_CODE held before Movedata_Click resets it. On a first
        ' load that is 0, which takes the branch that sets reg_data and fills the grid.
        show_dg1(ERROR_CODE)

    End Sub

    ''' <summary>
    ''' Looks up the schedule for the entered qpcode and fills clbatch. The trimmed text must be
    ''' exactly 8 characters; its first six (for '12345678', '123456') go into qp6 and serve as the
    ''' qpcode in all three server queries. The lookups run in sequence (schedule row, batch lot,
    ''' batch codes), and each empty result stops with a message.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        If Trim(tqpcode.Text).Length <> 8 Then
            MsgBox("Please enter 8 digit Qpcode.")
            Exit Sub
        End If
        qp6 = Trim(tqpcode.Text).Substring(0, 6)
        Dim con As New SqlClient.SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        ' The first Open only tests the connection; it is closed and reopened before the first
        ' query.
        If con.State = ConnectionState.Open Then con.Close()
        con.Open()

        '************************** check in schedule *************************
        dt = New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT * FROM testexampapersv where centrecode=@centre and qpcode =@qpcode ", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        da.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
        da.Fill(dt)
        con.Close()
        Dim chk As String = ""
        ' Keeps the second column of the last returned row. No rows leaves chk empty, meaning this
        ' centre has no schedule entry for the qpcode prefix.
        For Each r As DataRow In dt.Rows
            chk = r.Item(1).ToString

        Next
        If chk = "" Then
            MsgBox("Error in finding Schedule, Please check your Schedule for this qpcode.")
            Exit Sub
        End If

        If con.State = ConnectionState.Open Then con.Close()
        con.Open()
        dt = New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_blot (@centre,@qpcode) ", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        da.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
        da.Fill(dt)
        con.Close()
        Dim bcode As String = ""
        ' bcode takes the first column of the last row from fn_blot and becomes the lot passed to
        ' fn_blot_bcode.
        For Each r As DataRow In dt.Rows
            bcode = r(0)

        Next
        If bcode = "" Then
            MsgBox("Unable to determine the batchlot, Please check your schedule.")
            clbatch.Items.Clear()
            Exit Sub
        End If

        If con.State = ConnectionState.Open Then con.Close()
        con.Open()
        dt = New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_blot_bcode (@centre,@bcode) ", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        da.SelectCommand.Parameters.AddWithValue("@bcode", bcode)
        da.Fill(dt)
        con.Close()
        Dim bcode1 As String = ""
        clbatch.Items.Clear()
        ' Each row's second column becomes a list item; bcode1 only records whether any row came
        ' back.
        For Each r As DataRow In dt.Rows
            clbatch.Items.Add(r(1).ToString)
            bcode1 = r(1).ToString
        Next
        If bcode1 = "" Then
            MsgBox("Error in finding Batchcode, Please check your Schedule.")
            clbatch.Items.Clear()
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Asks the server how many earlier imports by defaultuser are still unverified, and settles
    ''' them. Returns 1 when the server is unreachable or the procedure fails. Returns 2 when
    ''' nothing is pending or the operator chose to delete it, and 3 when the operator keeps it.
    ''' evaluate treats 2 and 3 alike and stops only on 1.
    ''' </summary>
    Private Function previous_pending() As Integer
        Dim qstring As String = ""
        Dim cnpend As String = "Provider=SQLOLEDB;" & My.Settings.Examinations
        Dim connpend As New OleDbConnection(cnpend)
        Dim dsdel As New DataSet
        Dim con As New SqlClient.SqlConnection(CN3)
        ' Opening and closing con only proves the server is reachable; the stored procedure then
        ' runs on its own connection.
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            Return 1
        End Try
        con.Close()
        Dim concomp As New SqlClient.SqlConnection(CN3)
        Dim cmdcomp As New SqlClient.SqlCommand
        cmdcomp.CommandType = CommandType.StoredProcedure
        Me.Cursor = Cursors.Wait
        cmdcomp.Parameters.Clear()
        cmdcomp.CommandText = "previous_pending"
        Dim para As New SqlClient.SqlParameter("@markingcreator", SqlDbType.VarChar)
        cmdcomp.Parameters.Add(para)
        para.Value = defaultuser
        Dim response As String
        Try
            cmdcomp.Connection = concomp
            concomp.Open()
            ' The scalar is stored as text, and the comparison below converts it back to a number;
            ' a count of 0 means nothing is pending.
            response = cmdcomp.ExecuteScalar
            concomp.Close()
            Upstat.Text = "Previous Pending check.."
        Catch ex As Exception
            MsgBox(ex.ToString)
            Me.Cursor = Cursors.Arrow
            If concomp.State = ConnectionState.Open Then concomp.Close()
            Return 1
        End Try
        If response > 0 Then
            Dim response2 As String = ""

            response2 = MsgBox("There are some data which are not verified properly from previous import already available in response. If you want to delete the old records and input new records Press YES.", MsgBoxStyle.YesNo)
            If response2 = vbYes Then
                If connpend.State = ConnectionState.Open Then connpend.Close()
                ' The DELETE runs through the adapter's Fill, which executes it as the select
                ' command. It removes this user's response rows that lack final_flag or
                ' evaluate_flag, the same rows show_dg2 lists. OleDb binds the '?' placeholder by
                ' position.
                qstring = "Delete from response where (final_flag is null or evaluate_flag is null) and response_creator=? "
                Dim olead As New OleDbDataAdapter(qstring, cnpend)
                olead.SelectCommand.Parameters.AddWithValue("?", defaultuser)
                connpend.Open()
                olead.Fill(dsdel, "filldata")
                connpend.Close()
                Upstat.Text = "Deleted the old records."
                Return 2
            Else
                Return 3
            End If

        Else
            Return 2
        End If

    End Function
    ''' <summary>
    ''' Validates rows still to upload (passrecord=0). A StudentID with any '*' removed must be 13
    ''' characters; the qpcode must be 8 characters and equal tqpcode.Text exactly. Rows with a null
    ''' or empty StudentID are skipped. Example: '12345*67890123' loses the star and has 13
    ''' characters, so it passes. Failing values are collected through QuotedText into enos_invalid
    ''' and qpcodes_invalid, which show_dg1 uses to show only those rows. Returns 1 if anything
    ''' failed, otherwise 0 with both lists empty.
    ''' </summary>
    Private Function enocheck() As Integer
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        conClientt.Open()
        sqlClientt = New OleDbCommand("Select * from [Sheet1$] where passrecord=0", conClientt)
        daClientt.SelectCommand = sqlClientt
        dsclientx.Clear()

        daClientt.Fill(dsclientx, "s1y")

        Dim enos_no As Integer = 0
        Dim qpcodes_no As Integer = 0
        Dim qpcodes_wrong As Integer = 0
        enos_invalid = ""
        qpcodes_invalid = ""

        For Each thing As Object In dsclientx.Tables("s1y").Rows
            If Not IsDBNull(thing.Item(0)) Then
                If thing.Item(0).ToString() <> "" Then
                    If Replace(thing.Item(0).ToString(), "*", "").Length <> 13 Then

                        enos_no = enos_no + 1
                        enos_invalid = enos_invalid & QuotedText(thing.item(0).ToString) & ","

                    End If


                    ' A qpcode is counted and listed once per test it fails; the counts feed the
                    ' status message and the lists feed the grid filter.
                    If thing.Item(1).ToString.Length <> 8 Then
                        qpcodes_no = qpcodes_no + 1
                        qpcodes_invalid = qpcodes_invalid & QuotedText(thing.item(1).ToString()) & ","
                    End If
                    If thing.Item(1).ToString() <> tqpcode.Text Then

                        qpcodes_wrong = qpcodes_wrong + 1
                        qpcodes_invalid = qpcodes_invalid & QuotedText(thing.item(1).ToString()) & ","

                    End If

                End If
            End If

        Next

        If enos_no > 0 Or qpcodes_no > 0 Or qpcodes_wrong > 0 Then
            Upstat.Text = "There are " & enos_no & " Studentid not valid, " & qpcodes_no & " qpcodes invalid, and  " & qpcodes_wrong & " qpcodes wrong."
            ' Trailing commas only need trimming on failure; on success both lists are still the
            ' empty strings set above.
            enos_invalid = enos_invalid.TrimEnd(",")
            qpcodes_invalid = qpcodes_invalid.TrimEnd(",")
            Return 1
        Else
            Upstat.Text = "The Sheet contains Valid Studentid and Qpcodes."
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Same checks as enocheck, used when reg_data is 99, with two differences. The starless
    ''' StudentID must be 19 characters. A null StudentID counts as invalid and is listed as '',
    ''' while an empty non-null one is still skipped.
    ''' </summary>
    Private Function rnocheck() As Integer
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        conClientt.Open()
        sqlClientt = New OleDbCommand("Select * from [Sheet1$] where passrecord=0", conClientt)
        daClientt.SelectCommand = sqlClientt
        dsclientx.Clear()

        daClientt.Fill(dsclientx, "s1y")

        Dim enos_no As Integer = 0
        Dim qpcodes_no As Integer = 0
        Dim qpcodes_wrong As Integer = 0
        enos_invalid = ""
        qpcodes_invalid = ""

        For Each thing As Object In dsclientx.Tables("s1y").Rows
            If Not IsDBNull(thing.Item(0)) Then
                If thing.Item(0).ToString() <> "" Then
                    If Replace(thing.Item(0).ToString(), "*", "").Length <> 19 Then

                        enos_no = enos_no + 1
                        enos_invalid = enos_invalid & QuotedText(thing.item(0).ToString) & ","

                    End If


                    If thing.Item(1).ToString.Length <> 8 Then
                        qpcodes_no = qpcodes_no + 1
                        qpcodes_invalid = qpcodes_invalid & QuotedText(thing.item(1).ToString()) & ","
                    End If
                    If thing.Item(1).ToString() <> tqpcode.Text Then

                        qpcodes_wrong = qpcodes_wrong + 1
                        qpcodes_invalid = qpcodes_invalid & QuotedText(thing.item(1).ToString()) & ","
                    End If

                End If
            Else
                enos_no = enos_no + 1
                enos_invalid = enos_invalid & QuotedText(thing.item(0).ToString) & ","
            End If

        Next

        If enos_no > 0 Or qpcodes_no > 0 Or qpcodes_wrong > 0 Then
            Upstat.Text = "There are " & enos_no & " Studentid not valid, " & qpcodes_no & " qpcodes invalid, and  " & qpcodes_wrong & " qpcodes wrong."
            enos_invalid = enos_invalid.TrimEnd(",")
            qpcodes_invalid = qpcodes_invalid.TrimEnd(",")
            Return 1
        Else
            Upstat.Text = "The Sheet contains Valid Studentid and Qpcodes."
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Returns the StudentIDs that occur more than once among passrecord=0 rows as a quoted comma
    ''' list, e.g. '111','222', or an empty string when there are none. Rows with another passrecord
    ''' are ignored, so setting a duplicate's passrecord to 1 clears it from this check. evaluate
    ''' step 2 copies the result into enos_invalid.
    ''' </summary>
    Private Function dupcheck() As String
        Dim dup As String = ""

        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        conClientt.Open()
        sqlClientt = New OleDbCommand("Select  studentid from [Sheet1$] where [passrecord]=0 group by studentid having count(*)>1", conClientt)
        daClientt.SelectCommand = sqlClientt
        dsclientx.Clear()
        dsClientt.Clear()
        daClientt.Fill(dsclientx, "a1")
        If dsclientx.Tables("a1").Rows.Count > 0 Then
            Dim a As Integer
            For a = 0 To dsclientx.Tables("a1").Rows.Count - 1
                dup = dup & QuotedText(dsclientx.Tables("a1").Rows(a).Item(0).ToString) & ","
            Next
            dup = dup.TrimEnd(",")
        End If
        Return dup

    End Function
    ''' <summary>
    ''' Wraps a value in single quotes and doubles any embedded quotes so it can sit inside an IN
    ''' (...) list: O'Neil becomes 'O''Neil', and Nothing becomes ''.
    ''' </summary>
    Private Shared Function QuotedText(value As String) As String
        Return "'" & If(value, "").Replace("'", "''") & "'"
    End Function
    ''' <summary>
    ''' Marks grid rows whose StudentID and qpcode already exist on the server and returns their IDs
    ''' as a parenthesised list. A hit sets column 11 (Passrecord) to 1 and column 10 (Remarks) to a
    ''' note, in the grid only until savedg writes them to the sheet. With no hits the result is
    ''' '()', two characters, which evaluate step 3 reads as a pass; one hit on 123 gives ('123').
    ''' </summary>
    Private Function Existing_check() As String
        Dim conClientt1 As New OleDbConnection
        Dim sqlClientt1 As New OleDbCommand
        Dim dsclientx1 As New DataSet
        Dim daClientt1 As New OleDbDataAdapter
        Dim erro As String = "("
        If InStr(strFilename, ".xlsx") > 0 Then 'Microsoft.ACE.OLEDB.12.0
            conClientt1.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else

            conClientt1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";" & _
                                     "Extended Properties=""Excel 8.0;HDR=Yes"""
        End If
        If conClientt1.State = ConnectionState.Open Then conClientt1.Close()
        conClientt1.Open()
        sqlClientt1 = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0", conClientt1)
        daClientt1.SelectCommand = sqlClientt1
        dsclientx1.Clear()
        Dim dtt2 As New DataTable
        daClientt1.Fill(dtt2)
        conClientt1.Close()
        Dim re As Integer
        ' Rows are reached by moving the grid selection to each index and reading SelectedItem.
        ' The loop stops one short of Items.Count, leaving out the grid's last item (the new-row
        ' entry when the grid allows adding rows).
        For i As Integer = 0 To datagridView1.Items.Count - 2
            datagridView1.SelectedIndex = i
            Dim drv As DataRowView = DirectCast(datagridView1.SelectedItem, DataRowView)
            re = checkrecord(drv(0), drv(1))
            If re = 1 Then
                erro = erro & "'" & drv(0).ToString & "',"
                drv(11) = 1
                drv(10) = "Already Available at Server"
            End If
        Next
        Dim qrerr As String = erro.ToString
        qrerr = qrerr.TrimEnd(",")
        qrerr = qrerr & ")"
        Return qrerr
    End Function

    ''' <summary>
    ''' Asks dbo.checkrec whether the StudentID/qpcode pair exists at centre, returning 1 for any
    ''' nonzero result and 0 for zero. If the connection fails or no row comes back, the function
    ''' ends without a Return and yields the Integer default 0, the same as 'not found'.
    ''' </summary>
    Private Function checkrecord(studentid, qpcode) As Integer
        Dim con As New SqlClient.SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            GoTo er
        End Try
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT  dbo.checkrec(@studentid,@qpcode,@centre)", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@studentid", Convert.ToString(studentid))
        da.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
        da.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        da.Fill(dt)
        con.Close()
        For Each r As DataRow In dt.Rows
            If r.Item(0) = 0 Then
                Return 0
            Else
                Return 1
            End If
        Next

er:
    End Function
    ''' <summary>
    ''' Returns 1 when fn_qp_MS gives a nonzero first value for the qpcode, and 0 when it is zero,
    ''' no row comes back or the server is unreachable. evaluate step 7 halts on 0.
    ''' </summary>
    Private Function checkmarking(qpcode) As Integer
        Dim con As New SqlClient.SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            GoTo er
        End Try
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT  * from fn_qp_MS(@qpcode)", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
        da.Fill(dt)
        For Each r As DataRow In dt.Rows
            If r.Item(0) = 0 Then
                Return 0
            Else
                Return 1
            End If
        Next

er:
    End Function
    ''' <summary>
    ''' Same pattern over fn_qp_CA; evaluate step 8 halts on 0.
    ''' </summary>
    Private Function checkcorrect(qpcode) As Integer
        Dim con As New SqlClient.SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            GoTo er
        End Try
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT  * from fn_qp_CA(@qpcode)", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
        da.Fill(dt)
        For Each r As DataRow In dt.Rows
            If r.Item(0) = 0 Then
                Return 0
            Else
                Return 1
            End If
        Next

er:
    End Function
    ''' <summary>
    ''' Same pattern over fn_qp_CO; evaluate step 9 only reports a 0 as bypassed and carries on.
    ''' </summary>
    Private Function checkconcept(qpcode) As Integer
        Dim con As New SqlClient.SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            GoTo er
        End Try
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT  * from fn_qp_CO(@qpcode)", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
        da.Fill(dt)
        For Each r As DataRow In dt.Rows
            If r.Item(0) = 0 Then
                Return 0
            Else
                Return 1
            End If
        Next

er:
    End Function
    ''' <summary>
    ''' Deletes the StudentID's rows from response, then from newreport2, where the qpcode starts
    ''' with qp6. For qp6 '123456', both '12345601' and '12345699' go, and if qp6 was never set, the
    ''' empty prefix matches every qpcode of that StudentID. The second adapter opens the closed
    ''' connection itself. Returns 1 if either DELETE throws, otherwise 0, including when the
    ''' connection cannot be opened.
    ''' </summary>
    Private Function delrecord(studentid, qpcode) As Integer
        Dim con As New SqlClient.SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            GoTo er
        End Try
        Try
            Dim da As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            da = New SqlClient.SqlDataAdapter("Delete from response where studentid=@studentid and qpcode like @qp6 + '%'", con)
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.Parameters.AddWithValue("@studentid", Convert.ToString(studentid))
            da.SelectCommand.Parameters.AddWithValue("@qp6", If(qp6, ""))
            da.Fill(dt)
            If con.State = ConnectionState.Open Then con.Close()
            da = New SqlClient.SqlDataAdapter("Delete from newreport2 where studentid=@studentid and qpcode like @qp6 + '%'", con)
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.Parameters.AddWithValue("@studentid", Convert.ToString(studentid))
            da.SelectCommand.Parameters.AddWithValue("@qp6", If(qp6, ""))
            da.Fill(dt)
            Return 0
        Catch ex As Exception
            Return 1
        End Try


er:
    End Function
    ''' <summary>
    ''' Copies the rows now shown in datagridView1 into the server response table, one insert per
    ''' row. When a row's StudentID/qpcode already exists on the server, delrecord removes it first,
    ''' so a row the operator left at passrecord 2 overwrites the server copy. The select supplies
    ''' response's column layout, and the command builder derives the INSERT used for the added
    ''' rows.
    ''' </summary>
    Private Sub movrec2S()
        Dim cnresp As String = "Provider=SQLOLEDB;" & My.Settings.Examinations

        Dim conn1 As New OleDbConnection(cnresp)
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter("select * from response where studentid='999'", cnresp)
        Dim cb As New OleDbCommandBuilder(da)
        da.Fill(ds, "filldata")
        Dim drv As DataRowView = DirectCast(datagridView1.SelectedItem, DataRowView)
        Dim coun As Integer = 0
        For Each drv In datagridView1.ItemsSource

            Dim re As Integer
            re = checkrecord(drv(0), drv(1))
            If re = 1 Then
                delrecord(drv(0), drv(1))
            End If
            Dim drr As DataRow = ds.Tables("filldata").NewRow
            Dim dgc As Integer
            dgc = datagridView1.Columns.Count
            ' The loop runs to dgc inclusive. Positions below dgc copy the grid's columns in
            ' order, with column 11 (Passrecord) forced to 0 and empty cells left unset. If the
            ' grid shows one column per sheet column, dgc is 237. Response columns 237, 238, 240
            ' and 241 then receive the centre, 'Yes', defaultuser and the time as 'yyyy-MM-dd
            ' HH:mm', and 239 is not set. This needs response's columns to follow the sheet's
            ' order.
            For colcount As Integer = 0 To dgc
                If colcount = 11 Then
                    drr(colcount) = 0
                ElseIf colcount = dgc Then
                    ' The centre here comes from the current list selection, not the centre field,
                    ' using the same first-two-characters rule.
                    If clcentres.SelectedItems.Count = 1 Then
                        drr(colcount) = clcentres.SelectedItems(0).ToString.Substring(0, 2)
                    Else
                        drr(colcount) = defaultsccode
                    End If

                    drr(colcount + 1) = "Yes"

                    drr(colcount + 3) = defaultuser
                    drr(colcount + 4) = Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm")
                Else
                    If drv(colcount).ToString = "" Then
                    Else
                        drr(colcount) = drv(colcount).ToString
                    End If

                End If


            Next
            ' Adding and updating one row at a time means a failed insert loses only that row.
            ' Removing it afterwards stops the next Update from retrying it.
            ds.Tables("filldata").Rows.Add(drr)
            Try
                da.Update(ds, "filldata")
                coun = coun + 1
                ' The total shown is Items.Count - 1, the same last-item exclusion used by the row
                ' checks.
                Upstat.Text = "Copying records " & coun.ToString + " of " + (datagridView1.Items.Count - 1).ToString
            Catch ex As Exception
                MsgBox("Error in inserting data.")
                ds.Tables("filldata").Rows.Remove(drr)
            End Try

        Next


    End Sub

    ''' <summary>
    ''' Writes a finished grid edit back to Sheet1. While ERROR_CODE is 0 to 3, only StudentID and
    ''' qpcode are written. The sheet row is found by the old StudentID in pitem1 and, when an
    ''' invalid list is set, also by membership in it. At 4, only Passrecord is written: it must be
    ''' 0, 1 or 2, or the edit is cancelled. A 2 clears Remarks, a 1 stores the grid's Remarks, and
    ''' a 0 leaves Remarks alone.
    ''' </summary>
    Private Sub datagridView1_RowEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs)
        Dim drv As DataRowView = DirectCast(datagridView1.SelectedItem, DataRowView)
        Dim dt1 As DataTable
        If ERROR_CODE < 4 Then
            If conClientt.State = ConnectionState.Open Then conClientt.Close()
            conClientt.Open()
            ' The branches differ only in the IN filter; with both lists set, a row qualifies by
            ' matching either one.
            If enos_invalid <> "" And qpcodes_invalid <> "" Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set studentid=?,qpcode=? where [passrecord]=0 and (studentid in (" & enos_invalid & ") or qpcode in (" & qpcodes_invalid & ")) and studentid=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
                sqlClientt.Parameters.AddWithValue("?", If(pitem1, ""))
            ElseIf enos_invalid <> "" And qpcodes_invalid = "" Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set studentid=?,qpcode=? where [passrecord]=0 and studentid in (" & enos_invalid & ")  and studentid=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
                sqlClientt.Parameters.AddWithValue("?", If(pitem1, ""))
            ElseIf enos_invalid = "" And qpcodes_invalid <> "" Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set studentid=?,qpcode=? where [passrecord]=0 and qpcode in (" & qpcodes_invalid & ") and studentid=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
                sqlClientt.Parameters.AddWithValue("?", If(pitem1, ""))
            ElseIf enos_invalid = "" And qpcodes_invalid = "" Then
                ' No invalid list: the grid holds every [passrecord]=0 row (show_dg1), so the row
                ' is found by its old studentid alone.
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set studentid=?,qpcode=? where [passrecord]=0 and studentid=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
                sqlClientt.Parameters.AddWithValue("?", If(pitem1, ""))
            End If

            ' The UPDATE runs through the adapter's Fill, which executes it as the select command
            ' and returns no rows.
            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            dt1 = New DataTable
            daClientt.Fill(dt1)
            daClientt.Fill(dsclientx, "b1")
            conClientt.Close()
        ElseIf ERROR_CODE = 4 Or ERROR_CODE = 3 Then
            ' drv(11) is compared numerically; any other value rolls the row back to how it was
            ' before the edit.
            If drv(11) = 1 Or drv(11) = 2 Or drv(11) = 0 Then

            Else
                MsgBox("Value should be 0,1 or 2.")
                drv.CancelEdit()
                Exit Sub
            End If
            If conClientt.State = ConnectionState.Open Then conClientt.Close()
            conClientt.Open()

            ' The sheet row is matched on StudentID and qpcode whatever its current passrecord.
            If drv(11) = 2 Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set passrecord=?,remarks=null where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(11)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
            ElseIf drv(11) = 1 Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set passrecord=?,remarks=? where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(11)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(10)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
            ElseIf drv(11) = 0 Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set passrecord=? where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(11)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
            End If

            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            Dim dt As New DataTable
            daClientt.Fill(dt)
            daClientt.Fill(dsclientx, "b1")
            conClientt.Close()

        End If


    End Sub
    Private Sub datagridView2_RowEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs)
        Dim drv As DataRowView = DirectCast(datagridView2.SelectedItem, DataRowView)
    End Sub
    ''' <summary>
    ''' CellEditEnding fires before the edited value is committed to the row, so pitem1 keeps the
    ''' StudentID as it was. datagridView1_RowEditEnding uses it to find the sheet row even after
    ''' StudentID itself has been changed.
    ''' </summary>
    Private Sub datagridView1_CellEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagridView1.CellEditEnding
        Dim drv As DataRowView = DirectCast(datagridView1.SelectedItem, DataRowView)
        pitem1 = drv(0).ToString

    End Sub
    ''' <summary>
    ''' Same capture of the pre-edit first column for datagridView2, into pitem2.
    ''' </summary>
    Private Sub datagridView2_CellEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagridView2.CellEditEnding
        Dim drv As DataRowView = DirectCast(datagridView2.SelectedItem, DataRowView)
        pitem2 = drv(0).ToString

    End Sub

    ''' <summary>
    ''' Reloads datagridView1 from Sheet1 according to the step. Steps 1 to 3 show passrecord=0
    ''' rows, narrowed to the invalid StudentIDs or qpcodes when those lists are set. Step 4 shows
    ''' rows with passrecord 0 or 2, the ones movrec2S will upload. Step 0 decides reg_data and
    ''' shows the rows to check; other values leave the grid unchanged. The first test reads the
    ''' argument and the rest read ERROR_CODE, but every call passes ERROR_CODE, so they agree.
    ''' </summary>
    Private Sub show_dg1(err)
        If err = 1 Or err = 2 Or err = 3 Then
            If conClientt.State = ConnectionState.Open Then conClientt.Close()
            conClientt.Open()
            If enos_invalid <> "" And qpcodes_invalid <> "" Then
                sqlClientt = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 and (studentid in (" & enos_invalid & ") or qpcode in (" & qpcodes_invalid & "))", conClientt)
            ElseIf enos_invalid <> "" And qpcodes_invalid = "" Then
                sqlClientt = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 and studentid in (" & enos_invalid & ")", conClientt)
            ElseIf enos_invalid = "" And qpcodes_invalid <> "" Then
                sqlClientt = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 and qpcode in (" & qpcodes_invalid & ")", conClientt)
            ElseIf enos_invalid = "" And qpcodes_invalid = "" Then
                sqlClientt = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 ", conClientt)
            End If

            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            dsClientt.Clear()
            Dim dtt As New DataTable
            ' The same query fills dtt, which is bound to the grid so edits act on its view, and
            ' the a1 table in dsclientx.
            daClientt.Fill(dtt)
            daClientt.Fill(dsclientx, "a1")
            Try
                datagridView1.ItemsSource = dtt.DefaultView
                Label1.Content = "Displayig " & dtt.Rows.Count & " records."
            Catch ex As Exception
            End Try
        ElseIf ERROR_CODE = 4 Then
            If conClientt.State = ConnectionState.Open Then conClientt.Close()
            conClientt.Open()
            sqlClientt = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0  or [passrecord]=2", conClientt)
            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            dsClientt.Clear()
            Dim dtt As New DataTable
            daClientt.Fill(dtt)
            daClientt.Fill(dsclientx, "a1")
            Try
                datagridView1.ItemsSource = dtt.DefaultView
                Label1.Content = "Displayig " & dtt.Rows.Count & " records."
            Catch ex As Exception

            End Try
        ElseIf ERROR_CODE = 0 Then
            If conClientt.State = ConnectionState.Open Then conClientt.Close()
            conClientt.Open()

            Try
                ' Step 0 first looks for passrecord=0 rows whose ans225 is 'R'. If any exist,
                ' reg_data becomes 99 and only those rows are shown; otherwise reg_data is 0 and
                ' all passrecord=0 rows are shown. The count in Label1 is taken from whichever
                ' table ends up bound.
                sqlClientt = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 and [ans225]='R'", conClientt)
                daClientt.SelectCommand = sqlClientt
                dsclientx.Clear()
                dsClientt.Clear()
                Dim dt As New DataTable
                daClientt.Fill(dt)
                If dt.Rows.Count > 0 Then
                    reg_data = 99

                Else
                    reg_data = 0
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    conClientt.Open()
                    sqlClientt = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 ", conClientt)
                    daClientt.SelectCommand = sqlClientt
                    dsclientx.Clear()
                    dsClientt.Clear()
                    dt = New DataTable
                    daClientt.Fill(dt)
                End If
                daClientt.Fill(dsclientx, "a1")
                datagridView1.ItemsSource = dt.DefaultView
                Label1.Content = "Containing " & dt.Rows.Count & " records. If Passrecord column is 1, it will not be countable."
            Catch ex As Exception
                ' A 'Data type mismatch' error is retried at 202, comparing passrecord with the
                ' text '0' and without the ans225 test; that retry does not touch reg_data. Any
                ' other exception leaves the grid as it was.
                If (InStr(ex.ToString, "Data type mismatch in criteria expression.") > 0) Then
                    GoTo 202

                End If

            End Try

            ' Skips the text retry when the first attempt succeeded or failed for another reason.
            GoTo 303
202:
            Try
                sqlClientt = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]='0'", conClientt)
                daClientt.SelectCommand = sqlClientt
                dsclientx.Clear()
                dsClientt.Clear()
                Dim dt As New DataTable
                daClientt.Fill(dt)
                daClientt.Fill(dsclientx, "a1")
                datagridView1.ItemsSource = dt.DefaultView
                Label1.Content = "Containing " & dt.Rows.Count & " records. If Passrecord column is 1, it will not be countable."
            Catch ex As Exception
            End Try

303:
        End If

    End Sub
    ''' <summary>
    ''' For step 4 only, lists this user's response rows still missing final_flag or evaluate_flag
    ''' in datagridView2, the same rows previous_pending offers to delete.
    ''' </summary>
    Private Sub show_dg2(err)
        If err = 4 Then
            If conClients.State = ConnectionState.Open Then conClients.Close()
            conClients.Open()

            sqlClients = New OleDbCommand("select * from response where (final_flag is null or evaluate_flag is null) and response_creator=?", conClients)
            sqlClients.Parameters.AddWithValue("?", If(defaultuser, ""))
            daClients.SelectCommand = sqlClients
            dsClients.Clear()
            Dim dt2 As New DataTable
            daClients.Fill(dt2)
            daClients.Fill(dsClients, "a1")
            Try
                datagridView2.ItemsSource = dt2.DefaultView
                Label1.Content = "Displayig " & dt2.Rows.Count & " records."
            Catch ex As Exception

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Checks each grid row's student against the batches in clbatch and returns how many do not
    ''' match. The return type is String, so evaluate compares '0' with 0. A mismatch sets
    ''' Passrecord to 1 and Remarks to 'Batchcode mismatch.' in the grid. All listed batches count,
    ''' not only the selected ones.
    ''' </summary>
    Private Function batch_validation() As String
        Dim batchcode_list = ""
        Dim i As Integer = 0


        ' Items are joined with commas (B1 and B2 give 'B1,B2') and split again for each lookup.
        For Each item As Object In clbatch.Items
            batchcode_list = batchcode_list & item & ","
        Next
        batchcode_list = batchcode_list.TrimEnd(",")
        Dim i1 As Integer = 0
        For i = 0 To datagridView1.Items.Count - 2
            datagridView1.SelectedIndex = i
            Dim drv As DataRowView = DirectCast(datagridView1.SelectedItem, DataRowView)
            Dim bae As String = batchcode_check(drv(0))

            ' A student in several batches passes if any of them is in the list, compared
            ' case-sensitively: 'B3,B2' against 'B1,B2' passes through B2. A single batch must be
            ' non-empty and in the list ignoring case, so 'b1' passes against 'B1,B2'. A
            ' connection failure in batchcode_check returns -1, which matches no batch and counts
            ' as a mismatch.
            If InStr(bae, ",") > 0 Then
                Dim arr() As String = bae.Split(",")
                Dim i12 As Integer = 0
                For i2 As Integer = 0 To arr.Length - 1
                    If Array.IndexOf(batchcode_list.Split(","), arr(i2)) >= 0 Then
                        i12 = i12 + 1
                    End If
                Next
                If i12 = 0 Then
                    i1 = i1 + 1
                    drv(11) = 1
                    drv(10) = "Batchcode mismatch."
                End If
            Else
                If bae <> "" And Array.IndexOf(UCase(batchcode_list).Split(","), UCase(bae)) >= 0 Then
                Else


                    i1 = i1 + 1
                    drv(11) = 1
                    drv(10) = "Batchcode mismatch."
                End If
            End If

        Next

        Return i1
    End Function
    ''' <summary>
    ''' Returns the batch codes fn_enobatch gives for the StudentID at centre, joined by commas
    ''' without quotes (e.g. 'B1,B3'), or an empty string when there are none.
    ''' </summary>
    Private Function batchcode_check(eno) As String
        Dim con As New SqlClient.SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Return -1
        End Try
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_enobatch (@eno,@centre)", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@eno", Convert.ToString(eno))
        da.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        da.Fill(dt)
        con.Close()
        Dim bcode As String = ""
        For Each r As DataRow In dt.Rows
            bcode = bcode & r.Item(0).ToString & ","

        Next
        bcode = bcode.TrimEnd(",")
        Return bcode
    End Function
    ''' <summary>
    ''' Runs spevaluationuser for defaultuser, with a 50000-second timeout so a long evaluation is
    ''' not cut off. Returns 0 on success, or 1 when the server is unreachable or the procedure
    ''' throws, after showing the exception text.
    ''' </summary>
    Private Function evaluation() As Integer

        Dim con As New SqlClient.SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            Return 1
        End Try
        con.Close()
        Dim concomp As New SqlClient.SqlConnection(CN3)
        Dim cmdcomp As New SqlClient.SqlCommand
        cmdcomp.CommandType = CommandType.StoredProcedure
        Me.Cursor = Cursors.Wait
        cmdcomp.Parameters.Clear()
        cmdcomp.CommandText = "spevaluationuser"
        Dim para As New SqlClient.SqlParameter("@userid", SqlDbType.VarChar)
        cmdcomp.Parameters.Add(para)
        para.Value = defaultuser

        Try
            cmdcomp.Connection = concomp
            cmdcomp.CommandTimeout = 50000
            concomp.Open()
            cmdcomp.ExecuteNonQuery()
            concomp.Close()
            Return 0
        Catch ex As Exception
            MsgBox(ex.ToString)
            Me.Cursor = Cursors.Arrow

            If concomp.State = ConnectionState.Open Then concomp.Close()
            Return 1
        End Try

    End Function


    ''' <summary>
    ''' evalstatus is cleared first so an earlier success is not reported again. evaluate returns
    ''' when a step halts or the run finishes; busybar is cleared later by bw_RunWorkerCompleted.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click

        bw = New BackgroundWorker

        bw.WorkerSupportsCancellation = True
        busybar.IsBusy = True
        evalstatus = 0
        bw.RunWorkerAsync()
        evaluate()
    End Sub
    Private Delegate Sub UpdateProgressBarDelegate( _
      ByVal dp As DependencyProperty, ByVal value As Object)
    Private Sub bw_DoWork(ByVal sender As Object, _
            ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw.DoWork

        ' DoWork returns as soon as the thread is started, so the worker's completion does not
        ' wait for it.
        Dim thread As Threading.Thread = New Threading.Thread(AddressOf Process)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()

    End Sub
    ''' <summary>
    ''' The worker's STA thread: marks ProgressBar1 as running through its dispatcher while evaluate
    ''' holds the UI thread.
    ''' </summary>
    Private Sub Process()
        Dim update As New UpdateProgressBarDelegate(AddressOf ProgressBar1.SetValue)
        ProgressBar1.Dispatcher.Invoke(update, New Object() {ProgressBar.IsIndeterminateProperty, True})
    End Sub
    ''' <summary>
    ''' Step machine driven by ERROR_CODE. Each pass runs the case for the current step, which sets
    ''' the next step on success. Label lp repeats while a pass changed ERROR_CODE; the method
    ''' returns when a pass leaves it unchanged or a case exits. The successful order from 0 is:
    ''' pending check, 7 marking scheme, 8 correct answers, 9 concept codes, 1 StudentID and qpcode,
    ''' 2 duplicates, 6 batch, 3 already uploaded, 5 move, 10 evaluation, 11 finish.
    ''' </summary>
    Private Sub evaluate()
lp:
        evalstatus = 0

        Dim prse As Integer = ERROR_CODE
        Select Case ERROR_CODE
            Case 0

                ' Check labels are reset only when a run starts from step 0; a run resumed at a
                ' later step keeps the earlier results.
                checkPEn.Content = "Already Pending validation - Not Done"
                checkENo.Content = "StudentID validation - Not Done"
                checkQP.Content = "QPCode validation - Not Done"
                checkDUp.Content = "Duplicate Validation - Not Done"
                checkBAt.Content = "Batch Association validation - Not Done"
                checkMS.Content = "Marking scheme validation - Not Done"
                checkCA.Content = "Correct Answers validation - Not Done"
                checkCC.Content = "Concept Code validation - Not Done"
                checkALr.Content = "Already Uploaded validation - Not Done"

                Dim ress As Integer
                ress = previous_pending()
                ' Only an unreachable server or a failed procedure halts the run; deleted and kept
                ' pending records both continue to step 7.
                If ress = 1 Then
                    ERROR_CODE = 0
                    checkPEn.Content = "Already Pending validation - FAIL"
                    checkPEn.IsChecked = False
                    Upstat.Text = "Retry again."
                    Me.Cursor = Cursors.Arrow
                    If conClientt.State = ConnectionState.Open Then
                        conClientt.Close()
                    End If
                    Exit Sub
                ElseIf ress = 2 Then
                    ERROR_CODE = 7
                    checkPEn.Content = "Already Pending validation - PASS"
                    checkPEn.IsChecked = True
                    Upstat.Text = "There is no pervious pending."

                ElseIf ress = 3 Then
                    ERROR_CODE = 7
                    checkPEn.Content = "Already Pending validation - BYPASS"
                    checkPEn.IsChecked = True
                    Upstat.Text = "There are pervious pending but ingoring."

                End If
            ' On success show_dg1(2) runs with both invalid lists empty, so the grid shows all
            ' passrecord=0 rows again. On failure it shows only the offending rows for correction,
            ' and the step stays at 1.
            Case 1
                Dim res As Object
                If reg_data = 99 Then
                    res = rnocheck()
                Else
                    res = enocheck()
                End If

                If res = 0 Then
                    ERROR_CODE = 2
                    show_dg1(ERROR_CODE)

                    checkENo.Content = "StudentID validation - PASS"
                    checkENo.IsChecked = True
                    checkQP.Content = "QPCode validation - PASS"
                    checkQP.IsChecked = True
                    Upstat.Text = "Studentid,Qpcode validation over."
                ElseIf res = 1 Then
                    ERROR_CODE = 1
                    show_dg1(ERROR_CODE)
                    checkENo.Content = "StudentID validation - FAIL"
                    checkENo.IsChecked = False
                    checkQP.Content = "QPCode validation - FAIL"
                    checkQP.IsChecked = False
                    Me.Cursor = Cursors.Arrow
                    Upstat.Text = "Studentid,Qpcode validation Fail."
                    If conClientt.State = ConnectionState.Open Then
                        conClientt.Close()
                    End If
                    Exit Sub
                End If
            Case 2
                Dim res As String
                res = dupcheck()
                ' Duplicates go into enos_invalid with no qpcode filter, so the grid shows only
                ' rows sharing a StudentID; ERROR_CODE stays 2 and the check repeats on the next
                ' click.
                If res <> "" Then
                    ERROR_CODE = 2
                    enos_invalid = res
                    qpcodes_invalid = ""
                    show_dg1(ERROR_CODE)


                    checkDUp.Content = "Duplicate Validation - FAIL"
                    checkDUp.IsChecked = False
                    Upstat.Text = "Please delete the duplicate and retry."
                    Me.Cursor = Cursors.Arrow

                    If conClientt.State = ConnectionState.Open Then
                        conClientt.Close()
                    End If
                    Exit Sub
                End If

                If res = "" Then
                    ERROR_CODE = 6

                    checkDUp.Content = "Duplicate Validation - PASS"
                    checkDUp.IsChecked = True
                    Upstat.Text = "No Duplicates found."

                End If
            ' A result longer than '()' means some rows already exist on the server. savedg writes
            ' the grid's Passrecord/Remarks marks into the sheet, and the run pauses at step 4 so
            ' the operator can choose to skip (1) or overwrite (2).
            Case 3
                Dim res As String
                res = Existing_check()
                If Len(res) > 2 Then
                    savedg()
                    ERROR_CODE = 4

                    checkALr.Content = "Already Uploaded validation - FAIL"
                    checkALr.IsChecked = False
                    Upstat.Text = "Please leave passrecord value to 1  to skip, value to 2 overwrite, and try again."
                    Me.Cursor = Cursors.Arrow
                    If conClientt.State = ConnectionState.Open Then
                        conClientt.Close()
                    End If
                    Exit Sub
                Else
                    ERROR_CODE = 5
                    checkALr.Content = "Already Uploaded validation - PASS"
                    checkALr.IsChecked = True
                End If
            ' Step 4 resumes after that pause. The grid is reloaded with passrecord 0 or 2 rows,
            ' so rows set to 1 are left out of the upload, and the run moves to step 5.
            Case 4
                show_dg1(ERROR_CODE)
                Upstat.Text = "Showing only records that are going to upload to server."
                ERROR_CODE = 5
                checkALr.Content = "Already Uploaded validation - BYPASS"
                checkALr.IsChecked = True
            ' Step 5 has no failure branch: whatever movrec2S reports per row, the run continues
            ' to evaluation.
            Case 5
                movrec2S()
                ERROR_CODE = 10
                checkMOv.IsChecked = True
                checkMOv.Content = "Data move completed."

            ' On failure ERROR_CODE stays 6. show_dg1 does not reload for 6, so the grid keeps the
            ' mismatch marks that batch_validation set.
            Case 6
                Dim m As String
                m = batch_validation()
                If m = 0 Then
                    checkBAt.Content = "Batchcode Validation - PASS"
                    checkBAt.IsChecked = True
                    ERROR_CODE = 3
                Else
                    Me.Cursor = Cursors.Arrow
                    checkBAt.Content = "Batchcode Validation - FAIL"
                    checkBAt.IsChecked = False
                    Upstat.Text = "Please check the bachcode of the students."
                    show_dg1(ERROR_CODE)
                    If conClientt.State = ConnectionState.Open Then
                        conClientt.Close()
                    End If
                    Exit Sub
                End If
            ' Steps 7 and 8 pass the full tqpcode text. On a 0 result ERROR_CODE is unchanged, so
            ' the run halts and the next click repeats the same check.
            Case 7
                Dim m As Integer
                m = checkmarking(tqpcode.Text)
                If m = 0 Then
                    checkMS.Content = "Marking scheme validation - FAIL"
                    checkMS.IsChecked = False
                    If conClientt.State = ConnectionState.Open Then
                        conClientt.Close()
                    End If
                    Exit Sub
                ElseIf m = 1 Then
                    checkMS.Content = "Marking scheme validation - PASS"
                    checkMS.IsChecked = True
                    ERROR_CODE = 8

                End If
            Case 8
                Dim m As Integer
                m = checkcorrect(tqpcode.Text)
                If m = 0 Then
                    checkCA.Content = "Correct Answers validation - FAIL"
                    checkCA.IsChecked = False
                    If conClientt.State = ConnectionState.Open Then
                        conClientt.Close()
                    End If
                    Exit Sub
                ElseIf m = 1 Then
                    checkCA.Content = "Correct Answers validation - PASS"
                    checkCA.IsChecked = True
                    ERROR_CODE = 9
                End If
            ' Both outcomes move to step 1; a zero from checkconcept is only labelled as bypassed.
            Case 9

                Dim m As Integer

                m = checkconcept(tqpcode.Text)
                If m = 0 Then
                    checkCC.Content = "Concept Codes validation - BYPASS"
                    checkCC.IsChecked = True
                    ERROR_CODE = 1
                ElseIf m = 1 Then
                    checkCC.Content = "Concept Codes validation - PASS"
                    checkCC.IsChecked = True

                    ERROR_CODE = 1
                End If

            ' On failure ERROR_CODE stays 10, so the next click reruns only the evaluation; the
            ' label is ticked in both outcomes.
            Case 10
                Dim m As Integer
                m = evaluation()
                If m = 0 Then
                    checkEVa.IsChecked = True
                    checkEVa.Content = "Evaluation Completed."
                    ERROR_CODE = 11
                ElseIf m = 1 Then
                    checkEVa.IsChecked = True
                    checkEVa.Content = "Evaluation Completed with some errors."
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If

            ' Later clicks stay at 11 until Movedata_Click resets the step to 0.
            Case 11


                evalstatus = 1
                Exit Sub

        End Select
        ' A change of step loops back to lp to run the new step at once; no change ends the run.
        Dim a As Integer = ERROR_CODE
        If prse <> a Then
            GoTo lp
        End If


    End Sub


    ''' <summary>
    ''' Raised when the worker ends. It hides busybar in both branches and shows the success message
    ''' only when evalstatus is 1.
    ''' </summary>
    Private Sub bw_RunWorkerCompleted(ByVal sender As Object, _
    ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
    Handles bw.RunWorkerCompleted
        If evalstatus = 1 Then
            evalstatus = 1
            MsgBox("Evaluation Complted Successfully.")
            busybar.IsBusy = False
        Else
            busybar.IsBusy = False
        End If

    End Sub
    ''' <summary>
    ''' Writes the grid's Passrecord marks into Sheet1 so that show_dg1's step-4 query sees them. A
    ''' value of 2 stores 2 and clears Remarks; a value of 1 stores 1 with the grid's Remarks. Rows
    ''' are matched by StudentID and qpcode.
    ''' </summary>
    Private Sub savedg()
        Dim drv As DataRowView = DirectCast(datagridView1.SelectedItem, DataRowView)
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        conClientt.Open()
        For Each drv In datagridView1.ItemsSource
            If drv(11) = 2 Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set passrecord=?,remarks=null where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(11)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
            ElseIf drv(11) = 1 Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set passrecord=?,remarks=? where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(11)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(10)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(0)))
                sqlClientt.Parameters.AddWithValue("?", Convert.ToString(drv(1)))
            End If
            daClientt.UpdateCommand = sqlClientt
            ' The UPDATE runs directly on conClientt, which stays open for the whole loop.
            daClientt.UpdateCommand.ExecuteNonQuery()

        Next
        conClientt.Close()
    End Sub
    ''' <summary>
    ''' Runs spexam_publish1 once per batch, on a new connection, passing one batch code and the
    ''' full qpcode. It uses the selected batches, or every listed batch when none is selected. The
    ''' first failure shows a message and skips the remaining batches. The function has no Return,
    ''' so it yields the Integer default 0.
    ''' </summary>
    Private Function publish() As Integer


        If clbatch.SelectedItems.Count > 0 Then
            For Each bs As Object In clbatch.SelectedItems
                Dim conn As New SqlConnection(CN3)
                Dim cmnd As New SqlCommand
                cmnd.CommandType = CommandType.StoredProcedure
                cmnd.CommandText = "spexam_publish1"

                Dim param3 As New SqlParameter("@bcodes", SqlDbType.NVarChar)
                cmnd.Parameters.Add(param3)
                param3.Value = bs

                Dim param4 As New SqlParameter("@qpcodes", SqlDbType.NVarChar)
                cmnd.Parameters.Add(param4)
                param4.Value = tqpcode.Text
                cmnd.Connection = conn
                Try
                    conn.Open()
                    cmnd.CommandTimeout = 5000
                    cmnd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    Exit Function
                End Try
                conn.Close()

            Next

        Else

            For Each bs As Object In clbatch.Items
                Dim conn As New SqlConnection(CN3)
                Dim cmnd As New SqlCommand
                cmnd.CommandType = CommandType.StoredProcedure
                cmnd.CommandText = "spexam_publish1"

                Dim param3 As New SqlParameter("@bcodes", SqlDbType.NVarChar)
                cmnd.Parameters.Add(param3)
                param3.Value = bs

                Dim param4 As New SqlParameter("@qpcodes", SqlDbType.NVarChar)
                cmnd.Parameters.Add(param4)
                param4.Value = tqpcode.Text
                cmnd.Connection = conn
                Try
                    conn.Open()
                    cmnd.CommandTimeout = 5000
                    cmnd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    Exit Function
                End Try
                conn.Close()

            Next

        End If

    End Function

    ''' <summary>
    ''' Runs mark_absentee2 for centre, the entered qpcode and defaultuser. Checked fires only on
    ''' the change to checked, so the box must be cleared and ticked again to run it a second time.
    ''' </summary>
    Private Sub CheckAbs_Checked(sender As Object, e As RoutedEventArgs) Handles CheckAbs.Checked
        If CheckAbs.IsChecked = True Then

            Dim conn As New SqlConnection(CN3)
            Dim cmnd As New SqlCommand
            cmnd.CommandType = CommandType.StoredProcedure
            cmnd.CommandText = "mark_absentee2"

            Dim param As New SqlParameter("@centrecode", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param)
            param.Value = centre

            Dim param0 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param0)
            param0.Value = tqpcode.Text


            Dim param1 As New SqlParameter("@response_creator", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param1)
            param1.Value = defaultuser


            cmnd.Connection = conn
            Try
                conn.Open()
                cmnd.CommandTimeout = 5000
                cmnd.ExecuteNonQuery()
                MsgBox("Evaluating Absentees is completed.")
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try

            conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs finalise3 for centre and the qpcode. The call is synchronous with a 50000-second
    ''' timeout, so the window waits until the procedure ends.
    ''' </summary>
    Private Sub CheckPerf_Checked(sender As Object, e As RoutedEventArgs) Handles CheckPerf.Checked
        If CheckPerf.IsChecked = True Then
            MsgBox("This is a time consuming process. Please wait for completion message.")
            Dim conn As New SqlConnection(CN3)
            Dim cmnd As New SqlCommand
            cmnd.CommandType = CommandType.StoredProcedure
            cmnd.CommandText = "finalise3"

            Dim param As New SqlParameter("@centrecode", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param)
            param.Value = centre

            Dim param0 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param0)
            param0.Value = tqpcode.Text

            cmnd.Connection = conn
            Try
                conn.Open()
                cmnd.CommandTimeout = 50000
                cmnd.ExecuteNonQuery()
                MsgBox("Preparing Performance Report is completed.")
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try
            conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs publish_qp for centre, the qpcode and defaultuser when the box becomes checked.
    ''' </summary>
    Private Sub CheckPublish_Checked(sender As Object, e As RoutedEventArgs) Handles CheckPublish.Checked
        If CheckPublish.IsChecked = True Then

            Dim conn As New SqlConnection(CN3)
            Dim cmnd As New SqlCommand
            cmnd.CommandType = CommandType.StoredProcedure
            cmnd.CommandText = "publish_qp"

            Dim param As New SqlParameter("@centrecode", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param)
            param.Value = centre

            Dim param0 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param0)
            param0.Value = tqpcode.Text

            Dim param1 As New SqlParameter("@response_creator", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param1)
            param1.Value = defaultuser

            cmnd.Connection = conn
            Try
                conn.Open()
                cmnd.CommandTimeout = 5000
                cmnd.ExecuteNonQuery()
                MsgBox("Publish test summary on web completed.")
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try

            conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs insert_webtest for centre, the qpcode and defaultuser, with the same long timeout as
    ''' finalise3.
    ''' </summary>
    Private Sub CheckPublish1_Checked(sender As Object, e As RoutedEventArgs) Handles CheckPublish1.Checked
        If CheckPublish1.IsChecked = True Then

            Dim conn As New SqlConnection(CN3)
            Dim cmnd As New SqlCommand
            cmnd.CommandType = CommandType.StoredProcedure
            cmnd.CommandText = "insert_webtest"

            Dim param As New SqlParameter("@centrecode", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param)
            param.Value = centre

            Dim param0 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param0)
            param0.Value = tqpcode.Text

            Dim param1 As New SqlParameter("@response_creator", SqlDbType.NVarChar)
            cmnd.Parameters.Add(param1)
            param1.Value = defaultuser

            cmnd.Connection = conn
            Try
                conn.Open()
                cmnd.CommandTimeout = 50000
                cmnd.ExecuteNonQuery()
                MsgBox("Publish concept detail on web completed.")
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try

            conn.Close()
        End If
    End Sub


    ''' <summary>
    ''' Queues a mail request through insert_sendmailrequest for the whole qpcode at this centre,
    ''' sending StudentID as NULL and the status as 'Pending'. The batch value is batchcode from
    ''' Movedata_Click: a bare code, a list such as ('B1','B2'), or unset if Movedata_Click has not
    ''' run.
    ''' </summary>
    Private Sub CheckBox1_Checked(sender As Object, e As RoutedEventArgs) Handles CheckBox1.Checked
        If CheckBox1.IsChecked = True Then

            Dim conn As New SqlConnection(CN3)
            Dim cmnd As New SqlCommand
            cmnd.CommandType = CommandType.StoredProcedure
            cmnd.CommandText = "insert_sendmailrequest"

            Dim param1 As New SqlParameter("@centrecode", SqlDbType.VarChar)
            cmnd.Parameters.Add(param1)
            param1.Value = centre

            Dim param2 As New SqlParameter("@userid", SqlDbType.VarChar)
            cmnd.Parameters.Add(param2)
            param2.Value = defaultuser

            Dim param3 As New SqlParameter("@batchcode", SqlDbType.VarChar)
            cmnd.Parameters.Add(param3)
            param3.Value = batchcode

            Dim param4 As New SqlParameter("@qpcode", SqlDbType.VarChar)
            cmnd.Parameters.Add(param4)
            param4.Value = tqpcode.Text

            Dim param5 As New SqlParameter("@studentid", SqlDbType.VarChar)
            cmnd.Parameters.Add(param5)
            param5.Value = DBNull.Value

            Dim param6 As New SqlParameter("@pstatus", SqlDbType.VarChar)
            cmnd.Parameters.Add(param6)
            param6.Value = "Pending"

            cmnd.Connection = conn
            Try
                conn.Open()

                cmnd.ExecuteNonQuery()
                MsgBox("Mails will be send to the students/parents at 9PM.")
            Catch ex As Exception
                MsgBox(ex.ToString)
                conn.Close()
                Exit Sub
            End Try

            conn.Close()
        End If
    End Sub

End Class
