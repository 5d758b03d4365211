' Tests of the fiscalisation stand-in (stubs/Fiskalizacija): starts it, then posts SOAP messages to it over HTTP as the
' program's mod_public_Send_Soap_Message does, and reads the answers the way cls_main_RACUN does (literal tns: prefix).
Imports System.IO
Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Xml

Public Class FiskalizacijaStandInTests

    Private Shared ReadOnly StartLock As New Object
    Private Shared Started As Boolean
    Private Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("FISKSTANDIN_PORT"), "8449")
    Private Const F73 As String = "http://www.apis-it.hr/fin/2012/types/f73"

    Public Sub New()
        SyncLock StartLock
            If Started Then Return
            Dim start = Path.Combine(Path.GetDirectoryName(Path.GetDirectoryName(ThisFile())), "stubs", "Fiskalizacija", "start")
            Dim psi As New ProcessStartInfo("bash", """" & start & """") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Using p = Process.Start(psi)
                Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                p.WaitForExit()
                Assert.True(p.ExitCode = 0, "stubs/Fiskalizacija/start failed: " & output)
            End Using
            Started = True
        End SyncLock
    End Sub

    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Private Shared Function Post(body As String) As XmlDocument
        Dim req = CType(WebRequest.Create("http://127.0.0.1:" & Port & "/FiskalizacijaService"), HttpWebRequest)
        req.Method = "POST"
        req.ContentType = "text/xml"
        Dim bytes = Encoding.UTF8.GetBytes("<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/""><soapenv:Body>" & body & "</soapenv:Body></soapenv:Envelope>")
        Using s = req.GetRequestStream()
            s.Write(bytes, 0, bytes.Length)
        End Using
        Dim doc As New XmlDocument
        Using resp = req.GetResponse(), r As New StreamReader(resp.GetResponseStream(), Encoding.UTF8)
            doc.LoadXml(r.ReadToEnd())
        End Using
        Return doc
    End Function

    <Fact>
    Public Sub Echo_comes_back_with_the_text_sent()
        Dim answer = Post("<tns:EchoRequest xmlns:tns=""" & F73 & """>BluePOS_ECHO</tns:EchoRequest>")
        Assert.Equal("BluePOS_ECHO", answer.GetElementsByTagName("tns:EchoResponse")(0).InnerText)
    End Sub

    <Fact>
    Public Sub Unsigned_receipt_gets_the_signature_error_and_no_JIR()
        Dim answer = Post("<tns:RacunZahtjev Id=""NR1"" xmlns:tns=""" & F73 & """><tns:Zaglavlje><tns:IdPoruke>" & Guid.NewGuid().ToString() &
                          "</tns:IdPoruke><tns:DatumVrijeme>01.03.2025T10:20:30</tns:DatumVrijeme></tns:Zaglavlje><tns:Racun><tns:Oib>12345678903</tns:Oib></tns:Racun></tns:RacunZahtjev>")
        Assert.Equal("s004", answer.GetElementsByTagName("tns:SifraGreske")(0).InnerText)
        Assert.NotEqual("", answer.GetElementsByTagName("tns:PorukaGreske")(0).InnerText)
        Assert.Equal(0, answer.GetElementsByTagName("tns:Jir").Count)
    End Sub

End Class
