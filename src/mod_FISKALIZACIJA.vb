Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Text
Imports System.Xml

''' <summary>
''' Fiskalizacija racuna i napojnica kod porezne uprave (CIS): SOAP omotnica oko zahtjeva koje gradi
''' cls_main_RACUN, XML potpis certifikatom (enveloped, exclusive c14n, RSA-SHA1 / SHA1, KeyInfo s
''' X509Data), zastitni kod izdavatelja (ZKI), slanje preko mod_public_Send_Soap_Message, citanje
''' odgovora, echo test i naknadna dostava nepotpisanih racuna kod pokretanja.
''' </summary>
Public Module mod_FISKALIZACIJA

    Public str_FISK_NAMESPACE As String = "http://www.apis-it.hr/fin/2012/types/f73"
    Public str_FISK_SOAP_NAMESPACE As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Public str_FISK_SOAP_ACTION_RACUNI As String = "http://e-porezna.porezna-uprava.hr/fiskalizacija/2012/services/FiskalizacijaService/racuni"
    Public str_FISK_SOAP_ACTION_NAPOJNICE As String = "http://e-porezna.porezna-uprava.hr/fiskalizacija/2012/services/FiskalizacijaService/napojnice"
    Public str_FISK_SOAP_ACTION_ECHO As String = "http://e-porezna.porezna-uprava.hr/fiskalizacija/2012/services/FiskalizacijaService/echo"

