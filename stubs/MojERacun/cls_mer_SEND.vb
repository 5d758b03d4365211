' Stand-in for the moj-eRačun send service (POST /apis/v2/send): checks the JSON fields, the account and the UBL 2.1
' invoice in "File", stores the invoice under the next ElectronicId and answers with the document's data.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.Json
Imports System.Xml

Public Class cls_mer_SEND

    Private Shared ReadOnly Gate As New Object
    Private Const NS_INV As String = "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2"
    Private Const NS_CAC As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"
    Private Const NS_CBC As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"

    Public Shared Function Handle(req As cls_http_REQUEST) As cls_http_RESPONSE
        If req.Path.TrimEnd("/"c) <> "/apis/v2/send" Then Return Err(404, "unknown address " & req.Path)
        If req.Method <> "POST" Then Return Err(400, "POST expected")

        Dim fields As New Dictionary(Of String, String)
        Try
            Using doc = JsonDocument.Parse(req.Body)
                For Each p In doc.RootElement.EnumerateObject()
                    fields(p.Name) = If(p.Value.ValueKind = JsonValueKind.String, p.Value.GetString(), p.Value.ToString())
                Next
            End Using
        Catch ex As Exception
            Return Err(400, "request body is not JSON: " & ex.Message)
        End Try
        For Each f In {"Username", "Password", "CompanyId", "SoftwareId", "File"}
            If Not fields.ContainsKey(f) OrElse fields(f).Trim = "" Then Return Err(400, "field " & f & " is missing")
        Next
        If Not AccountOk(fields("Username"), fields("Password")) Then Return Err(401, "invalid credentials for " & fields("Username"))

        Dim xml As New XmlDocument
        Try
            xml.LoadXml(fields("File"))
        Catch ex As Exception
            Return Err(400, "File is not well-formed XML: " & ex.Message)
        End Try
        Dim ns As New XmlNamespaceManager(xml.NameTable)
        ns.AddNamespace("i", NS_INV) : ns.AddNamespace("cac", NS_CAC) : ns.AddNamespace("cbc", NS_CBC)
        Dim root = xml.DocumentElement
        If root.LocalName <> "Invoice" OrElse root.NamespaceURI <> NS_INV Then Return Err(400, "File is not a UBL 2.1 Invoice")

        Dim docNr = Text(root, "cbc:ID", ns)
        If docNr = "" Then Return Err(400, "invoice number (cbc:ID) is missing")
        Dim d As Date
        If Not Date.TryParseExact(Text(root, "cbc:IssueDate", ns), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return Err(400, "cbc:IssueDate is not a date (yyyy-MM-dd)")
        Dim supplier = Text(root, "cac:AccountingSupplierParty/cac:Party/cbc:EndpointID", ns)
        If supplier <> fields("CompanyId").Trim Then Return Err(400, "supplier EndpointID " & supplier & " is not CompanyId " & fields("CompanyId"))
        Dim buyer = Text(root, "cac:AccountingCustomerParty/cac:Party/cbc:EndpointID", ns)
        If buyer = "" Then Return Err(400, "customer EndpointID (OIB) is missing")
        Dim buyerName = Text(root, "cac:AccountingCustomerParty/cac:Party/cac:PartyName/cbc:Name", ns)
        Dim lines = root.SelectNodes("cac:InvoiceLine", ns)
        If lines.Count = 0 Then Return Err(400, "the invoice has no lines")

        ' EN 16931 sums (BR-CO-10, BR-CO-13/15, BR-CO-16), to the cent
        Dim lineSum As Decimal = 0
        For Each ln As XmlNode In lines
            lineSum += Amount(ln, "cbc:LineExtensionAmount", ns)
        Next
        Dim t = "cac:LegalMonetaryTotal/cbc:"
        Dim lineExt = Amount(root, t & "LineExtensionAmount", ns), taxExcl = Amount(root, t & "TaxExclusiveAmount", ns)
        Dim taxIncl = Amount(root, t & "TaxInclusiveAmount", ns), allow = Amount(root, t & "AllowanceTotalAmount", ns)
        Dim charge = Amount(root, t & "ChargeTotalAmount", ns), prepaid = Amount(root, t & "PrepaidAmount", ns)
        Dim rounding = Amount(root, t & "PayableRoundingAmount", ns), payable = Amount(root, t & "PayableAmount", ns)
        Dim tax = Amount(root, "cac:TaxTotal/cbc:TaxAmount", ns)
        If Math.Abs(lineSum - lineExt) > 0.01D Then Return Err(400, "sum of line amounts " & lineSum & " is not LineExtensionAmount " & lineExt)
        If Math.Abs(lineExt - allow + charge - taxExcl) > 0.01D Then Return Err(400, "TaxExclusiveAmount " & taxExcl & " is not LineExtensionAmount - allowances + charges")
        If Math.Abs(taxExcl + tax - taxIncl) > 0.01D Then Return Err(400, "TaxInclusiveAmount " & taxIncl & " is not TaxExclusiveAmount + TaxAmount")
        If Math.Abs(taxIncl - prepaid + rounding - payable) > 0.01D Then Return Err(400, "PayableAmount " & payable & " is not TaxInclusiveAmount - PrepaidAmount")

        Dim id As Long
        Dim now = DateTime.Now.ToString("s")
        SyncLock Gate
            Dim index = Path.Combine(Settings.Dir, "invoices.tsv")
            If File.Exists(index) Then
                For Each l In File.ReadAllLines(index)
                    Dim c = l.Split(ControlChars.Tab)
                    If c.Length > 3 AndAlso c(2) = supplier AndAlso c(3) = docNr Then Return Err(400, "invoice " & docNr & " was already sent (document " & c(0) & ")")
                Next
            End If
            Dim counter = Path.Combine(Settings.Dir, "next_id.txt")
            id = If(File.Exists(counter), CLng(File.ReadAllText(counter).Trim), 1000001)
            File.WriteAllText(counter, (id + 1).ToString)
            Dim folder = Path.Combine(Settings.Dir, "invoices")
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, id & ".xml"), fields("File"), New UTF8Encoding(False))
            File.AppendAllText(index, String.Join(ControlChars.Tab, {id.ToString, now, supplier, docNr, buyer, buyerName, payable.ToString(CultureInfo.InvariantCulture), fields("Username"), fields("SoftwareId")}) & vbLf)
        End SyncLock

        Dim o As New Dictionary(Of String, Object) From {
            {"ElectronicId", id}, {"DocumentNr", docNr}, {"DocumentTypeId", 1}, {"DocumentTypeName", "Račun"},
            {"StatusId", 30}, {"StatusName", "Poslan"}, {"RecipientBusinessNumber", buyer}, {"RecipientBusinessUnit", ""},
            {"RecipientBusinessName", buyerName}, {"Created", now}, {"Sent", now}, {"Modified", now}, {"Delivered", Nothing}}
        Return cls_http_RESPONSE.Json(200, JsonSerializer.Serialize(o))
    End Function

    Private Shared Function Err(status As Integer, message As String) As cls_http_RESPONSE
        Return cls_http_RESPONSE.Json(status, JsonSerializer.Serialize(New Dictionary(Of String, String) From {{"Error", message}}))
    End Function

    ''' <summary>accounts.txt in the data folder: one "username:password" a line.</summary>
    Private Shared Function AccountOk(user As String, pwd As String) As Boolean
        Dim file = Path.Combine(Settings.Dir, "accounts.txt")
        If Not IO.File.Exists(file) Then Return False
        For Each l In IO.File.ReadAllLines(file)
            Dim k = l.IndexOf(":"c)
            If k > 0 AndAlso l.Substring(0, k) = user AndAlso l.Substring(k + 1) = pwd Then Return True
        Next
        Return False
    End Function

    Private Shared Function Text(n As XmlNode, xpath As String, ns As XmlNamespaceManager) As String
        Dim x = n.SelectSingleNode(xpath, ns)
        Return If(x Is Nothing, "", x.InnerText.Trim)
    End Function

    Private Shared Function Amount(n As XmlNode, xpath As String, ns As XmlNamespaceManager) As Decimal
        Dim v As Decimal
        Decimal.TryParse(Text(n, xpath, ns), NumberStyles.Number, CultureInfo.InvariantCulture, v)
        Return v
    End Function

End Class
