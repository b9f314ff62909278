Imports System.Data.SqlClient
Imports Examinations
Imports Xunit

' Part of ExaminationsTests, so these run one at a time with its tests, which read the fmodule
' fields these set.
Partial Public Class ExaminationsTests
    ' fmodule.getsdatap: a procedure that fails gives its connection back, so with a pool of one
    ' the next call still gets a connection and fails on the procedure again.
    <Fact>
    Public Sub FailedProcedureReleasesItsConnection()
        Dim kept = fmodule.cs_sovereign
        fmodule.cs_sovereign = kept & ";Max Pool Size=1;Connect Timeout=3"
        Try
            Assert.Throws(Of SqlException)(Function() fmodule.getsdatap("ES_nosuchproc05", New SqlCommand))
            Assert.Throws(Of SqlException)(Function() fmodule.getsdatap("ES_nosuchproc05", New SqlCommand))
        Finally
            fmodule.cs_sovereign = kept
        End Try
    End Sub

    ' fmodule.getcentres with the server unreachable: the centre lists get the error row, and the
    ' window's Loaded handler gets no exception.
    <Fact>
    Public Sub UnreachableServerGivesTheErrorRow()
        Dim kept = fmodule.CN1A
        fmodule.CN1A = "Data Source=127.0.0.1,1;Initial Catalog=exam15;User ID=sa;Password=sa;Connect Timeout=2"
        Try
            Dim dt = fmodule.getcentres()
            Assert.Equal("Error in connection. Please check the network connection or try again.", dt.Rows(0)(0))
        Finally
            fmodule.CN1A = kept
        End Try
    End Sub
End Class
