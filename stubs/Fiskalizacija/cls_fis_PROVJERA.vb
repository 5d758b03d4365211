' Stand-in for the tax authority's fiscalisation web service (CIS, Porezna uprava): the checks of one request and
' the answer built from it. Echo -> tns:EchoResponse with the same text. RacunZahtjev / NapojnicaZahtjev -> the XML
' signature (enveloped, exclusive c14n, RSA-SHA1 / SHA1, Reference to the request's Id) against the certificate in
' its KeyInfo, the certificate (validity, issuing CA when CaCert is set, OIB in its subject = Racun/Oib), the fields
' (OIBs, dates, numbering marks, amounts and their sum, payment codes, ZKI) -> tns:Jir, or tns:Greske/tns:Greska
' {tns:SifraGreske, tns:PorukaGreske} naming the first fault. Answers always use the prefix tns.
Imports System.Globalization
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Public Class cls_fis_PROVJERA

    Public Const NS As String = "http://www.apis-it.hr/fin/2012/types/f73"
    Public Const SOAP_NS As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const FORMAT_DATUM As String = "dd.MM.yyyy'T'HH:mm:ss"
    Private Shared ReadOnly NacinPlacanja() As String = {"G", "K", "C", "T", "O"}

    ' Accepted receipts: OIB|year|premises|device|number -> {ZKI, JIR}; kept in the store file.
    Private Shared ReadOnly Store As New Dictionary(Of String, String())
    Private Shared StoreFile As String

    Private ReadOnly S As cls_fis_SETTINGS
    Private nsm As XmlNamespaceManager
    Public Sazetak As String = ""

    ''' <summary>A fault in the request: the error code and message the answer carries.</summary>
    Private Class FisGreska
        Inherits Exception
        Public ReadOnly Sifra As String
        Public Sub New(sifra As String, poruka As String)
            MyBase.New(poruka)
            Me.Sifra = sifra
        End Sub
    End Class

    Public Sub New(settings As cls_fis_SETTINGS)
        S = settings
    End Sub

    Public Shared Sub Store_Load(file As String)
        StoreFile = file
        If Not IO.File.Exists(file) Then Return
        For Each line In IO.File.ReadAllLines(file)
            Dim p = line.Split(ControlChars.Tab)
            If p.Length = 3 Then Store(p(0)) = {p(1), p(2)}
        Next
    End Sub

    ''' <summary>The whole answer (a SOAP envelope) to one request body.</summary>
    Public Function Odgovor(body As String) As String
        Dim doc As New XmlDocument With {.PreserveWhitespace = True, .XmlResolver = Nothing}
        Try
            doc.LoadXml(body)
        Catch ex As XmlException
            Sazetak = "s001 " & ex.Message
            Return Soap_Fault("Poruka nije ispravan XML: " & ex.Message, "s001")
        End Try
        nsm = New XmlNamespaceManager(doc.NameTable)
        nsm.AddNamespace("f", NS)
        nsm.AddNamespace("soap", SOAP_NS)
        Dim zahtjev = TryCast(doc.SelectSingleNode("/soap:Envelope/soap:Body/*", nsm), XmlElement)
        If zahtjev Is Nothing OrElse zahtjev.NamespaceURI <> NS Then
            Sazetak = "s001 no request in soap:Body"
            Return Soap_Fault("Poruka nema zahtjev u soapenv:Body.", "s001")
        End If

        Select Case zahtjev.LocalName
            Case "EchoRequest"
                Sazetak = "echo " & zahtjev.InnerText
                Return Envelope("<tns:EchoResponse xmlns:tns=""" & NS & """>" & SecurityElement.Escape(zahtjev.InnerText) & "</tns:EchoResponse>")
            Case "RacunZahtjev", "NapojnicaZahtjev"
                Dim napojnica = (zahtjev.LocalName = "NapojnicaZahtjev")
                Dim imeOdgovora = If(napojnica, "NapojnicaOdgovor", "RacunOdgovor")
                Dim idPoruke = Tekst(zahtjev, "f:Zaglavlje/f:IdPoruke")
                Dim sadrzaj As String
                Try
                    Dim jir = Provjera(zahtjev, napojnica)
                    sadrzaj = If(napojnica, "", "<tns:Jir>" & jir & "</tns:Jir>")
                    Sazetak = zahtjev.LocalName & " " & Kljuc(zahtjev) & " OK " & jir
                Catch ex As FisGreska
                    sadrzaj = Greske_XML(ex.Sifra, ex.Message)
                    Sazetak = zahtjev.LocalName & " " & Kljuc(zahtjev) & " " & ex.Sifra & " " & ex.Message
                End Try
                Return Envelope("<tns:" & imeOdgovora & " xmlns:tns=""" & NS & """><tns:Zaglavlje><tns:IdPoruke>" & SecurityElement.Escape(idPoruke) &
                                "</tns:IdPoruke><tns:DatumVrijeme>" & Date.Now.ToString(FORMAT_DATUM, CultureInfo.InvariantCulture) &
                                "</tns:DatumVrijeme></tns:Zaglavlje>" & sadrzaj & "</tns:" & imeOdgovora & ">")
            Case Else
                Sazetak = "s001 unknown request " & zahtjev.LocalName
                Return Soap_Fault("Nepoznat zahtjev: " & zahtjev.LocalName, "s001")
        End Select
    End Function

    ''' <summary>All checks of a receipt or tip request; the JIR when it passes.</summary>
    Private Function Provjera(zahtjev As XmlElement, napojnica As Boolean) As String
        Dim cert = Provjera_Potpis(zahtjev)
        Provjera_Certifikat(cert)

        If Not Guid.TryParse(Obavezno(zahtjev, "f:Zaglavlje/f:IdPoruke"), Nothing) Then Throw New FisGreska("s001", "IdPoruke nije ispravan UUID.")
        Datum(zahtjev, "f:Zaglavlje/f:DatumVrijeme")

        Dim oib = Obavezno(zahtjev, "f:Racun/f:Oib")
        If Not Oib_Ispravan(oib) Then Throw New FisGreska("s001", "Oib nije ispravan OIB: " & oib)
        Dim certOib = Regex.Match(cert.Subject, "(?<!\d)\d{11}(?!\d)").Value
        If certOib = "" Then Throw New FisGreska("s005", "Certifikat ne sadrži OIB.")
        If certOib <> oib Then Throw New FisGreska("s005", "OIB iz poruke zahtjeva nije jednak OIB-u iz certifikata.")

        Dim uSustPdv = Logicka(zahtjev, "f:Racun/f:USustPdv")
        Dim datVrijeme = Datum(zahtjev, "f:Racun/f:DatVrijeme")
        If datVrijeme > Date.Now.AddMinutes(10) Then Throw New FisGreska("s001", "DatVrijeme računa je u budućnosti.")
        Dim slijed = Obavezno(zahtjev, "f:Racun/f:OznSlijed")
        If slijed <> "P" And slijed <> "N" Then Throw New FisGreska("s001", "OznSlijed mora biti P ili N.")
        Dim brRac = Obavezno(zahtjev, "f:Racun/f:BrRac/f:BrOznRac")
        If Not Regex.IsMatch(brRac, "^[1-9][0-9]{0,19}$") Then Throw New FisGreska("s001", "BrOznRac nije ispravan broj računa: " & brRac)
        Dim poslPr = Obavezno(zahtjev, "f:Racun/f:BrRac/f:OznPosPr")
        If Not Regex.IsMatch(poslPr, "^[0-9A-Za-z]{1,20}$") Then Throw New FisGreska("s001", "OznPosPr nije ispravna oznaka poslovnog prostora: " & poslPr)
        Dim napUr = Obavezno(zahtjev, "f:Racun/f:BrRac/f:OznNapUr")
        If Not Regex.IsMatch(napUr, "^[1-9][0-9]{0,19}$") Then Throw New FisGreska("s001", "OznNapUr nije ispravna oznaka naplatnog uređaja: " & napUr)

        ' Amounts: each in the form 0.00; with taxes the total is their bases and amounts plus the fees.
        Dim ukupno = Iznos(zahtjev, "f:Racun/f:IznosUkupno")
        Dim porezi = zahtjev.SelectNodes("f:Racun/f:Pdv/f:Porez", nsm)
        If porezi.Count > 0 Then
            If Not uSustPdv Then Throw New FisGreska("s001", "Obveznik izvan sustava PDV-a ne šalje PDV.")
            Dim zbroj As Decimal = 0
            For Each porez As XmlElement In porezi
                Iznos(porez, "f:Stopa")
                zbroj += Iznos(porez, "f:Osnovica") + Iznos(porez, "f:Iznos")
            Next
            For Each naknada As XmlElement In zahtjev.SelectNodes("f:Racun/f:Naknade/f:Naknada", nsm)
                zbroj += Iznos(naknada, "f:IznosN")
            Next
            If Math.Abs(zbroj - ukupno) > 0.01D * porezi.Count Then
                Throw New FisGreska("s001", "IznosUkupno (" & Tekst(zahtjev, "f:Racun/f:IznosUkupno") & ") nije jednak zbroju osnovica, poreza i naknada (" & zbroj.ToString("0.00", CultureInfo.InvariantCulture) & ").")
            End If
        End If

        Dim np = Obavezno(zahtjev, "f:Racun/f:NacinPlac")
        If Array.IndexOf(NacinPlacanja, np) < 0 Then Throw New FisGreska("s001", "NacinPlac nije jedan od G, K, C, T, O: " & np)
        Dim oibOper = Obavezno(zahtjev, "f:Racun/f:OibOper")
        If Not Oib_Ispravan(oibOper) Then Throw New FisGreska("s001", "OibOper nije ispravan OIB: " & oibOper)
        Dim zki = Obavezno(zahtjev, "f:Racun/f:ZastKod")
        If Not Regex.IsMatch(zki, "^[0-9a-f]{32}$") Then Throw New FisGreska("s001", "ZastKod nije 32 heksadecimalna znaka.")
        If S.ZkiPfx <> "" Then
            Dim medjurezultat = oib & datVrijeme.ToString("dd.MM.yyyy HH:mm:ss", CultureInfo.InvariantCulture) & brRac & poslPr & napUr & Tekst(zahtjev, "f:Racun/f:IznosUkupno")
            If Zki_Izracun(medjurezultat) <> zki Then Throw New FisGreska("s001", "ZastKod ne odgovara podacima računa.")
        End If
        Logicka(zahtjev, "f:Racun/f:NakDost")

        Dim kljucRacuna = Kljuc(zahtjev)
        If napojnica Then
            Dim iznosNap = Iznos(zahtjev, "f:Racun/f:Napojnica/f:iznosNapojnice")
            If iznosNap <= 0 Then Throw New FisGreska("s001", "iznosNapojnice mora biti veći od nule.")
            Dim npNap = Obavezno(zahtjev, "f:Racun/f:Napojnica/f:nacinPlacanjaNapojnice")
            If Array.IndexOf(NacinPlacanja, npNap) < 0 Then Throw New FisGreska("s001", "nacinPlacanjaNapojnice nije jedan od G, K, C, T, O: " & npNap)
            If Not Store.ContainsKey(kljucRacuna) Then Throw New FisGreska("s001", "Račun napojnice nije fiskaliziran.")
            Return Store(kljucRacuna)(1)
        End If

        ' The same receipt sent again (same ZKI) keeps its JIR.
        Dim staro As String() = Nothing
        If Store.TryGetValue(kljucRacuna, staro) AndAlso staro(0) = zki Then Return staro(1)
        Dim jir = Guid.NewGuid().ToString()
        Store(kljucRacuna) = {zki, jir}
        If StoreFile <> "" Then File.AppendAllText(StoreFile, kljucRacuna & ControlChars.Tab & zki & ControlChars.Tab & jir & Environment.NewLine)
        Return jir
    End Function

    ''' <summary>The enveloped signature of the request element; the certificate from its KeyInfo.</summary>
    Private Function Provjera_Potpis(zahtjev As XmlElement) As X509Certificate2
        Dim d As New XmlDocument With {.PreserveWhitespace = True}
        d.AppendChild(d.ImportNode(zahtjev, True))
        Dim potpisi = d.DocumentElement.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl)
        If potpisi.Count <> 1 OrElse potpisi(0).ParentNode IsNot d.DocumentElement Then Throw New FisGreska("s004", "Zahtjev nema (jedan) XML potpis.")
        Dim sx As New SignedXml(d)
        Try
            sx.LoadXml(CType(potpisi(0), XmlElement))
        Catch ex As CryptographicException
            Throw New FisGreska("s004", "Neispravan XML potpis: " & ex.Message)
        End Try
        If sx.SignedInfo.SignatureMethod <> "http://www.w3.org/2000/09/xmldsig#rsa-sha1" Then Throw New FisGreska("s004", "Potpis mora biti RSA-SHA1.")
        If sx.SignedInfo.CanonicalizationMethod <> SignedXml.XmlDsigExcC14NTransformUrl Then Throw New FisGreska("s004", "Kanonikalizacija potpisa mora biti exclusive c14n.")
        Dim id = d.DocumentElement.GetAttribute("Id")
        If sx.SignedInfo.References.Count <> 1 Then Throw New FisGreska("s004", "Potpis mora imati jednu referencu.")
        Dim ref = CType(sx.SignedInfo.References(0), Reference)
        If id = "" OrElse ref.Uri <> "#" & id Then Throw New FisGreska("s004", "Referenca potpisa nije Id zahtjeva.")
        If ref.DigestMethod <> "http://www.w3.org/2000/09/xmldsig#sha1" Then Throw New FisGreska("s004", "Sažetak reference mora biti SHA1.")
        Dim transformi As New List(Of String)
        For i = 0 To ref.TransformChain.Count - 1
            transformi.Add(ref.TransformChain(i).Algorithm)
        Next
        If Not transformi.Contains(SignedXml.XmlDsigEnvelopedSignatureTransformUrl) OrElse Not transformi.Contains(SignedXml.XmlDsigExcC14NTransformUrl) Then
            Throw New FisGreska("s004", "Referenca mora imati enveloped i exclusive c14n transformaciju.")
        End If

        Dim cert As X509Certificate2 = Nothing
        For Each clause In sx.KeyInfo
            Dim x509 = TryCast(clause, KeyInfoX509Data)
            If x509 IsNot Nothing AndAlso x509.Certificates IsNot Nothing AndAlso x509.Certificates.Count > 0 Then
                cert = X509CertificateLoader.LoadCertificate(CType(x509.Certificates(0), X509Certificate).GetRawCertData())
            End If
        Next
        If cert Is Nothing Then Throw New FisGreska("s004", "KeyInfo potpisa ne sadrži certifikat (X509Data).")
        If Not sx.CheckSignature(cert, True) Then Throw New FisGreska("s004", "Neispravan digitalni potpis.")
        Return cert
    End Function

    Private Sub Provjera_Certifikat(cert As X509Certificate2)
        If Date.Now > cert.NotAfter OrElse Date.Now < cert.NotBefore Then Throw New FisGreska("s003", "Certifikat nije valjan (vrijedi od " & cert.NotBefore.ToString("dd.MM.yyyy") & " do " & cert.NotAfter.ToString("dd.MM.yyyy") & ").")
        ' With CaCert empty, this stub accepts a certificate from any issuer once its dates are
        ' valid. The tax authority's service accepts only certificates from its authorised issuer.
        If S.CaCert = "" Then Return
        Dim ca = X509CertificateLoader.LoadCertificateFromFile(S.CaCert)
        Using lanac As New X509Chain()
            lanac.ChainPolicy.TrustMode = X509ChainTrustMode.CustomRootTrust
            lanac.ChainPolicy.CustomTrustStore.Add(ca)
            lanac.ChainPolicy.RevocationMode = X509RevocationMode.NoCheck
            If Not lanac.Build(cert) Then Throw New FisGreska("s002", "Certifikat nije izdan od strane ovlaštenog izdavatelja (" & cert.Issuer & ").")
        End Using
    End Sub

    Private Function Zki_Izracun(medjurezultat As String) As String
        Using pfx = X509CertificateLoader.LoadPkcs12FromFile(S.ZkiPfx, S.ZkiPassword)
            Using rsa = pfx.GetRSAPrivateKey()
                Dim potpis = rsa.SignData(Encoding.UTF8.GetBytes(medjurezultat), HashAlgorithmName.SHA1, RSASignaturePadding.Pkcs1)
                Return Convert.ToHexString(MD5.HashData(potpis)).ToLowerInvariant()
            End Using
        End Using
    End Function

    ''' <summary>OIB: 11 digits, the last the ISO 7064 MOD 11,10 check digit of the first ten.</summary>
    Public Shared Function Oib_Ispravan(oib As String) As Boolean
        If Not Regex.IsMatch(oib, "^[0-9]{11}$") Then Return False
        Dim a = 10
        For i = 0 To 9
            a = (a + AscW(oib(i)) - 48) Mod 10
            If a = 0 Then a = 10
            a = (a * 2) Mod 11
        Next
        Dim k = 11 - a
        If k = 10 Then k = 0
        Return k = AscW(oib(10)) - 48
    End Function

#Region " pieces "

    Private Function Kljuc(zahtjev As XmlElement) As String
        Dim godina = Tekst(zahtjev, "f:Racun/f:DatVrijeme")
        If godina.Length >= 10 Then godina = godina.Substring(6, 4)
        Return Tekst(zahtjev, "f:Racun/f:Oib") & "|" & godina & "|" & Tekst(zahtjev, "f:Racun/f:BrRac/f:OznPosPr") & "|" &
               Tekst(zahtjev, "f:Racun/f:BrRac/f:OznNapUr") & "|" & Tekst(zahtjev, "f:Racun/f:BrRac/f:BrOznRac")
    End Function

    Private Function Tekst(el As XmlElement, path As String) As String
        Dim n = el.SelectSingleNode(path, nsm)
        Return If(n Is Nothing, "", n.InnerText.Trim())
    End Function

    Private Function Obavezno(el As XmlElement, path As String) As String
        Dim t = Tekst(el, path)
        If t = "" Then Throw New FisGreska("s001", "Nedostaje " & path.Replace("f:", "") & ".")
        Return t
    End Function

    Private Function Datum(el As XmlElement, path As String) As Date
        Dim t = Obavezno(el, path)
        Dim d As Date
        If Not Date.TryParseExact(t, FORMAT_DATUM, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
            Throw New FisGreska("s001", path.Replace("f:", "") & " nije u obliku dd.MM.yyyyTHH:mm:ss: " & t)
        End If
        Return d
    End Function

    Private Function Iznos(el As XmlElement, path As String) As Decimal
        Dim t = Obavezno(el, path)
        If Not Regex.IsMatch(t, "^-?[0-9]{1,15}\.[0-9]{2}$") Then Throw New FisGreska("s001", path.Replace("f:", "") & " nije iznos s dvije decimale: " & t)
        Return Decimal.Parse(t, CultureInfo.InvariantCulture)
    End Function

    Private Function Logicka(el As XmlElement, path As String) As Boolean
        Dim t = Obavezno(el, path)
        If t <> "true" And t <> "false" Then Throw New FisGreska("s001", path.Replace("f:", "") & " mora biti true ili false.")
        Return t = "true"
    End Function

    Private Shared Function Greske_XML(sifra As String, poruka As String) As String
        Return "<tns:Greske><tns:Greska><tns:SifraGreske>" & sifra & "</tns:SifraGreske><tns:PorukaGreske>" & SecurityElement.Escape(poruka) &
               "</tns:PorukaGreske></tns:Greska></tns:Greske>"
    End Function

    Private Shared Function Envelope(inner As String) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?><soap:Envelope xmlns:soap=""" & SOAP_NS & """><soap:Body>" & inner & "</soap:Body></soap:Envelope>"
    End Function

    ''' <summary>A SOAP fault that also carries the error as tns:Greske, which the program reads.</summary>
    Public Shared Function Soap_Fault(poruka As String, Optional sifra As String = "s006") As String
        Return Envelope("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & SecurityElement.Escape(poruka) & "</faultstring><detail>" &
                        "<tns:RacunOdgovor xmlns:tns=""" & NS & """>" & Greske_XML(sifra, poruka) & "</tns:RacunOdgovor></detail></soap:Fault>")
    End Function

#End Region

End Class