#Region " FORMATI "

    ''' <summary>
    ''' Datum i vrijeme u poruci: dd.MM.yyyyTHH:mm:ss.
    ''' </summary>
    Public Function mod_fiskalizacija_WebService_Get_String_FROM_DATE_TIME(ByVal in_Date As Date) As String
        Return in_Date.ToString("dd.MM.yyyy'T'HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Iznosi i stope u poruci: decimalna tocka i dva decimalna mjesta (1234.5 -> "1234.50").
    ''' </summary>
    Public Function mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(ByVal in_Value As Double) As String
        Return Math.Round(in_Value, 2, MidpointRounding.AwayFromZero).ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Vrijeme iz odgovora (dd.MM.yyyyTHH:mm:ss, ili s razmakom umjesto T).
    ''' </summary>
    Public Function mod_fiskalizacija_Get_DATE_From_XML(ByVal in_Text As String) As Date
        Dim formati() As String = {"dd.MM.yyyy'T'HH:mm:ss", "dd.MM.yyyy HH:mm:ss", "yyyy-MM-dd'T'HH:mm:ss"}
        Return Date.ParseExact(in_Text.Trim, formati, CultureInfo.InvariantCulture, DateTimeStyles.None)
    End Function

#End Region

#Region " ZKI, POTPIS, SOAP "

    ''' <summary>
    ''' Zastitni kod izdavatelja: OIB + datum i vrijeme izdavanja (dd.MM.yyyy HH:mm:ss) + broj racuna +
    ''' oznaka poslovnog prostora + oznaka naplatnog uredaja + ukupni iznos, potpisano privatnim kljucem
    ''' certifikata (RSA-SHA1), MD5 potpisa kao 32 heksadecimalna znaka.
    ''' </summary>
    Public Function mod_fiskalizacija_Get_ZKI(ByVal in_Racun As cls_main_RACUN, ByVal in_Certifikat As X509Certificate2) As String
        Dim medjurezultat As String = varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB &
                                      in_Racun.Nadnevak_Vrijeme.ToString("dd.MM.yyyy HH:mm:ss", CultureInfo.InvariantCulture) &
                                      in_Racun.Racun_Broj.ToString &
                                      in_Racun.Fisk_ozn_pos_pros &
                                      in_Racun.Fisk_ozn_nap_uredaja &
                                      mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(in_Racun.Total_Ukupno)
        Return mod_fiskalizacija_Get_ZKI_From_String(medjurezultat, in_Certifikat)
    End Function

    Public Function mod_fiskalizacija_Get_ZKI_From_String(ByVal in_Medjurezultat As String, ByVal in_Certifikat As X509Certificate2) As String
        Dim rsa As RSA = CType(in_Certifikat.PrivateKey, RSA)
        Dim potpis() As Byte = rsa.SignData(Encoding.UTF8.GetBytes(in_Medjurezultat), HashAlgorithmName.SHA1, RSASignaturePadding.Pkcs1)
        Dim md5hash() As Byte
        Using md5obj As MD5 = MD5.Create()
            md5hash = md5obj.ComputeHash(potpis)
        End Using
        Dim sb As New StringBuilder
        For Each b As Byte In md5hash
            sb.Append(b.ToString("x2"))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Potpisuje zahtjev (korijenski element s atributom Id): enveloped potpis na kraju elementa,
    ''' Reference URI="#Id", exclusive c14n, RSA-SHA1 i SHA1 sazetak, KeyInfo s certifikatom i
    ''' izdavateljem / serijskim brojem.
    ''' </summary>
    Public Function mod_fiskalizacija_Get_SIGNED_XML(ByVal in_Zahtjev As XmlDocument, ByVal in_Certifikat As X509Certificate2) As XmlDocument
        Dim doc As New XmlDocument
        doc.PreserveWhitespace = True
        doc.LoadXml(in_Zahtjev.OuterXml)

        Dim signed As New SignedXml(doc)
        signed.SigningKey = in_Certifikat.PrivateKey
        signed.SignedInfo.CanonicalizationMethod = SignedXml.XmlDsigExcC14NTransformUrl
        signed.SignedInfo.SignatureMethod = "http://www.w3.org/2000/09/xmldsig#rsa-sha1"

        Dim ref As New Reference("#" & doc.DocumentElement.GetAttribute("Id"))
        ref.AddTransform(New XmlDsigEnvelopedSignatureTransform())
        ref.AddTransform(New XmlDsigExcC14NTransform())
        ref.DigestMethod = "http://www.w3.org/2000/09/xmldsig#sha1"
        signed.AddReference(ref)

        Dim x509 As New KeyInfoX509Data(in_Certifikat)
        x509.AddIssuerSerial(in_Certifikat.Issuer, in_Certifikat.SerialNumber)
        signed.KeyInfo = New KeyInfo()
        signed.KeyInfo.AddClause(x509)

        signed.ComputeSignature()
        doc.DocumentElement.AppendChild(doc.ImportNode(signed.GetXml(), True))
        Return doc
    End Function

    ''' <summary>
    ''' soapenv:Envelope / soapenv:Body oko zahtjeva.
    ''' </summary>
    Public Function mod_fiskalizacija_Get_SOAP_XML(ByVal in_Zahtjev As XmlDocument) As XmlDocument
        Dim soap As New XmlDocument
        soap.PreserveWhitespace = True
        soap.LoadXml("<soapenv:Envelope xmlns:soapenv=""" & str_FISK_SOAP_NAMESPACE & """><soapenv:Body></soapenv:Body></soapenv:Envelope>")
        soap.DocumentElement.FirstChild.AppendChild(soap.ImportNode(in_Zahtjev.DocumentElement, True))
        Return soap
    End Function

#End Region

#Region " SLANJE "

    ''' <summary>
    ''' Echo: vraca tekst koji je servis vratio (tns:EchoResponse).
    ''' </summary>
    Public Function mod_fiskalizacija_ECHO(ByVal in_HostName As String, ByVal in_Echo As cls_fis_ECHO) As cls_fis_ECHO
        Dim zahtjev As New XmlDocument
        zahtjev.LoadXml("<tns:EchoRequest xmlns:tns=""" & str_FISK_NAMESPACE & """ xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" " &
                        "xsi:schemaLocation=""http://www.apis-it.hr/fin/2012/types/f73 ../schema/FiskalizacijaSchema.xsd"">" &
                        System.Security.SecurityElement.Escape(in_Echo.EchoMessage) & "</tns:EchoRequest>")

        Dim odgovor As XmlDocument = mod_public_Send_Soap_Message(mod_fiskalizacija_Get_SOAP_XML(zahtjev), in_HostName, str_FISK_SOAP_ACTION_ECHO)
        Dim oEcho As XmlNodeList = odgovor.GetElementsByTagName("tns:EchoResponse")
        If oEcho.Count <> 0 Then
            in_Echo.EchoResponse = oEcho(0).InnerText
        Else
            in_Echo.EchoResponse = ""
        End If
        Return in_Echo
    End Function

    ''' <summary>
    ''' Fiskalizacija racuna: ZKI ako ga racun jos nema (i sprema ga), slanje, zapis poruka (ako je
    ''' ukljuceno) i spremanje rezultata (Djelatnik_Update_RACUN_FISKAL); racun bez JIR-a ostaje nepotpisan.
    ''' </summary>
    Public Function mod_fiskalizacija_RACUN(ByVal in_HostName As String, ByVal in_Certifikat As X509Certificate2,
                                            ByVal in_Racun As cls_main_RACUN, ByVal in_Database As cls_db_DATABASE) As cls_main_RACUN
        If in_Racun.Fisk_zastitni_kod = "" Then
            in_Racun.Fisk_zastitni_kod = mod_fiskalizacija_Get_ZKI(in_Racun, in_Certifikat)
            in_Database.DBase_Djelatnik_Update_RACUN_FISKAL_ZKI(in_Racun.Racun_ID, in_Racun.Fisk_zastitni_kod)
        End If
        mod_fiskalizacija_RACUN_POSALJI(in_HostName, in_Certifikat, in_Racun)
        mod_log_fiskalizacija_xml_racuni_SAVE_REQUEST_RESPONSE(in_Racun)
        in_Database.DBase_Djelatnik_Update_RACUN_FISKAL(in_Racun)
        Return in_Racun
    End Function

    ''' <summary>
    ''' Salje racun (ZKI mora biti upisan): nova oznaka poruke i vrijeme slanja, potpis, SOAP, slanje,
    ''' JIR ili greska iz odgovora (FillResultData). Greska veze ili odgovor bez JIR-a zapisuje se u Fisk_greska.
    ''' </summary>
    Public Sub mod_fiskalizacija_RACUN_POSALJI(ByVal in_HostName As String, ByVal in_Certifikat As X509Certificate2, ByVal in_Racun As cls_main_RACUN)
        in_Racun.Fisk_uuid = Guid.NewGuid.ToString
        in_Racun.Fisk_fis_vrijeme_slanja = Now
        in_Racun.Fisk_fis_jir = Nothing
        in_Racun.Fisk_greska = ""
        in_Racun.XML_result = Nothing

        in_Racun.XML_zahtjev = in_Racun.GetXML()
        in_Racun.XML_zahtjev_potpisani = mod_fiskalizacija_Get_SIGNED_XML(in_Racun.XML_zahtjev, in_Certifikat)
        in_Racun.XML_zahtjev_with_SOAP = mod_fiskalizacija_Get_SOAP_XML(in_Racun.XML_zahtjev_potpisani)

        Try
            in_Racun.XML_result = mod_public_Send_Soap_Message(in_Racun.XML_zahtjev_with_SOAP, in_HostName, str_FISK_SOAP_ACTION_RACUNI)
            in_Racun.FillResultData()
            If in_Racun.Fisk_greska = "" And in_Racun.Fisk_fis_jir = "" Then in_Racun.Fisk_greska = mod_LANGUAGE.fisk_msg_Error_GettingJIR
        Catch ex As Exception
            in_Racun.Fisk_greska = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Fiskalizacija napojnice racuna i spremanje rezultata (Djelatnik_Update_RACUN_FISKAL_NAPOJNICA).
    ''' </summary>
    Public Function mod_fiskalizacija_NAPOJNICA(ByVal in_HostName As String, ByVal in_Certifikat As X509Certificate2,
                                                ByVal in_Racun As cls_main_RACUN, ByVal in_Database As cls_db_DATABASE) As cls_main_RACUN
        mod_fiskalizacija_NAPOJNICA_POSALJI(in_HostName, in_Certifikat, in_Racun)
        in_Database.DBase_Djelatnik_Update_RACUN_FISKALIZACIJA_NAPOJNICE_ARCHIVE(in_Racun)
        Return in_Racun
    End Function

    ''' <summary>
    ''' Salje napojnicu (NapojnicaZahtjev s podacima racuna) i cita odgovor (Fiskalizacija_NAPOJNICE_Fill_Result).
    ''' </summary>
    Public Sub mod_fiskalizacija_NAPOJNICA_POSALJI(ByVal in_HostName As String, ByVal in_Certifikat As X509Certificate2, ByVal in_Racun As cls_main_RACUN)
        in_Racun.Fisk_Nap_uuid = Guid.NewGuid.ToString
        in_Racun.Fisk_Nap_vrijeme_slanja = Now
        in_Racun.Fisk_Nap_greska = ""
        in_Racun.Fisk_Nap_Fiskalizirano = False
        in_Racun.XML_result = Nothing

        in_Racun.XML_zahtjev = in_Racun.Fiskalizacija_NAPOJNICE_XML_Get()
        in_Racun.XML_zahtjev_potpisani = mod_fiskalizacija_Get_SIGNED_XML(in_Racun.XML_zahtjev, in_Certifikat)
        in_Racun.XML_zahtjev_with_SOAP = mod_fiskalizacija_Get_SOAP_XML(in_Racun.XML_zahtjev_potpisani)

        Try
            in_Racun.XML_result = mod_public_Send_Soap_Message(in_Racun.XML_zahtjev_with_SOAP, in_HostName, str_FISK_SOAP_ACTION_NAPOJNICE)
            in_Racun.Fiskalizacija_NAPOJNICE_Fill_Result()
        Catch ex As Exception
            in_Racun.Fisk_Nap_greska = ex.Message
            in_Racun.Fisk_Nap_Fiskalizirano = False
        End Try
    End Sub

#End Region

#Region " NAKNADNA DOSTAVA KOD POKRETANJA "

    ''' <summary>
    ''' Nepotpisani racuni prethodne poslovne godine (njezina baza) dostavljaju se jednom; kad su svi
    ''' dostavljeni, var_Work_FISKALIZACIJA_PREDHODNIH_GODINA_PROVJERENA se postavlja i zapisuje, a
    ''' otvaranje nove godine ga brise.
    ''' </summary>
    Public Sub mod_fiskalizacija_ACTION_PREDHODNA_GODINA()
        Try
            If varConfig_WORK_VARIABLES.var_Work_FISKALIZACIJA_PREDHODNIH_GODINA_PROVJERENA Then Exit Sub

            Dim PredGodina As Integer = var_Config_DBASE.CurrentBussinessYear - 1
            Dim GreskeOK As Boolean = True

            If mod_fiskalizacija_DATABASE_EXISTS(PredGodina) Then
                Dim setDB As New cls_settings_dbase(var_Config_DBASE.DBase_HOST, DBNamePrefix & PredGodina, var_Config_DBASE.DBase_USER, var_Config_DBASE.DBase_PASSWORD, PredGodina)
                Dim objDB As New cls_db_DATABASE(setDB)
                GreskeOK = mod_fiskalizacija_DOSTAVA_NEPOTPISANIH(objDB, New Date(PredGodina, 1, 1), New Date(PredGodina, 12, 31))
            End If

            If GreskeOK Then
                varConfig_WORK_VARIABLES.var_Work_FISKALIZACIJA_PREDHODNIH_GODINA_PROVJERENA = True
                modFile_SaveObject_Serialized(varConfig_WORK_VARIABLES, app_directory & "\" & str_CONFIG_FILE_NAME_WorkVariables)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("77095000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nepotpisani racuni trenutne poslovne godine (trenutna baza).
    ''' </summary>
    Public Sub mod_fiskalizacija_ACTION_TRENUTNA_GODINA()
        Try
            mod_fiskalizacija_DOSTAVA_NEPOTPISANIH(var_DatabaseObject, New Date(2000, 1, 1), New Date(2100, 1, 1))
        Catch ex As Exception
            mod_log_ErrorFileWrite("77095001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Dostavlja nepotpisane racune iz baze in_Database za razdoblje. True kad nije ostao ni jedan
    ''' nedostavljen; inace se prikazuje poruka s brojem i prvom greskom.
    ''' </summary>
    Private Function mod_fiskalizacija_DOSTAVA_NEPOTPISANIH(ByVal in_Database As cls_db_DATABASE, ByVal in_Od As Date, ByVal in_Do As Date) As Boolean
        Dim Lista As cls_preg_Racuni_FISK_NEPOTPISANI_List = in_Database.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI(in_Od, in_Do)
        If Lista.ListaRacuna_DTable.Rows.Count = 0 Then Return True

        Dim FormWait As New frm_Pub_WAIT_FISKALIZACIJA_RACUNI(varConfig_FISKALIZACIJA.v_HostName, pubCertifikat.v_certificate, Enum_WebService_Info.RACUN_LISTA, Lista, varConfig_LICENCE_WORK.var_ADD_DEMO, in_Database)
        FormWait.ShowDialog()

        If FormWait.Var_ErrorDescription <> "" Then
            Dim FormMsg As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.fisk_msg_Error & " (" & FormWait.var_Count_ERROR & "): " & FormWait.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
            FormMsg.ShowDialog()
            Return False
        End If
        Return True
    End Function

    Private Function mod_fiskalizacija_DATABASE_EXISTS(ByVal in_Godina As Integer) As Boolean
        Try
            For Each dbRow As DataRow In var_Databases_DTable.Rows
                If mod_convert_data_DB_To_APP_Get_TEXT(dbRow.Item("DbaseYear")) = in_Godina.ToString Then Return True
            Next
        Catch ex As Exception
        End Try
        Return False
    End Function

#End Region

End Module
