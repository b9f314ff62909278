Imports System.Data.SqlClient
Imports Xunit

' The offline registration screens of 010 (offreg "Offline Registration", Vital "Offline
' Registration Entry") and the pickers (programs, testcents) their help buttons open, each from
' Form1's menu after the login.
Public Class OfflineRegTests

    Private Shared Function Sql(ByVal db As String, ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=" & db & ";User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Picks the grid's row whose bound row holds the value in the column named, as the user clicks it.
    Private Shared Sub PickRow(ByVal grid As DataGridView, ByVal column As String, ByVal value As String)
        For Each r As DataGridViewRow In grid.Rows
            Dim item = TryCast(r.DataBoundItem, DataRowView)
            If item IsNot Nothing AndAlso item(column).ToString = value Then
                grid.ClearSelection()
                r.Selected = True
                Exit Sub
            End If
        Next
        Throw New InvalidOperationException(value & " is not in the grid")
    End Sub

    <Fact>
    Public Sub ProgramPickerHandsThePickedCodeToTheApplicationForm()
        Sql("sovereign", "delete from programs where programcode='7094'")
        Sql("sovereign", "insert into programs (programcode, programname, eligibility) values ('7094', 'Picker Test Programme', '9')")
        Dim f As MSSQL.regform = Nothing
        Dim shown As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("reg010", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationApplicationForm.PerformClick()
                                         f = MSSQL.My.MyProject.Forms.regform
                                         f.Button5.PerformClick()
                                         Dim p = MSSQL.My.MyProject.Forms.programs
                                         PickRow(p.DataGridView1, "ProgramCode", "7094")
                                         shown = CStr(p.DataGridView1.SelectedRows(0).Cells(1).FormattedValue)
                                         p.Button1.PerformClick()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("Picker Test Programme", shown)
        Assert.Equal("7094", f.p1.Text & f.p2.Text & f.p3.Text & f.p4.Text)
        Assert.Equal("09", f.c1.Text & f.c2.Text)
    End Sub

    <Fact>
    Public Sub TestCentrePickerHandsThePickedCodeToTheOfflineRegistration()
        Sql("sovereign", "delete from testcentres where testcentrecode='793'")
        Sql("sovereign", "insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('793', 'Picker Test Centre', '11')")
        Dim o As MSSQL.offreg = Nothing
        Dim shown As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("reg010", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistration.PerformClick()
                                         o = MSSQL.My.MyProject.Forms.offreg
                                         o.Button6.PerformClick()
                                         Dim p = MSSQL.My.MyProject.Forms.testcents
                                         PickRow(p.DataGridView1, "testcentrecode", "793")
                                         shown = CStr(p.DataGridView1.SelectedRows(0).Cells(0).FormattedValue)
                                         p.Button1.PerformClick()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("Picker Test Centre", shown)
        Assert.Equal("793", o.t1.Text & o.t2.Text & o.t3.Text)
    End Sub
End Class
