' The [external] part's outside ends: e-mail through the SMTP stand-in (stubs/SmtpServer) with the program's
' cls_ser_EMAIL, and the e-invoice provider stand-in (stubs/MojERacun) reached as the HTTP proxy, as
' mod_ERACUN_MOJ_E_RACUN reaches it. The stand-ins run on their own ports and folders for the tests.
Imports System.IO
Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.Text

Public Class ExternalStandInFixture
    Implements IDisposable

    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "ExternalStandIn_" & Guid.NewGuid().ToString("N"))
    Public Const SmtpPort As Integer = 12525
    Public Const MerPort As Integer = 18089

    Public Sub New()
        Directory.CreateDirectory(Dir)
        Run("SmtpServer", "start", "SMTPSTANDIN_DIR=" & Path.Combine(Dir, "smtp"), "SMTPSTANDIN_PORT=" & SmtpPort,
            "SMTPSTANDIN_USER=izvjestaji", "SMTPSTANDIN_PASSWORD=tajna")
        Run("MojERacun", "start", "MERSTANDIN_DIR=" & Path.Combine(Dir, "mer"), "MERSTANDIN_PORT=" & MerPort,
            "MERSTANDIN_USER=demo", "MERSTANDIN_PASSWORD=demo")
    End Sub

    Public Sub Run(stub As String, script As String, ParamArray env As String())
        Dim repo = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(repo, "stubs", stub, script) & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        For Each e In env
            psi.EnvironmentVariables(e.Substring(0, e.IndexOf("="c))) = e.Substring(e.IndexOf("="c) + 1)
        Next
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, "stubs/" & stub & "/" & script & " failed: " & output)
        End Using
    End Sub

    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("SmtpServer", "stop", "SMTPSTANDIN_DIR=" & Path.Combine(Dir, "smtp"))
        Run("MojERacun", "stop", "MERSTANDIN_DIR=" & Path.Combine(Dir, "mer"))
        Try
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub
End Class

