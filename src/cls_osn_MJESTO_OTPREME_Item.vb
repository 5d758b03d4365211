''' <summary>
''' One MJESTO_OTPREME record, made of an ID starting at -1 plus two strings.
''' </summary>
Public Class cls_osn_MJESTO_OTPREME_Item
    Public ID As Int32 = -1
    Public Oznaka As String
    Public Opis As String
End Class
