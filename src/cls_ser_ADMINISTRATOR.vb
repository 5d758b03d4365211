''' <summary>
''' Plain administrator record; ID starts at -1 and strings start empty.
''' </summary>
Public Class cls_ser_ADMINISTRATOR
    Public ID As Integer = -1
    Public Name As String = ""
    Public Password As String = ""
    Public RFID As String = ""
End Class