Public Class ExternalStandInTests
    Implements IClassFixture(Of ExternalStandInFixture)

    Private ReadOnly F As ExternalStandInFixture

    Public Sub New(fixture As ExternalStandInFixture)
        F = fixture
    End Sub

    <Fact>
    Public Sub A_report_mail_arrives_in_the_SMTP_stand_in_with_its_PDF()
        Dim pdf = Path.Combine(F.Dir, "Izvjestaj 01.12.2026.pdf")
        Dim bytes As Byte() = {37, 80, 68, 70, 45, 49, 46, 52, 10, 0, 200, 255}
        File.WriteAllBytes(pdf, bytes)
        Dim mail As New cls_ser_EMAIL("127.0.0.1", "blagajna@firma.example", "izvjestaji", "tajna", False, ExternalStandInFixture.SmtpPort)
        mail.Set_Subject("Blue POS izvještaj")
        mail.Set_Message("Poštovani," & vbNewLine & ".redak s točkom")
        mail.Add_Attachment(pdf)
        mail.SendEmailMessage("knjigovodja@ured.example")

        Dim eml = Directory.GetFiles(Path.Combine(F.Dir, "smtp", "mail"), "*.eml").Single()
        Dim text = File.ReadAllText(eml)
        Assert.Contains("X-StandIn-Rcpt-To: knjigovodja@ured.example", text)
        Assert.Contains("Izvjestaj 01.12.2026.pdf", text)
        Assert.Contains(Convert.ToBase64String(bytes), text)
    End Sub

    <Fact>
    Public Sub A_wrong_SMTP_password_is_refused()
        Dim mail As New cls_ser_EMAIL("127.0.0.1", "blagajna@firma.example", "izvjestaji", "kriva", False, ExternalStandInFixture.SmtpPort)
        mail.Set_Subject("x")
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() mail.SendEmailMessage("knjigovodja@ured.example"))
        Assert.Contains("535", ex.Message)
    End Sub

    Private Shared Function Invoice(payable As String) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf &
            "<Invoice xmlns:cbc=""urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"" xmlns:cac=""urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"" xmlns=""urn:oasis:names:specification:ubl:schema:xsd:Invoice-2"">" &
            "<cbc:ID>7-PP1-1</cbc:ID><cbc:IssueDate>2026-12-01</cbc:IssueDate>" &
            "<cac:AccountingSupplierParty><cac:Party><cbc:EndpointID schemeID=""9934"">11111111111</cbc:EndpointID></cac:Party></cac:AccountingSupplierParty>" &
            "<cac:AccountingCustomerParty><cac:Party><cbc:EndpointID schemeID = ""9934"">22222222222</cbc:EndpointID><cac:PartyName><cbc:Name>Kupac d.o.o.</cbc:Name></cac:PartyName></cac:Party></cac:AccountingCustomerParty>" &
            "<cac:TaxTotal><cbc:TaxAmount currencyID = ""EUR"">2.50</cbc:TaxAmount></cac:TaxTotal>" &
            "<cac:LegalMonetaryTotal><cbc:LineExtensionAmount>10.00</cbc:LineExtensionAmount><cbc:TaxExclusiveAmount>10.00</cbc:TaxExclusiveAmount>" &
            "<cbc:TaxInclusiveAmount>12.50</cbc:TaxInclusiveAmount><cbc:PrepaidAmount>0.00</cbc:PrepaidAmount><cbc:PayableAmount>" & payable & "</cbc:PayableAmount></cac:LegalMonetaryTotal>" &
            "<cac:InvoiceLine><cbc:ID>1</cbc:ID><cbc:LineExtensionAmount>10.00</cbc:LineExtensionAmount></cac:InvoiceLine></Invoice>"
    End Function

    ''' <summary>The request mod_ERACUN_MOJ_E_RACUN posts, through the proxy.</summary>
    Private Shared Function Send(password As String, file As String) As KeyValuePair(Of Integer, String)
        Dim esc = Function(s As String) s.Replace("\", "\\").Replace("""", "\""").Replace(vbCr, "\r").Replace(vbLf, "\n")
        Dim json = "{""Username"":""demo"",""Password"":""" & password & """,""CompanyId"":""11111111111"",""SoftwareId"":""Test-001"",""File"":""" & esc(file) & """}"
        Dim req = CType(WebRequest.Create("http://demo.moj-eracun.hr/apis/v2/send"), HttpWebRequest)
        req.Proxy = New WebProxy("http://127.0.0.1:" & ExternalStandInFixture.MerPort)
        req.Method = "POST"
        req.ContentType = "application/json; charset=utf-8"
        Dim body = Encoding.UTF8.GetBytes(json)
        Using rs = req.GetRequestStream()
            rs.Write(body, 0, body.Length)
        End Using
        Dim resp As HttpWebResponse
        Try
            resp = CType(req.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            resp = CType(ex.Response, HttpWebResponse)
        End Try
        Using resp
            Using sr As New StreamReader(resp.GetResponseStream(), Encoding.UTF8)
                Return New KeyValuePair(Of Integer, String)(CInt(resp.StatusCode), sr.ReadToEnd())
            End Using
        End Using
    End Function

    <Fact>
    Public Sub The_e_invoice_provider_stores_a_correct_invoice_and_refuses_bad_logins_and_wrong_totals()
        Dim bad = Send("kriva", Invoice("12.50"))
        Assert.Equal(401, bad.Key)
        Assert.DoesNotContain("ElectronicId", bad.Value)

        Dim wrong = Send("demo", Invoice("13.00"))
        Assert.Equal(400, wrong.Key)
        Assert.Contains("PayableAmount", wrong.Value)
        Assert.DoesNotContain("ElectronicId", wrong.Value)

        Dim ok = Send("demo", Invoice("12.50"))
        Assert.Equal(200, ok.Key)
        Dim id = System.Text.RegularExpressions.Regex.Match(ok.Value, """ElectronicId"":(\d+)").Groups(1).Value
        Assert.NotEqual("", id)
        Assert.Contains("<cbc:ID>7-PP1-1</cbc:ID>", File.ReadAllText(Path.Combine(F.Dir, "mer", "invoices", id & ".xml")))
    End Sub

End Class
