Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports iTextSharp.text.pdf
Imports Xunit

''' <summary>
''' Tests the library's slip writer and web code against a live database. Each test seeds rows
''' through Exec, calls the library, then reads the written PDF's page content back as text and
''' looks for expected strings. Register clears and reinserts the registration and the centre and
''' schedule rows it refers to, so tests can rerun on the same database. It also returns the temp
''' path the slip is to be written to.
''' </summary>
Public Class OtsfunctionsTests

    Private Shared Sub Exec(sql As String, ParamArray values() As Object)
        Using cn As New SqlConnection(ConfigurationManager.ConnectionStrings("otslib.My.MySettings.Agent").ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' The package's writer leaves the finished file's stream open: the collector closes it.
    Private Shared Function PdfText(file As String) As String
        ' This must run before PdfReader opens the file, so the writer's stream has been finalized
        ' by then.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Dim reader As New PdfReader(file)
        Dim text As New StringBuilder()
        For page As Integer = 1 To reader.NumberOfPages
            ' Page content is decoded as Windows-1252 raw operators rather than laid-out text, so
            ' asserted strings must appear whole within the content stream.
            text.Append(Encoding.GetEncoding(1252).GetString(reader.GetPageContent(page)))
        Next
        reader.Close()
        Return text.ToString()
    End Function

    ' A registration of the test, its test centre, controlling centre and schedule.
    Private Shared Function Register(regno As String, ackno As String) As String
        ' Deleting by either key also clears the row left by the other slip test, which uses the
        ' same regno with a different ackno.
        Exec("delete from registrations where regno = @p0 or ackno = @p1", regno, ackno)
        Exec("insert into registrations (regno, ackno, cname, taddress, mailid, tsid, pname, dateregd, regtime, regmode, regby, feepart, taxpart, testfee, mode, tcshortname, cc, tdate, testplan, testtype, hmessage) " &
             "values (@p0, @p1, 'ASHA VERMA', '12 Park Road, Pune', 'asha@example.org', 'S1001', 'Two-year classroom programme', '2018-01-20', '10:45', 'Online', 'web', 1000, 180, 1180, 'Net banking', 'PNQ-1', 'C07', '2018-02-11', 'Paper 1 and 2', 'Scholarship', 'Bring two pencils')", regno, ackno)
        ' The tests expect the slip to show 'Pune Camp Test Centre' for the registration's 'PNQ-1'
        ' short name and 'Pune Centre' for 'C07'.
        Exec("delete from testcentres where tccode = 'PNQ'")
        Exec("insert into testcentres (tccode, testcentrefull) values ('PNQ', 'Pune Camp Test Centre')")
        Exec("delete from controlcentres where cc = 'C07'")
        Exec("insert into controlcentres (cc, ccentrefull) values ('C07', 'Pune Centre')")
        Exec("delete from testschedules where scheduleid = 77")
        Exec("insert into testschedules (scheduleid, samplestatus) values (77, 1)")
        Return Path.Combine(Path.GetTempPath(), "slip-" & ackno & ".pdf")
    End Function

    <Theory>
    <InlineData("2017041234567890001", "32624395")>
    <InlineData("1234567890123456789", "2852-5")>
    Public Sub WebcodeIsDerivedFromTheRegistrationNumber(regno As String, code As String)
        Assert.Equal(code, New otslib.Otsfunctions().webcode(regno))
    End Sub

    <Fact>
    Public Sub Generateslip1WritesTheSlipOfARegistrationWithItsPhotoBox()
        Dim file = Register("2017041234567890001", "A55501")
        ' Schedule 77 is the seeded row with samplestatus 1, which matches the download line
        ' asserted below.
        Call New otslib.Otsfunctions().generateslip1("2017041234567890001", False, False, False, False, True, True, file, 77)
        Dim text = PdfText(file)
        Assert.Contains("ASHA VERMA", text)
        Assert.Contains("INR 1180", text)
        Assert.Contains("32624395", text)
        Assert.Contains("Pune Camp Test Centre", text)
        Assert.Contains("Pune Centre", text)
        Assert.Contains("Download from www.solrenor.com/samplepapers.htm.", text)
        Assert.Contains("passport size  colored photograph", text)
    End Sub

    <Fact>
    Public Sub Generateslip1FindsTheRegistrationByItsReferenceNumber()
        Dim file = Register("2017041234567890001", "A55502")
        ' Here the first argument is the ackno, not the regno, yet the slip must still show the
        ' regno and its web code.
        Call New otslib.Otsfunctions().generateslip1("A55502", True, False, True, False, False, False, file, 0)
        Dim text = PdfText(file)
        Assert.Contains("2017041234567890001", text)
        Assert.Contains("32624395", text)
        Assert.Contains("Not Available - for this Test.", text)
    End Sub
End Class
