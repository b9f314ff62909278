' Fills a centre list from a SQL Server table function when the window loads. On a button click it
' checks the code typed in tqpcode and passes it to a BackgroundWorker. The worker stores the code
' in qpa and calls domywork, which runs one stage chosen by the shared evalstatus field; the click
' resets that field to 0, so every run starts with findbatch. Progress reports come back to
' bw_ProgressChanged, which reads the same evalstatus to decide which label or check box a
' reported number updates.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Data.OleDb

Partial Public Class export2
    Inherits System.Windows.Window

    ''' <summary>
    ''' Because bw is WithEvents, assigning a new worker in Button1_Click moves the Handles-bound
    ''' DoWork and ProgressChanged handlers onto that new instance.
    ''' </summary>
    Private WithEvents bw As New BackgroundWorker
    Dim strFilename As Object = ""
    Dim centre = defaultsccode
    Private qp6 As String
    Private pitem1 As String
    Private citem1 As String
    Private ERROR_CODE As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Export_response2_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Export_response2.Loaded
        Dim CNx As New SqlConnection(CN1)
        Try
            ' If the connection cannot open, a message is shown and the handler returns, leaving
            ' clcentres unchanged.
            CNx.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim tableX As New DataTable
        Dim da As New SqlDataAdapter
        ' The value "*" selects every centre through the parameterless function. Any other value
        ' is sent as the @centres parameter rather than being joined into the SQL text.
        If applicablecentres = "*" Then
            da = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", CNx)
        Else
            da = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", CNx)
            da.SelectCommand.Parameters.AddWithValue("@centres", applicablecentres)
        End If
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(tableX)
        CNx.Close()
        ' The list is cleared first so that a repeated load does not duplicate entries, and only
        ' the first column of each returned row is shown.
        clcentres.Items.Clear()
        For Each rowa As DataRow In tableX.Rows
            clcentres.Items.Add(rowa(0).ToString)
        Next
    End Sub
#Region "Datagridoperation"
    Dim dsclientx As DataSet = New DataSet
