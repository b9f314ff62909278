Imports System.Data.SqlClient
Imports System.Reflection
Imports Xunit

' The last screens of 010 brought into the build (plain views), each opened from Form1's menu after
' the login, on rows the test puts in.
Public Class LegacyScreenTests

    Private Shared Sub Sql(ByVal text As String, ByVal ParamArray values() As Object)
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=sovereign;User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub BankStatementLineListsTheUnlinkedPaymentsOfItsInstrument()
        Sql("delete from dbsstatement where [Instrument no]='LS900001'")
        Sql("delete from paymentsdummyv where instrumentno='LS900001'")
        Sql("insert into dbsstatement ([Instrument no], remarks, [instrument date], [credit amount], [debit amount]) values ('LS900001', 'Count 0', '2026-04-02', 5000, 0)")
        Sql("insert into paymentsdummyv (instrumentid, instrumentno, insdated, insamount, status) values ('LSI1', 'LS900001', '2026-04-02', 5000, 'DEPOSITED'), ('LSI2', 'LS900001', '2026-04-02', 5000, 'DEPOSITED')")
        Sql("update paymentsdummyv set rplgroup='R1' where instrumentid='LSI2'")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBankStatementLinking.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Insupdate
                             GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.LinkLabel2, {New LinkLabelLinkClickedEventArgs(s.LinkLabel2.Links(0))})
                             Dim row = s.dgstatement.Rows.Cast(Of DataGridViewRow).First(Function(r) "LS900001".Equals(r.Cells(0).Value))
                             GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.dgstatement, {New DataGridViewCellEventArgs(0, row.Index)})
                             Dim ids = s.dgpayments.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(10).Value)).ToList()
                             Assert.Equal({"LSI1"}, ids)
                         End Sub)
    End Sub
End Class
