''' <summary>
''' Holds one activity record (timestamp, Korisnik, name, description) in public fields.
''' </summary>
Public Class cls_ser_POVIJEST_AKTIVNOSTI_Item
    Public CurrentTime As DateTime
    Public Korisnik As String
    Public Activity_Name As String
    Public Activity_Description As String
End Class
