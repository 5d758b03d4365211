''' <summary>
''' Echo poruka servisa fiskalizacije: EchoMessage se salje, EchoResponse je tekst koji je servis vratio.
''' </summary>
Public Class cls_fis_ECHO
    Public EchoMessage As String = ""
    Public EchoResponse As String = ""
End Class
