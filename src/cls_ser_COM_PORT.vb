''' <summary>
''' Serijski port displaya za kupca. Na Linuxu (Mono) virtualni serijski port (pty) nema modemskih linija,
''' pa ga SerialPort.Open ne otvara (postavlja DTR/RTS); takav uređaj piše se kao datoteka istog imena,
''' kao što vaga čita svoj (frm_Djelatnik_VAGA). Pravi serijski port radi kao i prije.
''' </summary>
Public Class cls_ser_COM_PORT
    Inherits System.IO.Ports.SerialPort

    Private FileObj As System.IO.FileStream

    Public Shadows Sub Open()
        Try
            MyBase.Open()
        Catch ex As Exception
            If System.IO.Path.DirectorySeparatorChar <> "/"c OrElse Not System.IO.File.Exists(PortName) Then Throw
            FileObj = New System.IO.FileStream(PortName, System.IO.FileMode.Open, System.IO.FileAccess.Write, System.IO.FileShare.ReadWrite)
        End Try
    End Sub

    Public Shadows ReadOnly Property IsOpen As Boolean
        Get
            Return FileObj IsNot Nothing OrElse MyBase.IsOpen
        End Get
    End Property

    Public Shadows Sub Write(ByVal text As String)
        If FileObj Is Nothing Then
            MyBase.Write(text)
        Else
            Dim b As Byte() = Encoding.GetBytes(text)
            FileObj.Write(b, 0, b.Length)
            FileObj.Flush()
        End If
    End Sub

    Public Shadows Sub Close()
        If FileObj Is Nothing Then
            MyBase.Close()
        Else
            FileObj.Dispose()
            FileObj = Nothing
        End If
    End Sub

End Class
