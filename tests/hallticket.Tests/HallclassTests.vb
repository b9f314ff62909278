Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports iTextSharp.text.pdf
Imports Xunit

Public Class HallclassTests
    Const Regno As String = "2017041234567890002"

    Private Shared Sub Exec(sql As String, ParamArray values() As Object)
        Using cn As New SqlConnection(ConfigurationManager.ConnectionStrings("hallticket.My.MySettings.Agent").ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' The package's writer leaves the finished file's stream open, and Mono refuses this process a
    ' second open of it: the file is read by another process.
    Private Shared Function PdfText(file As String) As String
        Dim bytes As New MemoryStream()
        Using cat = Process.Start(New ProcessStartInfo("cat", file) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            cat.StandardOutput.BaseStream.CopyTo(bytes)
            cat.WaitForExit()
        End Using
        Dim reader As New PdfReader(bytes.ToArray())
        Dim text As New StringBuilder()
        For page As Integer = 1 To reader.NumberOfPages
            text.Append(Encoding.GetEncoding(1252).GetString(reader.GetPageContent(page)))
        Next
        reader.Close()
        Return text.ToString()
    End Function

    ' A registration with its online account, under the given tax status and company.
    Private Shared Sub Register(taxstatus As String, company As String)
        Exec("delete from registrations where regno = @p0", Regno)
        Exec("insert into registrations (regno, ackno, cname, taddress, mailid, tsid, pname, rcname, strno, dateregd, feepart, taxpart, testfee, taxstatus, tcsname, mode, tcname, sscentre, tdate, testplan, testtype, ccname, samplelink, hmessage, fcd, bcd, company) " &
             "values (@p0, 'INV-7781', 'RAVI KUMAR', '4 Lake View, Kochi', 'ravi@example.org', 'S2002', 'Foundation programme', 'Kochi Centre', '32AAAAA0000A1Z5', '2018-01-20', 1000, 180, 1180, @p1, 'Kerala', 'Cash', 'Kochi Test Centre', 'Kochi Study Centre', '2018-02-11', 'Paper 1', 'Scholarship', 'Kochi Control Centre', 'www.example.org/samples', '', '1001200300', '1001200301', @p2)", Regno, taxstatus, company)
        Exec("delete from onlineaccounts where regno = @p0", Regno)
        Exec("insert into onlineaccounts (regno, username, password, profilestatus) values (@p0, 'ravik', 'pw7781', 'Complete')", Regno)
    End Sub

    ' The ticket is complete on disk before the class hands it to the PDF viewer (the document
    ' opener stand-in of test.sh).
    Private Shared Function Print(job As Action, file As String) As String
        job()
        Return PdfText(file)
    End Function

    <Fact>
    Public Sub PrinthallNWritesTheTicketWithBothInvoicesAndTheOnlineAccount()
        Register("CGST+SGST", "FL")
        Dim text = Print(Sub() Call New hallticket.hallclass().printhallN(Regno), Path.Combine(Path.GetTempPath(), Regno & ".Pdf"))
        Assert.Contains("RAVI KUMAR", text)
        Assert.Contains("2017 04123 456789 0002", text)
        Assert.Contains("INV-7781", text)
        Assert.Contains("SGST @ 9%", text)
        Assert.Contains("ravik", text)
        Assert.Contains("pw7781", text)
    End Sub

    <Fact>
    Public Sub PrinthallWritesTheTicketUnderTheCompanyHeadingWithIntegratedTax()
        Register("IGST", "FL")
        Dim text = Print(Sub() Call New hallticket.hallclass().printhall(Regno), Path.Combine(Path.GetTempPath(), Regno & ".pdf"))
        Assert.Contains("SOLRENOR LTD", text)
        Assert.Contains("RAVI KUMAR", text)
        Assert.Contains("IGST @ 18%", text)
        Assert.DoesNotContain("CGST @ 9%", text)
        Assert.Contains("1180", text)
    End Sub

    ' The e-hall ticket (one of Print by batch) is written beside the library, its photo box closed.
    <Fact>
    Public Sub PrinthalleWritesTheTicketBesideTheLibrary()
        Register("IGST", "FL")
        Dim text = Print(Sub() Call New hallticket.hallclass().printhalle(Regno), Path.Combine(Path.GetDirectoryName(New Uri(GetType(hallticket.hallclass).Assembly.CodeBase).LocalPath), Regno & ".pdf"))
        Assert.Contains("RAVI KUMAR", text)
    End Sub

    ' After a ticket, one of an unknown registration is refused, not printed with the last one.
    <Fact>
    Public Sub PrinthalleaOfAnUnknownRegistrationIsRefused()
        Register("IGST", "FL")
        Dim hall As New hallticket.hallclass()
        hall.printhallea(Regno)
        Assert.Throws(Of InvalidOperationException)(Sub() hall.printhallea("2017041234567899999"))
    End Sub
End Class
