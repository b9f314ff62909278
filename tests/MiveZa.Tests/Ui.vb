Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

' Runs a job on an STA thread as the user would: answers the InputBoxes in order, closes every
' message box and records its text. The installation (registry centre) is set up first, as the
' program's installer would.
Public Module Ui
    Public Function RunUi(ByVal answers As String(), ByVal body As Action) As List(Of String)
        ' Written under the machine hive before the worker thread starts, so the code under test
        ' can read it. If the process may not write that hive, the call throws and no UI runs.
        Registry.LocalMachine.CreateSubKey("Software\Sovereign").SetValue("Centre", "11")
        Dim boxes As New List(Of String)
        Dim queue As New Queue(Of String)(answers)
        ' Set on the worker thread and read only after Join, because an exception thrown there
        ' would not otherwise reach this caller.
        Dim failure As Exception = Nothing
        ' Answers are handed out first in, first out, one per modal form that has both a text box
        ' and an OK button. The returned list holds each message box's text in the order the timer
        ' found it, and answers left over are not reported.
        Dim t As New Thread(Sub()
                                ' A forms timer raises Tick on the thread that created it, so
                                ' ticks only happen while body pumps messages, as a modal dialog
                                ' or DoEvents does.
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, Sub()
                                                           ' A snapshot, since closing a form changes OpenForms
                                                           ' during the loop.
                                                           For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                               If f.GetType().Name = "MessageBoxForm" Then
                                                                   Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                   boxes.Add(CStr(fi.GetValue(f)))
                                                                   f.Close()
                                                               ElseIf f.Modal AndAlso f.Visible AndAlso queue.Count > 0 Then
                                                                   Dim box = Controls(f).OfType(Of TextBox).FirstOrDefault()
                                                                   Dim ok = Controls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Contains("OK"))
                                                                   ' A modal form missing either control stays open and
                                                                   ' is tried again on the next tick without using up
                                                                   ' an answer.
                                                                   If box IsNot Nothing AndAlso ok IsNot Nothing Then
                                                                       box.Text = queue.Dequeue()
                                                                       ok.PerformClick()
                                                                   End If
                                                               End If
                                                           Next
                                                       End Sub
                                ' Started before body so that dialogs body opens are already
                                ' watched.
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                timer.Stop()
                                ' Disposing every form left open keeps one run's forms from
                                ' reaching the next.
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    f.Dispose()
                                Next
                            End Sub)
        ' Must be set before Start, because forms and dialogs need a single-threaded apartment.
        t.SetApartmentState(ApartmentState.STA)
        ' Hold and Release bracket the worker's whole life, from before Start until after Join.
        FinalizerGate.Hold()
        t.Start()
        ' There is no timeout: a dialog the timer cannot close leaves this waiting forever.
        t.Join()
        FinalizerGate.Release()
        ' The box texts are joined into the message to show what the UI said before failing, and
        ' the original exception stays as the inner one.
        If failure IsNot Nothing Then Throw New Exception("UI thread failed: " & String.Join(" | ", boxes), failure)
        Return boxes
    End Function

    ''' <summary>
    ''' Depth-first: each child, then all of its descendants.
    ''' </summary>
    Private Function Controls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Controls(x)))
    End Function

    ' Statements on a database through the SQL Server stand-in; values go as @p0, @p1...
    Public Function Sql(ByVal db As String, ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        ' The database name goes straight into the connection string, and each call opens and
        ' disposes its own connection.
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=" & db & ";User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim t As New DataTable
            cn.Open()
            ' A statement with no result set leaves the table empty, so inserts and deletes also
            ' go through here.
            t.Load(cmd.ExecuteReader())
            Return t
        End Using
    End Function

    ' Logs in as the seeded user through the login form and returns Home.
    Public Function LoginHome() As Home
        Dim login = MiveZa.My.MyProject.Forms.login
        login.Show()
        login.Tuname.Text = "14031"
        login.Tpass.Text = "home123"
        login.Blogin.PerformClick()
        ' Lets pending messages run so the click's work finishes before Home is fetched. The
        ' default instance is returned whether or not the login succeeded.
        Application.DoEvents()
        Return MiveZa.My.MyProject.Forms.Home
    End Function
End Module
