Imports Xunit
Public Class TmpTests
    <Fact>
    Public Sub Diag()
        Dim log As New List(Of String)
        For Each size In {100, 1000}
            Dim sw = Diagnostics.Stopwatch.StartNew()
            Dim t = global1.enrcheck("sp_getinstrumentids", {New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, size) With {.Value = "E110000000001"}})
            log.Add(size & ":" & t.Rows.Count & ":" & sw.ElapsedMilliseconds & ":" & If(t.Rows.Count > 0, t.Rows(0)(0).ToString, ""))
        Next
        Dim boxes = RunUi({}, Sub()
                                  LoginHome()
                                  Dim w As New AddWallet
                                  w.Show()
                                  w.cmbmode.Text = "CASH"
                                  w.tinsno.Text = "77"
                                  w.tinsdate.Text = "05032018"
                                  w.tamount.Text = "2500"
                                  w.tvalid.Text = "31122018"
                                  w.cmbusedfor.Text = "ENROLL"
                                  w.tcentre.Text = "11"
                                  w.cmbcat.Text = "fees"
                                  w.trefno.Text = "REF-T1"
                                  w.OK_Button.PerformClick()
                              End Sub)
        Assert.Equal("", String.Join(" | ", log) & " || " & String.Join(" | ", boxes))
    End Sub
End Class
