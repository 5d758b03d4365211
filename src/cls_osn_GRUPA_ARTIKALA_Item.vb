''' <summary>
''' One GRUPA_ARTIKALA record, where ID defaults to 0 and ShowIndex starts at -1.
''' </summary>
Public Class cls_osn_GRUPA_ARTIKALA_Item

    Public ID As Int32
    Public Naziv As String
    Public ShowIndex As Integer = -1

End Class