#End Region
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' Each click builds a fresh worker with progress reporting enabled, because the stage
        ' handlers depend on ReportProgress calls reaching bw_ProgressChanged.
        bw = New BackgroundWorker()
        bw.WorkerSupportsCancellation = True
        bw.WorkerReportsProgress = True
        ' The busy indicator is switched on before validation, so the rejecting branch below must
        ' switch it off again.
        busybar.IsBusy = True
        ' Resetting evalstatus to 0 makes domywork run the findbatch stage and makes progress
        ' reports display as a percentage.
        evalstatus = 0
        ' The length is measured after trimming. For example, " 12345678 " passes with 8
        ' characters, while "1234567" is rejected and no worker starts.
        If Trim(tqpcode.Text).Length <> 8 Then
            MsgBox("Please enter 8 digit Qpcode.")
            busybar.IsBusy = False
            Exit Sub
        End If
        ' The trimmed code becomes e.Argument in bw_DoWork, which runs on a thread-pool thread
        ' rather than the UI thread.
        bw.RunWorkerAsync(Trim(tqpcode.Text))
    End Sub
    Private batchcode As String
    Private Sub bw_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw.DoWork
        Dim hmc As Integer = 0
        If e.Argument <> Nothing Then
            ' qpa is a class-level field that later stages read: checkcorrect, checkconcept, and
            ' the stage 6 choice in domywork.
            qpa = Trim(e.Argument.ToString)
            hmc = CInt(e.Argument.ToString)
        Else
            hmc = 0
        End If
        domywork(qpa)
    End Sub
    Dim enos_invalid As Object = ""
    Dim qpcodes_invalid As Object = ""
    Dim dsClientt As DataSet = New DataSet
    Dim conClientt As New OleDbConnection
    Dim daClientt As OleDbDataAdapter = New OleDbDataAdapter
    Dim cmdBuilderClientt As New OleDbCommandBuilder
    Dim sqlClientt As New OleDbCommand
    Dim reg_data = 0
    Dim enos As Object = 99
    Dim dsClients As DataSet = New DataSet
    Dim conClients As New OleDbConnection
    Dim daClients As OleDbDataAdapter = New OleDbDataAdapter
    Dim cmdBuilderClients As New OleDbCommandBuilder
    Dim sqlClients As New OleDbCommand
    Private pitem2 As String
    Private citem2 As String
    Private evalstatus As Integer
    Dim blot = ""
    Dim totrows As Object = 0
    Dim a As Object
    Dim invalid_eno As Object = 0
    Dim invalid_qp As Object = 0
    Dim differed_qp As Object = 0
    Dim differed_batch As Object = 0
    Dim err_in As Object
    Dim err_out As Object
    Dim qpa As Object = ""
    ''' <summary>
    ''' Holds 237 names: twelve record fields (StudentID through Passrecord) followed by ans1
    ''' through ans225.
    ''' </summary>
    Dim cnames() As Object = {"StudentID", "Qpcode", "Name", "Dob", "omrno", "Class", "Sitting", "Subject", "Qpset", "Cantevaluate", "Remarks", "Passrecord",
        "ans1", "ans2", "ans3", "ans4", "ans5", "ans6", "ans7", "ans8", "ans9", "ans10",
        "ans11", "ans12", "ans13", "ans14", "ans15", "ans16", "ans17", "ans18", "ans19", "ans20",
        "ans21", "ans22", "ans23", "ans24", "ans25", "ans26", "ans27", "ans28", "ans29", "ans30",
        "ans31", "ans32", "ans33", "ans34", "ans35", "ans36", "ans37", "ans38", "ans39", "ans40",
        "ans41", "ans42", "ans43", "ans44", "ans45", "ans46", "ans47", "ans48", "ans49", "ans50",
        "ans51", "ans52", "ans53", "ans54", "ans55", "ans56", "ans57", "ans58", "ans59", "ans60",
        "ans61", "ans62", "ans63", "ans64", "ans65", "ans66", "ans67", "ans68", "ans69", "ans70",
        "ans71", "ans72", "ans73", "ans74", "ans75", "ans76", "ans77", "ans78", "ans79", "ans80",
        "ans81", "ans82", "ans83", "ans84", "ans85", "ans86", "ans87", "ans88", "ans89", "ans90",
        "ans91", "ans92", "ans93", "ans94", "ans95", "ans96", "ans97", "ans98", "ans99", "ans100",
        "ans101", "ans102", "ans103", "ans104", "ans105", "ans106", "ans107", "ans108", "ans109", "ans110",
        "ans111", "ans112", "ans113", "ans114", "ans115", "ans116", "ans117", "ans118", "ans119", "ans120",
        "ans121", "ans122", "ans123", "ans124", "ans125", "ans126", "ans127", "ans128", "ans129", "ans130",
        "ans131", "ans132", "ans133", "ans134", "ans135", "ans136", "ans137", "ans138", "ans139", "ans140",
        "ans141", "ans142", "ans143", "ans144", "ans145", "ans146", "ans147", "ans148", "ans149", "ans150",
        "ans151", "ans152", "ans153", "ans154", "ans155", "ans156", "ans157", "ans158", "ans159", "ans160",
        "ans161", "ans162", "ans163", "ans164", "ans165", "ans166", "ans167", "ans168", "ans169", "ans170",
        "ans171", "ans172", "ans173", "ans174", "ans175", "ans176", "ans177", "ans178", "ans179", "ans180",
        "ans181", "ans182", "ans183", "ans184", "ans185", "ans186", "ans187", "ans188", "ans189", "ans190",
        "ans191", "ans192", "ans193", "ans194", "ans195", "ans196", "ans197", "ans198", "ans199", "ans200",
        "ans201", "ans202", "ans203", "ans204", "ans205", "ans206", "ans207", "ans208", "ans209", "ans210",
        "ans211", "ans212", "ans213", "ans214", "ans215", "ans216", "ans217", "ans218", "ans219", "ans220",
        "ans221", "ans222", "ans223", "ans224", "ans225"}
    ''' <summary>
    ''' Prefixes the SQLOLEDB provider to the stored connection setting so that the OleDb
    ''' connections in this class can use it.
    ''' </summary>
    Dim cConnectionString As String = "Provider=SQLOLEDB;" & My.Settings.Examinations
    ''' <summary>
    ''' Runs exactly one stage per call, selected by evalstatus. Stages 2 to 7 and 11 store their
    ''' return value in the shared field a.
    ''' </summary>
    Sub domywork(ByVal qp As Object)
        If (evalstatus = 0) Then
            findbatch(qp)
        ElseIf (evalstatus = 1) Then
            loadfile()
        Else
            If (evalstatus = 2) Then
                a = previous_pending()
            Else
                If (evalstatus = 3) Then
                    a = checkmarking(qp)
                Else
                    If (evalstatus = 4) Then
                        a = checkcorrect(qpa)
                    Else
                        If (evalstatus = 5) Then
                            a = checkconcept(qpa)
                        Else
                            If (evalstatus = 6) Then
                                ' In stage 6, a qpa value equal to 99 routes to rnocheck, and any
                                ' other value routes to enocheck.
                                If (qpa = 99) Then
                                    a = rnocheck()
                                Else
                                    a = enocheck()
                                End If
                            Else
                                If (evalstatus = 7) Then
                                    a = dupcheck()
                                Else
                                    ' Stages 8 and 9 do nothing. Any status outside 0 to 11 leaves
                                    ' without running a stage.
                                    If (evalstatus = 8) Then

                                    ElseIf (evalstatus = 9) Then

                                    ElseIf (evalstatus = 10) Then
                                        movrec2S()
                                    ElseIf (evalstatus = 11) Then
                                        a = evaluation()
                                    Else
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' BackgroundWorker raises this event on the UI thread, so controls can be updated here. The
    ''' same reported number means different things depending on evalstatus.
    ''' </summary>
    Private Sub bw_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bw.ProgressChanged
        If (evalstatus = 0) Then
            Labels.Content = (e.ProgressPercentage.ToString & "%")
        ElseIf (evalstatus = 1) Then
            ' In stage 1 the progress value is a status code, not a percentage: 21, 31, 32 and 62
            ' each select a message, and other values change nothing.
            If (e.ProgressPercentage = 21) Then
                Upstat.Text = "Sheet name is accepted."
            ElseIf (e.ProgressPercentage = 31) Then
                Upstat.Text = "In correct column names in excel sheet. Please check."
            ElseIf (e.ProgressPercentage = 32) Then
                Upstat.Text = "Column names in excel sheet are correct."
            ElseIf (e.ProgressPercentage = 62) Then
                ' The record count comes from the shared totrows field, so that field must be set
                ' before code 62 is reported.
                Upstat.Text = "Trying to upload " & totrows.ToString & " records."
            End If
        ElseIf (evalstatus = 2) Then

        ElseIf (evalstatus = 7) Then
            ' In stage 7, any progress report marks both the StudentID and QPCode check boxes as
            ' passed, whatever the number.
            checkENo.Content = "StudentID validation - PASS"
            checkENo.IsChecked = True
            checkQP.Content = "QPCode validation - PASS"
            checkQP.IsChecked = True
        ElseIf (evalstatus = 10) Then
            ' In stage 10 the raw progress number is shown as text, with no percent sign.
            Upstat.Text = e.ProgressPercentage
        End If
    End Sub
End Class
