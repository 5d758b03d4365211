' Builds an XML invoice from a receipt object, posts it as JSON to a remote e-invoice endpoint,
' and writes the outcome back into that object's Fisk2 fields. The development-mode flag picks
' both the endpoint and the software ID, so they switch together. A separate check returns the
' first missing setting or field as a user message, or an empty string when sending may proceed.
Imports System.Text
Imports System.Xml
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http

Module mod_ERACUN_MOJ_E_RACUN

    ' https://www.moj-eracun.hr/api
    ' Novi API

    Public var_eracun_WEB_ADDRESS_MOJ_E_RACUN_DEMO As String = "http://demo.moj-eracun.hr/apis/v2/send"
    Public var_eracun_WEB_ADDRESS_MOJ_E_RACUN_PRODUKCIJA As String = "https://www.moj-eracun.hr/apis/v2/send"
    Public var_eracun_COUNTRY_CODE As String = "HR"
    Public var_eracun_SOFTWARE_ID_TEST As String = "Test-001"
    Public var_eracun_SOFTWARE_ID_PRODUKCIJA As String = "YOUR-SOFTWARE-ID"

    ''' <summary>
    ''' Ignores its argument and always returns an empty string.
    ''' </summary>
    Public Function ERacun_Send_MOJ_E_RACUN_MAIN_OLDDDDDD(inObj As cls_main_RACUN) As String

        Return ""

    End Function


    ''' <summary>
    ''' Mutates and returns the same receipt instance; every path sets Fisk2_POSREDNIK to "MER", and
    ''' success is marked by an ID with an empty Fisk2_ERROR.
    ''' </summary>
    Public Function ERacun_Send_MOJ_E_RACUN(inObj As cls_main_RACUN) As cls_main_RACUN

        Try

            ' If building the XML fails, no HTTP call is made and the catch block reports the
            ' failure.
            Dim XML_DOCUMENT As XmlDocument = mod_eracun_Get_XML_FISKALIZACIJA_2(inObj)

            Dim Software_ID As String
            If var_IS_DEVELOPMENT_MODE Then
                Software_ID = var_eracun_SOFTWARE_ID_TEST
            Else
                Software_ID = var_eracun_SOFTWARE_ID_PRODUKCIJA
            End If

            'crate new model and convert to json
            Dim model As Object = New With {.Username = varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Korisnicko_Ime, .Password = varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Lozinka, .CompanyId = varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB, .SoftwareId = Software_ID, .File = XML_DOCUMENT.InnerXml}
            ' The payload has Username, Password, CompanyId, SoftwareId and File; File holds the
            ' whole XML as a string.
            Dim json As String = JsonConvert.SerializeObject(model)

            'create new client object
            Dim client As New HttpClient()
            Dim content As Object = New StringContent(json, Encoding.UTF8, "application/json")

            Dim response_async As HttpResponseMessage

            If var_IS_DEVELOPMENT_MODE Then
                ' .Result blocks until the post completes; a transport failure arrives as an
                ' AggregateException, whose inner exception the catch block reports.
                response_async = client.PostAsync(var_eracun_WEB_ADDRESS_MOJ_E_RACUN_DEMO, CType(content, HttpContent)).Result
            Else
                response_async = client.PostAsync(var_eracun_WEB_ADDRESS_MOJ_E_RACUN_PRODUKCIJA, CType(content, HttpContent)).Result
            End If
            'get the string from the content 
            Dim response_string As String = response_async.Content.ReadAsStringAsync().Result
            ' All three objects are disposed before parsing; only the string already read is used
            ' after this.
            response_async.Dispose()
            CType(content, HttpContent).Dispose()
            client.Dispose()

            ' Parsing runs before the success test, so a body that is not a JSON object throws and
            ' ends in the catch block, not the SERVER ERROR branch.
            Dim o As JObject = JObject.Parse(response_string)

            ' The test matches the text anywhere in the raw body; the value is then read from the
            ' top-level property.
            If response_string.Contains("ElectronicId") Then

                inObj.Fisk2_ID = CStr(o.GetValue("ElectronicId"))
                inObj.Fisk2_STATUS = ""
                inObj.Fisk2_MESSAGE = ""
                inObj.Fisk2_POSREDNIK = "MER"
                inObj.Fisk2_ERROR = ""
                Return inObj

            End If

            inObj.Fisk2_ID = ""
            inObj.Fisk2_STATUS = ""
            inObj.Fisk2_MESSAGE = ""
            inObj.Fisk2_POSREDNIK = "MER"
            ' The raw server body is kept so the user sees the service's own error text.
            inObj.Fisk2_ERROR = "SERVER ERROR! " & response_string
            Return inObj


        Catch ex As Exception

            Try
                inObj.Fisk2_ID = ""
                inObj.Fisk2_STATUS = ""
                inObj.Fisk2_MESSAGE = ""
                inObj.Fisk2_POSREDNIK = "MER"
                ' If there is no inner exception, reading its Message throws, and the nested catch
                ' falls back to the outer exception's message.
                inObj.Fisk2_ERROR = "BLUEPOS ERROR! " & ex.InnerException.Message
                Return inObj
            Catch ax As Exception
                inObj.Fisk2_ID = ""
                inObj.Fisk2_STATUS = ""
                inObj.Fisk2_MESSAGE = ""
                inObj.Fisk2_POSREDNIK = "MER"
                inObj.Fisk2_ERROR = "BLUEPOS ERROR! " & ex.Message
                Return inObj
            End Try
        End Try

    End Function


    ''' <summary>
    ''' Checks run in a fixed order and only the first failure is returned, so a missing
    ''' business-process setting hides every other problem.
    ''' </summary>
    Public Function mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun(in_racun As cls_main_RACUN) As String
        mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = ""

        ' This flag is computed first but only checked once the business-process setting is
        ' present.
        Dim BLOK_ZA_SLANJE As Boolean = in_racun.Artikal_Bez_KPD_Sifre_EXISTS()

        If varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE.var_CONFIG_ERacun_POSLOVNI_PROCES_DEFAULT = "" Then
            mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = "Slanje ERačuna nije dozvoljeno! Nije definirana oznaka poslovnog procesa u postavkama ERačuna."
        Else

            If BLOK_ZA_SLANJE = True Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = "Postoje artikli za koje nije definirana KPD šifra!"

            ElseIf in_racun.Racun_Tvrtka_Address_Name = "" Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = str_eracun_MsgBox_Error_Tvrtka_Adresa

            ElseIf in_racun.Racun_Tvrtka_Address_Number = "" Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = str_eracun_MsgBox_Error_Tvrtka_Adresa_Broj

            ElseIf in_racun.Racun_Tvrtka_Mjesto_PostanskiBroj = "" Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = str_eracun_MsgBox_Error_Tvrtka_Postanski_Broj

            ElseIf in_racun.Racun_Tvrtka_OIB = "" Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = str_eracun_MsgBox_Error_Tvrtka_OIB

            ElseIf varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Korisnicko_Ime = "" Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = str_eracun_MsgBox_Error_Postavke_Korisnicko_Ime

            ElseIf varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Lozinka = "" Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = str_eracun_MsgBox_Error_Postavke_Lozinka

            ElseIf varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Email = "" Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = str_eracun_MsgBox_Error_Postavke_Email

            ElseIf varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN = "" Then
                mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun = str_eracun_MsgBox_Error_Postavke_Company_IBAN

            End If
        End If


    End Function

End Module
