Imports System.Data.SqlClient
Imports Academic_TimeTable
Imports Xunit

' The time-table screens of 011 (master tables, check links, upload to central, class management)
' opened from Mainfrm's menus, on rows each test puts in through the SQL Server stand-in.
Public Class TimetableTests

    Private Shared Function Run(ByVal cn As String, ByVal sql As String) As Object
        Using con As New SqlConnection(cn)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Shared Function OpenMainfrm() As Mainfrm
        Dim main = Academic_TimeTable.My.MyProject.Forms.Mainfrm
        main.txtCC.Text = "SC01,SC02"
        main.txtLogby.Text = "ttadmin"
        main.Show()
        Return main
    End Function

    <Fact>
    Public Sub ControlTablesInsertABatchAndSaveItsEditThroughTheView()
        Run(MainModule.CON1, "Delete from batchdetailsv where [batch code]='TTB1'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().BatchdetailsToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.controltable1
                                         f.tblot1.Text = "TL1"
                                         f.Tbcode.Text = "TTB1"
                                         f.cvenue.Text = "Room 1"
                                         f.Button7.PerformClick()
                                         f.Button1.PerformClick()
                                         Dim rows = Academic_TimeTable.My.MyProject.Forms.ttc1.dsedit.Tables(CStr(Glob.edittablename)).Select("[batch code]='TTB1'")
                                         rows(0)("venue") = "Room 2"
                                         f.Button3.PerformClick()
                                     End Sub)
        Assert.Equal({"Inserted.", "Successfully saved"}, boxes.ToArray())
        Assert.Equal("Room 2", Run(MainModule.CON1, "Select venue from batchdetailsv where [batch code]='TTB1' and [study centre code]='SC01' and [batch lot]='TL1'"))
    End Sub
End Class
