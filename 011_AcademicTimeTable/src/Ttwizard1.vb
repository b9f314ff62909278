''' <summary>
''' The time-table creation wizard that Mainfrm's "Creation Module", the "Time Table > Create" items
''' of controltable1 and checktable1 and ttc1's "Create Time table" open.
''' What it hands on is what ttblack reads: the week in Glob.ttfrom/ttto and the chosen
''' batches of the current centre (Main.sccode) in sbatch; Proceed then opens ttblack on that week.
''' </summary>
Public Class Ttwizard1
    Inherits System.Windows.Forms.Form
    ''' <summary>The batches chosen for the time table, as an SQL condition such as [Batch Code] in ('B1','B2').</summary>
    Public sbatch As String = ""
    Friend WithEvents dtfrom As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd-MMM-yyyy", .Dock = DockStyle.Top}
    Friend WithEvents clbatch As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
    Friend WithEvents Button1 As New Button With {.Text = "Proceed", .Dock = DockStyle.Bottom}

    Public Sub New()
        Me.Text = "Time Table Creation"
        Me.Controls.Add(clbatch)
        Me.Controls.Add(New Label With {.Text = "Batches", .Dock = DockStyle.Top})
        Me.Controls.Add(dtfrom)
        Me.Controls.Add(New Label With {.Text = "Week starting on", .Dock = DockStyle.Top})
        Me.Controls.Add(Button1)
    End Sub

    ''' <summary>The centre's batches that have not ended.</summary>
    Private Sub Ttwizard1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim da As New SqlClient.SqlDataAdapter("Select [batch code] from batchdetailsv where [study centre code]=@sc and [ended on] is null order by [batch code]", CStr(CON1))
        da.SelectCommand.Parameters.AddWithValue("@sc", Main.sccode.Text)
        Dim t As New DataTable
        da.Fill(t)
        clbatch.Items.Clear()
        For Each r As DataRow In t.Rows
            clbatch.Items.Add(r(0).ToString)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If clbatch.CheckedItems.Count = 0 Then
            MsgBox("Please select the batches.")
            Exit Sub
        End If
        Dim codes As New List(Of String)
        For Each b As String In clbatch.CheckedItems
            codes.Add("'" & Replace(b, "'", "''") & "'")
        Next
        sbatch = "[Batch Code] in (" & String.Join(",", codes) & ")"
        ttfrom = dtfrom.Value.Date
        ttto = ttfrom.AddDays(6)
        ttblack.Show()
    End Sub
End Class
