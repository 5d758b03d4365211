' The [master-server] part's outside end: the master / licence and version server stand-in (stubs/MasterServer),
' reached as the HTTP proxy as the program reaches it. The stand-in runs on its own port and folder for the tests.
Imports System.IO
Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Xml

Public Class MasterServerFixture
    Implements IDisposable

    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "MasterServer_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly VersionDir As String = Path.Combine(Dir, "version")
    ''' <summary>A port of 127.0.0.1 that nothing listens on, so parallel runs do not meet.</summary>
    Public ReadOnly Port As Integer = FreePort()
    Public Const Readme As String = "bpos_version_MAL_readme.txt"

    Public Sub New()
        Directory.CreateDirectory(VersionDir)
        File.WriteAllText(Path.Combine(VersionDir, Readme),
            "5.3.2<desc>Ispravci ispisa.<main_separator>5.3.1<desc>Prva verzija s eRačunom.<sub_separator>5.3.0<desc>Starija.")
        Run("start", "MASTERSTANDIN_DIR=" & Dir, "MASTERSTANDIN_PORT=" & Port, "MASTERSTANDIN_VERSION_DIR=" & VersionDir)
    End Sub

    Public ReadOnly Property Proxy As WebProxy
        Get
            Return New WebProxy("http://127.0.0.1:" & Port)
        End Get
    End Property

    Public Sub Run(script As String, ParamArray env As String())
        Dim repo = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(repo, "stubs", "MasterServer", script) & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        For Each e In env
            psi.EnvironmentVariables(e.Substring(0, e.IndexOf("="c))) = e.Substring(e.IndexOf("="c) + 1)
        Next
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, "stubs/MasterServer/" & script & " failed: " & output)
        End Using
    End Sub

    Private Shared Function FreePort() As Integer
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("stop", "MASTERSTANDIN_DIR=" & Dir)
        Try
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub
End Class

<CollectionDefinition("MasterServer")>
Public Class MasterServerCollection
    Implements ICollectionFixture(Of MasterServerFixture)
End Class

<Collection("MasterServer")>
Public Class MasterServerStandInTests

    Private ReadOnly F As MasterServerFixture

    Public Sub New(fixture As MasterServerFixture)
        F = fixture
    End Sub

    ''' <summary>A SOAP registration request like mod_master_Get_XML_Master_LICENCE's, posted through the proxy.</summary>
    Private Function Register(oib As String, password As String) As XmlDocument
        Const NS = "http://master.example/"
        Dim xml = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
                  "<RegistracijaLicence xmlns=""" & NS & """><v_ID>0</v_ID><var_Distributer_ID>7</var_Distributer_ID><var_Distributer_Password>" & password &
                  "</var_Distributer_Password><var_MAIN_HW_ID_CALCULATED>48089654799</var_MAIN_HW_ID_CALCULATED><var_LIC_TYPE_ENUM>1</var_LIC_TYPE_ENUM>" &
                  "<str_CONFIG_CompanyOIB>" & oib & "</str_CONFIG_CompanyOIB></RegistracijaLicence></soap:Body></soap:Envelope>"
        Dim req = CType(WebRequest.Create("http://master.example/MasterService.asmx"), HttpWebRequest)
        req.Proxy = F.Proxy
        req.Method = "POST"
        req.ContentType = "text/xml"
        req.Headers.Add("SOAPAction", NS & "RegistracijaLicence")
        Dim body = Encoding.UTF8.GetBytes(xml)
        Using rs = req.GetRequestStream()
            rs.Write(body, 0, body.Length)
        End Using
        Dim doc As New XmlDocument
        Using resp = req.GetResponse(), sr As New StreamReader(resp.GetResponseStream(), Encoding.UTF8)
            doc.LoadXml(sr.ReadToEnd())
        End Using
        Return doc
    End Function

    <Fact>
    Public Sub Every_registration_is_refused_without_an_activation_code()
        For Each pw In {"", "1234", "distributer"}
            Dim res = Register("12345678903", pw)
            Assert.Equal("2", res.GetElementsByTagName("RegError_Enum")(0).InnerText)
            Assert.Equal("", res.GetElementsByTagName("ActivationCode")(0).InnerText)
            Assert.Equal("-1", res.GetElementsByTagName("Licence_ID")(0).InnerText)
            Assert.Contains("12345678903", res.GetElementsByTagName("RegError_Description")(0).InnerText)
        Next
        Assert.Contains("RegistracijaLicence OIB=12345678903 HW=48089654799 -> refused", File.ReadAllText(Path.Combine(F.Dir, "requests.log")))
    End Sub

End Class
