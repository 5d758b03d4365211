Imports System.Globalization
Imports System.Xml
Imports Newtonsoft.Json

''' <summary>
''' Klijent master poslužitelja (SOAP web servis na v_master_WEB_SERVICE_HOST, preko mod_public_Send_Soap_Message):
''' registracija licence (frm_Pub_WAIT_BW_MAIN, REGISTRACIJA), ping s nalozima poslužitelja (dugovanje, licenca,
''' ažuriranje, poruka; frm_Service_Info_MASTER i start programa) i web cjenik s QR kodom.
''' Nalozi u odgovoru pinga: -1 znači bez izmjene (vrijedi zadnji spremljeni nalog), 0 poništava nalog, ostale vrijednosti
''' postavljaju nalog. Odgovor se čita u varConfig_MASTER (mod_master_MASTER_OBJECT_READ), a izvršava ga
''' mod_master_MASTER_OBJECT_APPLY_PING / _APPLY_UPDATE.
''' </summary>
Public Module mod_MASTER

    ''' <summary>
    ''' Status programa u licenci (var_PROGRAM_STATUS_ENUM): 0, 1 i 2 kao Enum_PROGRAM_STATUS (2 je arhiva).
    ''' </summary>
    Public Enum Enum_LIC_STATUS
        NEAKTIVNO = 0
        AKTIVNO = 1
        ARHIVA = 2
        DEMO = 3
    End Enum

    ''' <summary>
    ''' RegError_Enum odgovora na registraciju licence (1 do 5), kako ga čita automatska registracija (frm_MAIN).
    ''' </summary>
    Public Enum Enum_Server_Request_Response
        ''' <summary>
        ''' Numbering starts at 1, so a RegError_Enum value of 0 matches none of these members.
        ''' </summary>
        OK = 1
        Code_ALREADY_IN_USE = 2
        NO_NEW_LICENCE = 3
        WRONG_OBJEKT_TYPE = 4
        ACTIVATION_CODE_ERROR = 5
    End Enum

    ''' <summary>
    ''' Adresa web servisa master poslužitelja. Računalo do nje dolazi preko svoje HTTP proxy postavke.
    ''' </summary>
    Public v_master_WEB_SERVICE_HOST As String = "http://master.example/MasterService.asmx"
    ''' <summary>
    ''' Shared by the operation element, every parameter element, the result lookup and the
    ''' SOAPAction header, so changing it changes all four together.
    ''' </summary>
    Private Const v_master_NS As String = "http://master.example/"
    ''' <summary>
    ''' Same text mod_master_Send builds as the action for the operation "RegistracijaLicence": the
    ''' namespace followed by the operation name.
    ''' </summary>
    Public v_master_SoapAction_LICENCE As String = v_master_NS & "RegistracijaLicence"

    Public v_master_SEND_PING_TO_SERVER As Boolean = True
    ''' <summary>
    ''' Prikaz naloga i dnevnika pinga u frm_Service_Info_MASTER.
    ''' </summary>
    Public v_master_DEBUG_ACTIVE As Boolean = False

    ''' <summary>
    ''' Zadnji odgovor pinga (ili greška u v_Add_Error); Nothing dok ping nije poslan.
    ''' </summary>
    Public v_master_Result_Obj As cls_settings_master

    ''' <summary>
    ''' Ping svakih v_master_Timer_SubTotal otkucaja (60 s) TimerMaster_Period.
    ''' </summary>
    Public v_master_Timer_SubCounter As Integer = 0
    ''' <summary>
    ''' Default of 5 ticks between pings; at the 60 s tick given in the summary above, that is one
    ''' ping every five minutes.
    ''' </summary>
    Public v_master_Timer_SubTotal As Integer = 5

    Public v_master_DugovanjeTimer_Counter As Integer = 0
    Public v_master_DugovanjeTimer_In_Progress As Boolean = False

#Region "SOAP"

    ''' <summary>
    ''' Novi SOAP zahtjev: vraća element operacije u tijelu poruke.
    ''' </summary>
    Private Function mod_master_Get_SOAP_Operation(ByVal in_Doc As XmlDocument, ByVal in_Operation As String) As XmlElement
        ' SOAP 1.1 envelope namespace. The document passed in must be empty: a second XML
        ' declaration or a second root element would make the AppendChild calls below throw.
        Const NS_SOAP As String = "http://schemas.xmlsoap.org/soap/envelope/"
        ' The declaration is appended before the envelope so it stays the first node of the
        ' document.
        in_Doc.AppendChild(in_Doc.CreateXmlDeclaration("1.0", "utf-8", Nothing))
        Dim env As XmlNode = in_Doc.AppendChild(in_Doc.CreateElement("soap", "Envelope", NS_SOAP))
        Dim body As XmlNode = env.AppendChild(in_Doc.CreateElement("soap", "Body", NS_SOAP))
        ' The operation element has no prefix, so it carries v_master_NS as its default namespace.
        ' Parameters added through mod_master_Add_Element use the same namespace, so they inherit
        ' it without a new xmlns declaration. Callers attach parameters to the returned element.
        Return CType(body.AppendChild(in_Doc.CreateElement(in_Operation, v_master_NS)), XmlElement)
    End Function

    Private Sub mod_master_Add_Element(ByVal in_Parent As XmlElement, ByVal in_Name As String, ByVal in_Value As String)
        ' Setting InnerText escapes characters such as & and <, so raw JSON or free text can be
        ' passed as a value. Elements appear in the order of the calls, and "" yields an empty
        ' element.
        in_Parent.AppendChild(in_Parent.OwnerDocument.CreateElement(in_Name, v_master_NS)).InnerText = in_Value
    End Sub

    ''' <summary>
    ''' Tekst rezultata operacije iz odgovora; SOAP greška ili odgovor bez rezultata baca iznimku s opisom.
    ''' </summary>
    Private Function mod_master_Get_Result_Text(ByVal in_Response As XmlDocument, ByVal in_ResultName As String) As String
        ' Matches by local name and namespace at any depth, and takes the first match, e.g.
        ' <PingResult> for the operation "Ping". If the result holds child elements, their text is
        ' joined.
        Dim nodes As XmlNodeList = in_Response.GetElementsByTagName(in_ResultName, v_master_NS)
        If nodes.Count > 0 Then Return nodes(0).InnerText
        ' Looked up by plain name because a SOAP 1.1 faultstring element is unqualified.
        Dim fault As XmlNodeList = in_Response.GetElementsByTagName("faultstring")
        ' The server's fault text follows the generic message, so the caller sees both. A response
        ' with neither a result nor a fault gets only the generic text.
        If fault.Count > 0 Then Throw New Exception(frm_lic_msgbox_Error_ReceiveResponse & " " & fault(0).InnerText)
        Throw New Exception(frm_lic_msgbox_Error_ReceiveResponse)
    End Function

    Private Function mod_master_Send(ByVal in_Doc As XmlDocument, ByVal in_Operation As String) As String
        ' For "Ping" the action is the namespace plus "Ping", and the result element looked up is
        ' "PingResult". Exceptions from sending or from the missing result are not caught here;
        ' they reach the caller.
        Dim res As XmlDocument = mod_public_Send_Soap_Message(in_Doc, v_master_WEB_SERVICE_HOST, v_master_NS & in_Operation)
        Return mod_master_Get_Result_Text(res, in_Operation & "Result")
    End Function

#End Region

#Region "REGISTRACIJA LICENCE"

    ''' <summary>
    ''' Zahtjev za registraciju: svako polje licence kao element istog imena (datumi yyyy-MM-ddTHH:mm:ss, enumi kao broj).
    ''' Odgovor nosi Licence_ID, Distributer_ID/_Name/_OIB, ActivationCode, RegError_Enum i RegError_Description.
    ''' </summary>
    Public Function mod_master_Get_XML_Master_LICENCE(ByVal in_Licence As cls_settings_licence) As XmlDocument
        Dim doc As New XmlDocument
        Dim op As XmlElement = mod_master_Get_SOAP_Operation(doc, "RegistracijaLicence")
        ' GetFields with no arguments returns only public fields, so properties and non-public
        ' fields of the licence are not sent. Element order follows the order reflection returns.
        For Each f As Reflection.FieldInfo In GetType(cls_settings_licence).GetFields()
            Dim v As Object = f.GetValue(in_Licence)
            Dim txt As String
            If TypeOf v Is Date Then
                ' Invariant culture with no offset, e.g. 5 March 2024 14:07 becomes
                ' 2024-03-05T14:07:00 whatever the machine's regional settings are.
                txt = CDate(v).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)
            ElseIf TypeOf v Is [Enum] Then
                ' Enums go out as their numeric value, not as the member name.
                txt = CInt(v).ToString
            ElseIf TypeOf v Is Boolean Then
                ' Lower-case text, matching the xsd:boolean form; Boolean.ToString would give
                ' "True"/"False".
                txt = If(CBool(v), "true", "false")
            Else
                ' A field holding Nothing is sent as an empty element, so the server cannot tell
                ' it apart from an empty string.
                txt = If(v Is Nothing, "", v.ToString)
            End If
            mod_master_Add_Element(op, f.Name, txt)
        Next
        Return doc
    End Function

#End Region

#Region "PING"

    ''' <summary>
    ''' Šalje ping (cls_master_PING kao JSON) i vraća odgovor poslužitelja. Kad poslužitelj nije dostupan ili odgovor
    ''' nije ispravan, vraća prazne naloge (-1) s opisom greške u v_Add_Error. Radi i na pozadinskoj niti.
    ''' </summary>
    Public Function mod_master_Get_Server_Response_MASTER() As cls_settings_master
        Dim res As cls_settings_master
        Try
            Dim doc As New XmlDocument
            Dim op As XmlElement = mod_master_Get_SOAP_Operation(doc, "Ping")
            ' The whole ping object travels as one JSON string inside the PingJson element. Its
            ' escaping is handled by InnerText in mod_master_Add_Element.
            mod_master_Add_Element(op, "PingJson", JsonConvert.SerializeObject(mod_master_Get_PING_Object()))
            ' The result text is itself JSON. Deserializing an empty string or "null" gives
            ' Nothing, which the next line turns into an error.
            res = JsonConvert.DeserializeObject(Of cls_settings_master)(mod_master_Send(doc, "Ping"))
            If res Is Nothing Then Throw New Exception(frm_lic_msgbox_Error_ReceiveResponse)
            ' After this, v_Add_Error is never Nothing on a successful path: "" means success and
            ' any text means failure.
            If res.v_Add_Error Is Nothing Then res.v_Add_Error = ""
        Catch ex As Exception
            ' Every exception is turned into a result object rather than rethrown: SOAP faults,
            ' network errors, bad JSON and a Nothing licence in mod_master_Get_PING_Object. The
            ' object carries only the message.
            res = New cls_settings_master
            res.v_Add_Error = ex.Message
        End Try
        Return res
    End Function

    Private Function mod_master_Get_PING_Object() As cls_master_PING
        ' varConfig_LICENCE_MAIN must already be loaded. If it is Nothing, the first field access
        ' throws, and the caller reports that as a ping error.
        Dim lic As cls_settings_licence = varConfig_LICENCE_MAIN
        Dim p As New cls_master_PING

        p.v_distributer_ID = lic.var_Distributer_ID
        p.v_licence_ID = lic.v_ID
        ' Local machine time, taken when the ping object is built.
        p.v_vrijeme_ping = Now
        p.v_lic_source = lic.var_LIC_SOURCE
        p.v_lic_vrijeme_registracije = lic.var_MAIN_REGISTRATION_DATE
        p.v_lic_hardware_ID = lic.var_MAIN_HW_ID_CALCULATED
        p.v_lic_activation_code = lic.var_MAIN_ACTIVATION_CODE
        p.v_lic_type_Enum = lic.var_LIC_TYPE_ENUM
        p.v_lic_type_text = lic.var_LIC_TYPE_TEXT
        p.v_lic_vrijeme_pocetak = lic.var_LIC_DATE_START
        p.v_lic_vrijeme_kraj = lic.var_LIC_DATE_END
        p.v_lic_demo = lic.var_ADD_DEMO

        p.v_prog_name = lic.var_MAIN_PROGRAM_TEXT
        p.v_prog_user_type_int = lic.var_PROGRAM_KORISNIK_TYPE_ENUM
        p.v_prog_user_type_text = lic.var_PROGRAM_KORISNIK_TYPE_TEXT
        p.v_prog_type_Enum = lic.var_PROGRAM_TYPE_ENUM
        p.v_prog_type_Text = lic.var_PROGRAM_TYPE_TEXT
        p.v_prog_status = lic.var_PROGRAM_STATUS_TEXT
        p.v_prog_verzija = varConfig_Version_PROGRAM.Get_Version_String
        p.v_prog_include = lic.var_PROGRAM_INCLUDE_TEXT

        p.v_objekt_tip = lic.str_CONFIG_ObjectType
        p.v_objekt_naziv = lic.str_CONFIG_ObjectName
        p.v_objekt_adresa_name = lic.str_CONFIG_ObjectAddress_Name
        p.v_objekt_adresa_broj = lic.str_CONFIG_ObjectAddress_Broj
        p.v_objekt_mjesto_name = lic.str_CONFIG_ObjectPlace_Name
        p.v_objekt_mjesto_postanski_broj = lic.str_CONFIG_ObjectPlace_PostanskiBroj

        p.v_tvrtka_naziv = lic.str_CONFIG_CompanyName
        p.v_tvrtka_adresa_name = lic.str_CONFIG_CompanyAddress_Name
        p.v_tvrtka_adresa_broj = lic.str_CONFIG_CompanyAddress_Broj
        p.v_tvrtka_mjesto_name = lic.str_CONFIG_CompanyPlace_Name
        p.v_tvrtka_mjesto_postanski_broj = lic.str_CONFIG_CompanyPlace_PostanskiBroj
        p.v_tvrtka_vlasnik = lic.str_CONFIG_CompanyDirector
        p.v_tvrtka_oib = lic.str_CONFIG_CompanyOIB
        p.v_tvrtka_IBAN = lic.str_CONFIG_CompanyIBAN
        p.v_tvrtka_tel = lic.str_CONFIG_CompanyTel
        p.v_tvrtka_fax = lic.str_CONFIG_CompanyFax

        ' Fiscal fields are filled only when the fiscalisation settings exist; otherwise they keep
        ' the defaults of cls_master_PING.
        If varConfig_FISKALIZACIJA IsNot Nothing Then
            p.v_fisk_posl_prostor = varConfig_FISKALIZACIJA.v_PoslProstor
            p.v_fisk_nap_uredaj = varConfig_FISKALIZACIJA.v_NapUredaj
            p.v_fisk_slijednost = varConfig_FISKALIZACIJA.v_Slijednost
            p.v_fisk_pdv = CStr(varConfig_FISKALIZACIJA.v_U_Sustavu_PDV)
        End If

        ' Both the saved order state and the previous server answer go to the server.
        ' v_master_Result_Obj still holds the answer to the earlier ping here, and it is Nothing
        ' on the first ping after start.
        If varConfig_MASTER IsNot Nothing Then p.v_master_Current_Obj = varConfig_MASTER
        If v_master_Result_Obj IsNot Nothing Then p.v_master_New_Obj = v_master_Result_Obj
        Return p
    End Function

    ''' <summary>
    ''' Upisuje zadnji odgovor pinga (v_master_Result_Obj) u varConfig_MASTER: greška ide u v_Add_Error (False); inače
    ''' se prepisuju vrijeme pinga, aktualna verzija i svaki nalog različit od -1 zajedno sa svojim podacima (True).
    ''' </summary>
    Public Function mod_master_MASTER_OBJECT_READ() As Boolean
        Try
            Dim res As cls_settings_master = v_master_Result_Obj
            ' Before the first ping there is nothing to copy; varConfig_MASTER is left untouched
            ' and False tells the caller so.
            If res Is Nothing Then Return False

            ' Copied before the check, so a failed ping records its message and a successful one
            ' clears an earlier error. If varConfig_MASTER is Nothing, the exception is logged and
            ' False is returned.
            varConfig_MASTER.v_Add_Error = res.v_Add_Error
            ' VB string comparison treats Nothing as "", so Nothing also counts as success here.
            If res.v_Add_Error <> "" Then Return False

            ' These three values are overwritten on every successful ping, unlike the orders
            ' below.
            varConfig_MASTER.v_Ping_ID = res.v_Ping_ID
            varConfig_MASTER.v_master_Var_ACTUAL_VERSION = res.v_master_Var_ACTUAL_VERSION
            varConfig_MASTER.v_master_Var_CLIENT_PING_TIME = res.v_master_Var_CLIENT_PING_TIME

            ' An index of -1 keeps the saved order; 0 is copied and so cancels it. Example: saved
            ' DUGOVANJE 3 with response -1 stays 3, and response 0 becomes 0. Dates and texts
            ' travel only with their index, so a -1 index also keeps the old data. The changes
            ' stay in memory; nothing is written to disk here.
            If res.v_master_Index_PING <> -1 Then varConfig_MASTER.v_master_Index_PING = res.v_master_Index_PING
            If res.v_master_Index_HELENA <> -1 Then varConfig_MASTER.v_master_Index_HELENA = res.v_master_Index_HELENA
            If res.v_master_Index_MESSAGE <> -1 Then
                varConfig_MASTER.v_master_Index_MESSAGE = res.v_master_Index_MESSAGE
                varConfig_MASTER.v_master_Var_MESSAGE = res.v_master_Var_MESSAGE
            End If
            If res.v_master_Index_UPDATE <> -1 Then
                varConfig_MASTER.v_master_Index_UPDATE = res.v_master_Index_UPDATE
                varConfig_MASTER.v_master_Var_DATE_UPDATE = res.v_master_Var_DATE_UPDATE
            End If
            If res.v_master_Index_DUGOVANJE <> -1 Then
                varConfig_MASTER.v_master_Index_DUGOVANJE = res.v_master_Index_DUGOVANJE
                varConfig_MASTER.v_master_Var_DATE_DUGOVANJE_EXPIRE = res.v_master_Var_DATE_DUGOVANJE_EXPIRE
            End If
            If res.v_master_Index_LICENCA <> -1 Then
                varConfig_MASTER.v_master_Index_LICENCA = res.v_master_Index_LICENCA
                varConfig_MASTER.v_master_Var_DATE_LIC_START = res.v_master_Var_DATE_LIC_START
                varConfig_MASTER.v_master_Var_DATE_LIC_END = res.v_master_Var_DATE_LIC_END
            End If
            Return True

        Catch ex As Exception
            mod_log_ErrorFileWrite("42100680001" & vbNewLine & ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Pokreće ono što nalozi traže u glavnoj formi: dugovanje 2, 3 i 4 pokreće Timer_Dugovanje (poruke o plaćanju,
    ''' ograničeni rad), svaki nalog licence osim -1 pokreće Timer_AutoRegistration (poništenje, gašenje ili nova
    ''' registracija licence). Prije stvaranja glavne forme ne radi ništa.
    ''' </summary>
    Public Sub mod_master_MASTER_OBJECT_APPLY_PING()
        Try
            ' Callers may run this before the main form exists; the orders stay saved and take
            ' effect on a later call.
            If memfrm_frmMain Is Nothing Then Exit Sub

            ' Only 2, 3 and 4 enable the timer. No value disables it here, so 0 or -1 leaves
            ' Timer_Dugovanje in whatever state it already had.
            Select Case varConfig_MASTER.v_master_Index_DUGOVANJE
                Case 2, 3, 4
                    memfrm_frmMain.Timer_Dugovanje.Enabled = True
            End Select

            ' Any saved licence order other than -1, including 0, enables the timer.
            ' mod_master_MASTER_OBJECT_READ never writes -1 into this index, so once an order
            ' arrives, each later call enables the timer again unless other code resets it.
            If varConfig_MASTER.v_master_Index_LICENCA <> -1 Then
                memfrm_frmMain.Timer_AutoRegistration.Enabled = True
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("42100680002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nalog ažuriranja (Enum_UPDATE_TYPES): 0 se briše; uz poruku se pri startu pita korisnika; obavezno od datuma
    ''' ažuriranja preuzima pri startu (neuspjeh gasi program) ili u pozadini nakon pinga; automatsko preuzima u pozadini
    ''' nakon pinga. Ručno ažuriranje pokreće korisnik (Servis - Ažuriranje programa).
    ''' </summary>
    Public Sub mod_master_MASTER_OBJECT_APPLY_UPDATE(ByVal in_Type As Enum_Info_VERSION_UPDATE_TYPE)
        Try
            ' A background download is allowed only on the ping path, only while no download is
            ' running, and only if no new version is already downloaded. This keeps repeated pings
            ' from starting a second download.
            Dim background_OK As Boolean = (in_Type = Enum_Info_VERSION_UPDATE_TYPE.ON_PING) AndAlso
                                           Not var_NEW_VERSION_DOWNLOAD_IN_PROGRESS AndAlso
                                           Not mod_version_update_IS_NEW_VERSION_DOWNLOADED()

            Select Case varConfig_MASTER.v_master_Index_UPDATE

                ' The only branch that writes the master configuration file: the order returns to
                ' BEZ_AKCIJE with no date and is saved at once.
                Case Enum_UPDATE_TYPES.UPDATE_PONISTI
                    varConfig_MASTER.v_master_Index_UPDATE = Enum_UPDATE_TYPES.BEZ_AKCIJE
                    varConfig_MASTER.v_master_Var_DATE_UPDATE = Nothing
                    modFile_SaveObject_Serialized(varConfig_MASTER, app_directory & "\" & str_CONFIG_FILE_NAME_Master)

                Case Enum_UPDATE_TYPES.UPDATE_PORUKA
                    ' On the ping path this order does nothing. The question is asked only at
                    ' startup.
                    If in_Type = Enum_Info_VERSION_UPDATE_TYPE.ON_STARTUP Then
                        Dim frm As New frm_Pub_MESSAGEBOX("Dostupna je nova verzija programa " & varConfig_MASTER.v_master_Var_ACTUAL_VERSION &
                                                          ". Preuzeti novu verziju programa sada?", Enum_MessageBox.MSG_QUESTION)
                        frm.ShowDialog()
                        ' Any answer other than OK leaves the order saved, so the question comes
                        ' back at the next startup.
                        If frm.DialogResult = DialogResult.OK Then
                            mod_version_update_START_DOWNLOAD(Enum_Info_VERSION_DOWNLOAD_TYPE.PORUKA)
                        End If
                    End If

                Case Enum_UPDATE_TYPES.UPDATE_OBAVEZAN
                    ' Example: a date of yesterday is due now, while a date of tomorrow is skipped
                    ' until a call made after that moment.
                    If varConfig_MASTER.v_master_Var_DATE_UPDATE <= Now Then
                        ' At startup the download starts without the background_OK checks; on the
                        ' ping path it needs them.
                        If in_Type = Enum_Info_VERSION_UPDATE_TYPE.ON_STARTUP Then
                            mod_version_update_START_DOWNLOAD(Enum_Info_VERSION_DOWNLOAD_TYPE.OBAVEZNO)
                        ElseIf background_OK Then
                            mod_version_update_START_DOWNLOAD(Enum_Info_VERSION_DOWNLOAD_TYPE.BACKGROUND)
                        End If
                    End If

                ' On the startup path this order does nothing, because background_OK is False
                ' there. UPDATE_MANUALNO and BEZ_AKCIJE fall through the Select with no action.
                Case Enum_UPDATE_TYPES.UPDATE_AUTOMATSKI
                    If background_OK Then
                        mod_version_update_START_DOWNLOAD(Enum_Info_VERSION_DOWNLOAD_TYPE.BACKGROUND)
                    End If

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("42100680003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "WEB CJENIK - QR KOD"

    ''' <summary>
    ''' Provjera korisnika web cjenika (ID licence i lozinka); vraća JSON odgovor poslužitelja.
    ''' </summary>
    Public Function mod_master_qrcode_cjenik_MASTER_Get_Query_Result_WebService_TEST_USER(ByVal in_Licence_ID As Integer, ByVal in_Lozinka As String) As String
        ' No Try block here: transport errors and SOAP faults reach the caller as exceptions from
        ' mod_master_Send.
        Dim doc As New XmlDocument
        Dim op As XmlElement = mod_master_Get_SOAP_Operation(doc, "QrCjenikTest")
        mod_master_Add_Element(op, "Licence_ID", in_Licence_ID.ToString)
        mod_master_Add_Element(op, "Lozinka", in_Lozinka)
        Return mod_master_Send(doc, "QrCjenikTest")
    End Function

    ''' <summary>
    ''' Šalje cjenik (cls_rest_QRCODE_CJENIK kao JSON) na web cjenik licence; vraća JSON odgovor poslužitelja.
    ''' </summary>
    Public Function mod_master_qrcode_cjenik_MASTER_Get_Query_Result_WebService_UPDATE_CJENIK(ByVal in_Licence_ID As Integer, ByVal in_Lozinka As String, ByVal in_Cjenik As cls_rest_QRCODE_CJENIK) As String
        Dim doc As New XmlDocument
        Dim op As XmlElement = mod_master_Get_SOAP_Operation(doc, "QrCjenikUpdate")
        mod_master_Add_Element(op, "Licence_ID", in_Licence_ID.ToString)
        mod_master_Add_Element(op, "Lozinka", in_Lozinka)
        ' The price list goes as one JSON string, with escaping done by InnerText, next to the
        ' plain-text Licence_ID and password elements.
        mod_master_Add_Element(op, "CjenikJson", JsonConvert.SerializeObject(in_Cjenik))
        Return mod_master_Send(doc, "QrCjenikUpdate")
    End Function

#End Region

#Region "OPISI NALOGA"

    Private Function mod_master_Get_Description_Osnovno(ByVal in_Index As Integer) As String
        Select Case in_Index
            ' Shared fallback for the description functions below. Example: 7 gives "Nalog 7".
            Case -1 : Return "Bez akcije"
            Case 0 : Return "Poništeno"
            Case Else : Return "Nalog " & in_Index.ToString
        End Select
    End Function

    Public Function mod_master_Get_Description_By_Index_PING_TYPES(ByVal in_Index As Integer) As String
        Return mod_master_Get_Description_Osnovno(in_Index)
    End Function

    Public Function mod_master_Get_Description_By_Index_HELENA_TYPES(ByVal in_Index As Integer) As String
        Return mod_master_Get_Description_Osnovno(in_Index)
    End Function

    Public Function mod_master_Get_Description_By_Index_MESSAGE_TYPES(ByVal in_Index As Integer) As String
        ' Every positive message index shows as "Poruka"; only -1, 0 and negative values reach the
        ' shared fallback.
        If in_Index > 0 Then Return "Poruka"
        Return mod_master_Get_Description_Osnovno(in_Index)
    End Function

    ''' <summary>
    ''' Enum_Info_PLACANJE_UPOZORENJE
    ''' </summary>
    Public Function mod_master_Get_Description_By_Index_DUGOVANJE_TYPES(ByVal in_Index As Integer) As String
        ' Enum cases are checked before Case Else, so a member whose value is -1 or 0 shows its
        ' own text instead of the fallback.
        Select Case in_Index
            Case Enum_Info_PLACANJE_UPOZORENJE.BEZ_IZMJENE : Return "Bez izmjene"
            Case Enum_Info_PLACANJE_UPOZORENJE.PONISTI : Return "Poništeno"
            Case Enum_Info_PLACANJE_UPOZORENJE.OSNOVNA_PORUKA : Return "Osnovna poruka"
            Case Enum_Info_PLACANJE_UPOZORENJE.POPUP_PORUKA : Return "Podsjetnik o plaćanju"
            Case Enum_Info_PLACANJE_UPOZORENJE.OGRANICENI_RAD : Return "Upozorenje - ograničeni rad"
            Case Enum_Info_PLACANJE_UPOZORENJE.OGRANICENO_VRIJEME : Return "Ograničeno vrijeme rada do"
            Case Else : Return mod_master_Get_Description_Osnovno(in_Index)
        End Select
    End Function

    ''' <summary>
    ''' Enum_UPDATE_TYPES
    ''' </summary>
    Public Function mod_master_Get_Description_By_Index_UPDATE_TYPES(ByVal in_Index As Integer) As String
        Select Case in_Index
            Case Enum_UPDATE_TYPES.BEZ_AKCIJE : Return "Bez akcije"
            Case Enum_UPDATE_TYPES.UPDATE_PONISTI : Return "Poništeno"
            Case Enum_UPDATE_TYPES.UPDATE_MANUALNO : Return "Ručno ažuriranje"
            Case Enum_UPDATE_TYPES.UPDATE_PORUKA : Return "Ažuriranje uz poruku"
            Case Enum_UPDATE_TYPES.UPDATE_OBAVEZAN : Return "Obavezno ažuriranje od"
            Case Enum_UPDATE_TYPES.UPDATE_AUTOMATSKI : Return "Automatsko ažuriranje"
            Case Else : Return mod_master_Get_Description_Osnovno(in_Index)
        End Select
    End Function

    ''' <summary>
    ''' Enum_MASTER_LICENCA_ACTION
    ''' </summary>
    Public Function mod_master_Get_Description_By_Index_LICENCA_ACTION_TYPE(ByVal in_Index As Integer) As String
        Select Case in_Index
            ' -1 is checked first, so it always shows "Bez akcije" even if an
            ' Enum_MASTER_LICENCA_ACTION member shares that value.
            Case -1 : Return "Bez akcije"
            Case Enum_MASTER_LICENCA_ACTION.PONISTI_AKCIJU_LICENCE : Return "Poništeno"
            Case Enum_MASTER_LICENCA_ACTION.NEREGISTRIRANO : Return str_NEREGISTRIRANO
            Case Enum_MASTER_LICENCA_ACTION.TRAJNA_LICENCA : Return str_TRAJNO
            Case Enum_MASTER_LICENCA_ACTION.SEZONSKA_LICENCA : Return str_SEZONSKI
            Case Enum_MASTER_LICENCA_ACTION.NAJAM_LICENCA : Return str_NAJAM
            Case Else : Return mod_master_Get_Description_Osnovno(in_Index)
        End Select
    End Function

    ''' <summary>
    ''' Enum_PROGRAM_TYPE
    ''' </summary>
    Public Function mod_master_Get_Description_By_Index_PROGRAM_TYPE(ByVal in_Index As Integer) As String
        Select Case in_Index
            Case Enum_PROGRAM_TYPE.PC : Return str_PC
            Case Enum_PROGRAM_TYPE.TOUCH : Return str_TOUCH
            Case Enum_PROGRAM_TYPE.TOUCH_MENU : Return "TOUCH MENU"
            Case Enum_PROGRAM_TYPE.KNJIGOVODSTVO : Return str_KNJIGOVODSTVO
            ' Unknown program types give "" instead of the shared fallback that the other
            ' description functions use.
            Case Else : Return ""
        End Select
    End Function

#End Region

End Module
