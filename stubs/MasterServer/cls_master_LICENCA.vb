' Stands in for the maker's master / licence web service (SOAP 1.1, POST to v_master_WEB_SERVICE_HOST, operations as
' src/mod_MASTER.vb sends them):
'   RegistracijaLicence  ALWAYS refused: RegError_Enum 2, no activation code, a description made from the request
'   Ping                 a cls_settings_master (JSON) with every order index -1 ("no action"), the licence dates of the
'                        request, the version the version folder serves now and the time of the ping
'   QrCjenikTest / QrCjenikUpdate   QR price list: checks licence id + password against qrcjenik.txt ("id:password"
'                        lines) and stores an uploaded list as cjenik/<id>.json
Imports System.IO
Imports System.Text
Imports System.Text.Json
Imports System.Threading
Imports System.Xml

Public Class cls_master_LICENCA

    Public Const NS As String = "http://master.example/"
    Private Const NS_SOAP As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Shared PingCounter As Integer = 0
    Private Shared ReadOnly Gate As New Object
    ' Croatian letters stay as they are (the program shows the QR price-list answers as they come)
    Private Shared ReadOnly JsonOpt As New JsonSerializerOptions With {.Encoder = Text.Encodings.Web.JavaScriptEncoder.Create(Text.Unicode.UnicodeRanges.All)}

    Public Shared Function Handle(req As cls_http_REQUEST) As cls_http_RESPONSE
        If req.Method <> "POST" Then Return Fault("POST expected")
        Dim doc As New XmlDocument With {.XmlResolver = Nothing}
        Try
            doc.LoadXml(Encoding.UTF8.GetString(req.Body))
        Catch ex As Exception
            Return Fault("request is not XML: " & ex.Message)
        End Try
        Dim nsm As New XmlNamespaceManager(doc.NameTable)
        nsm.AddNamespace("s", NS_SOAP)
        Dim op = TryCast(doc.SelectSingleNode("/s:Envelope/s:Body/*", nsm), XmlElement)
        If op Is Nothing OrElse op.NamespaceURI <> NS Then Return Fault("no operation in the SOAP body")
        Select Case op.LocalName
            Case "RegistracijaLicence" : Return Registracija(op)
            Case "Ping" : Return Ping(op)
            Case "QrCjenikTest" : Return QrCjenik(op, False)
            Case "QrCjenikUpdate" : Return QrCjenik(op, True)
            Case Else : Return Fault("unknown operation " & op.LocalName)
        End Select
    End Function

    Private Shared Function Field(op As XmlElement, name As String) As String
        Dim n = op.GetElementsByTagName(name, NS)
        Return If(n.Count = 0, "", n(0).InnerText)
    End Function

    ''' <summary>Every registration is refused: no licence id, no activation code.</summary>
    Private Shared Function Registracija(op As XmlElement) As cls_http_RESPONSE
        Dim oib = Field(op, "str_CONFIG_CompanyOIB")
        Dim hw = Field(op, "var_MAIN_HW_ID_CALCULATED")
        Dim opis = "Registracija odbijena: ovaj poslužitelj licenci ne izdaje licence (OIB " & oib & ", hardver " & hw &
                   ", program " & Field(op, "var_PROGRAM_VERZIJA_TEXT") & ")."
        Log("RegistracijaLicence OIB=" & oib & " HW=" & hw & " -> refused")
        Return Answer("RegistracijaLicence", {"Licence_ID", "-1", "Distributer_ID", "-1", "Distributer_Name", "", "Distributer_OIB", "",
                                              "ActivationCode", "", "RegError_Enum", "2", "RegError_Description", opis})
    End Function

    ''' <summary>The orders of a ping: none (-1 everywhere); dates and version are reported back.</summary>
    Private Shared Function Ping(op As XmlElement) As cls_http_RESPONSE
        Dim licStart = "0001-01-01T00:00:00", licEnd = licStart, licId = ""
        Try
            Using j = JsonDocument.Parse(Field(op, "PingJson"))
                Dim r = j.RootElement
                Dim v As JsonElement
                If r.TryGetProperty("v_lic_vrijeme_pocetak", v) AndAlso v.ValueKind = JsonValueKind.String Then licStart = v.GetString()
                If r.TryGetProperty("v_lic_vrijeme_kraj", v) AndAlso v.ValueKind = JsonValueKind.String Then licEnd = v.GetString()
                If r.TryGetProperty("v_licence_ID", v) Then licId = v.ToString()
            End Using
        Catch ex As Exception
            Return Fault("PingJson is not JSON: " & ex.Message)
        End Try
        Dim m As New Dictionary(Of String, Object) From {
            {"v_Ping_ID", Interlocked.Increment(PingCounter)},
            {"v_master_Index_PING", -1}, {"v_master_Index_HELENA", -1}, {"v_master_Index_MESSAGE", -1},
            {"v_master_Index_UPDATE", -1}, {"v_master_Index_DUGOVANJE", -1}, {"v_master_Index_LICENCA", -1},
            {"v_master_Var_MESSAGE", ""},
            {"v_master_Var_DATE_UPDATE", "0001-01-01T00:00:00"},
            {"v_master_Var_DATE_LIC_START", licStart}, {"v_master_Var_DATE_LIC_END", licEnd},
            {"v_master_Var_DATE_DUGOVANJE_EXPIRE", "0001-01-01T00:00:00"},
            {"v_master_Var_ACTUAL_VERSION", cls_master_VERZIJA.ActualVersion()},
            {"v_master_Var_CLIENT_PING_TIME", Now.ToString("yyyy-MM-ddTHH:mm:ss")},
            {"v_Add_Error", ""}}
        Log("Ping licence=" & licId & " -> no action")
        Return Answer("Ping", {"PingResult", JsonSerializer.Serialize(m, JsonOpt)})
    End Function

    Private Shared Function QrCjenik(op As XmlElement, upload As Boolean) As cls_http_RESPONSE
        Dim id = Field(op, "Licence_ID").Trim
        Dim ok = False
        Dim accounts = Path.Combine(Settings.Dir, "qrcjenik.txt")
        If IO.File.Exists(accounts) Then
            For Each line In IO.File.ReadAllLines(accounts)
                If line.Trim <> "" AndAlso line.Trim = id & ":" & Field(op, "Lozinka") Then ok = True
            Next
        End If
        Dim name = If(upload, "QrCjenikUpdate", "QrCjenikTest")
        Dim result As String
        If Not ok Then
            result = JsonSerializer.Serialize(New Dictionary(Of String, Object) From {{"ok", False}, {"error", "pogrešan ID licence ili lozinka web cjenika"}}, JsonOpt)
        ElseIf Not upload Then
            result = JsonSerializer.Serialize(New Dictionary(Of String, Object) From {{"ok", True}, {"Licence_ID", id}}, JsonOpt)
        Else
            Dim rows As Integer
            Try
                Using j = JsonDocument.Parse(Field(op, "CjenikJson"))
                    rows = j.RootElement.GetProperty("Cjenik_DTable").GetArrayLength()
                End Using
            Catch ex As Exception
                Return Fault("CjenikJson is not a price list: " & ex.Message)
            End Try
            SyncLock Gate
                Directory.CreateDirectory(Path.Combine(Settings.Dir, "cjenik"))
                IO.File.WriteAllText(Path.Combine(Settings.Dir, "cjenik", id & ".json"), Field(op, "CjenikJson"))
            End SyncLock
            result = JsonSerializer.Serialize(New Dictionary(Of String, Object) From {{"ok", True}, {"Licence_ID", id}, {"Artikala", rows}}, JsonOpt)
        End If
        Log(name & " licence=" & id & " -> " & result)
        Return Answer(name, {name & "Result", result})
    End Function

    ''' <summary>SOAP answer &lt;op&gt;Response with the given child elements (name, value pairs) in the service namespace.</summary>
    Private Shared Function Answer(op As String, nameValue As String()) As cls_http_RESPONSE
        Dim doc As New XmlDocument
        Dim env = doc.AppendChild(doc.CreateElement("soap", "Envelope", NS_SOAP))
        Dim body = env.AppendChild(doc.CreateElement("soap", "Body", NS_SOAP))
        Dim resp = body.AppendChild(doc.CreateElement(op & "Response", NS))
        For i = 0 To nameValue.Length - 2 Step 2
            resp.AppendChild(doc.CreateElement(nameValue(i), NS)).InnerText = nameValue(i + 1)
        Next
        Return cls_http_RESPONSE.Text(200, "<?xml version=""1.0"" encoding=""utf-8""?>" & doc.OuterXml, "text/xml; charset=utf-8")
    End Function

    Private Shared Function Fault(msg As String) As cls_http_RESPONSE
        Log("fault: " & msg)
        Dim x = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & NS_SOAP & """><soap:Body><soap:Fault>" &
                "<faultcode>soap:Client</faultcode><faultstring>" & System.Security.SecurityElement.Escape(msg) & "</faultstring></soap:Fault></soap:Body></soap:Envelope>"
        Return cls_http_RESPONSE.Text(500, x, "text/xml; charset=utf-8")
    End Function

End Class
