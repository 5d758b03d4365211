''' <summary>
''' Jedna verzija iz opisa verzija na web poslužitelju: broj verzije i opis promjena.
''' </summary>
Public Class cls_ser_VERSION_Item
    Public Version As String = ""
    Public Description As String = ""
End Class
