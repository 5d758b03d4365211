''' <summary>
''' Paralelni (LPT) POS printer. Port "LPTn" se otvara kao datoteka: na Linuxu uređaj /dev/lp(n-1)
''' ako postoji, inače datoteka (ili imenovana cijev) "LPTn" u mapi programa. Tekst se šalje u kodnoj
''' stranici 852, kao i na serijski printer.
''' </summary>
Public Class cls_print_LPT_API

    Private p_PortName As String
    Private p_Stream As System.IO.FileStream
    Private p_Encoding As System.Text.Encoding

    Public Sub New(ByVal inPortName As String)
        p_PortName = inPortName
        p_Encoding = System.Text.Encoding.GetEncoding(852)
    End Sub

    Private Function Get_PortPath() As String
        Dim nr As Integer
        If p_PortName.ToUpper.StartsWith("LPT") AndAlso Integer.TryParse(p_PortName.Substring(3), nr) AndAlso nr > 0 Then
            Dim devPath As String = "/dev/lp" & (nr - 1).ToString
            If System.IO.Path.DirectorySeparatorChar = "/"c AndAlso System.IO.File.Exists(devPath) Then Return devPath
        End If
        Return System.IO.Path.Combine(app_directory, p_PortName)
    End Function

    Public Sub Open()
        p_Stream = New System.IO.FileStream(Get_PortPath(), System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write, System.IO.FileShare.ReadWrite)
        ' Na obicnu datoteku se ispis dodaje na kraj; uredjaj i cijev se ne mogu pozicionirati.
        If p_Stream.CanSeek Then p_Stream.Seek(0, System.IO.SeekOrigin.End)
    End Sub

    Public Sub Write(ByVal inText As String)
        If p_Stream Is Nothing OrElse inText Is Nothing OrElse inText.Length = 0 Then Return
        Dim buf As Byte() = p_Encoding.GetBytes(inText)
        p_Stream.Write(buf, 0, buf.Length)
    End Sub

    Public Sub Close()
        If p_Stream Is Nothing Then Return
        p_Stream.Flush()
        p_Stream.Close()
        p_Stream = Nothing
    End Sub

End Class
