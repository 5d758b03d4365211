' Stand-in for the moj-eRačun e-invoice intermediary (send service /apis/v2/send of www.moj-eracun.hr and of its demo
' host demo.moj-eracun.hr). An HTTP/1.1 server on 127.0.0.1:Port that the program reaches as its HTTP proxy (http_proxy
' setting of this machine): a request for http://demo.moj-eracun.hr/... is answered here (cls_mer_SEND); a CONNECT to
' one of the TLS hosts (the program's production address is https) is answered over TLS with the stand-in's own
' certificate for that host (made and made trusted by ./start); requests for other hosts (a CONNECT too, as a tunnel)
' go to the upstream proxy named in the settings, if any, else get 502 (a CONNECT 403).
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Public Module mod_MOJERACUN_MAIN

    Public Settings As New cls_mer_SETTINGS

    Public Sub Main(args As String())
        Dim file = If(args.Length > 0, args(0), Path.Combine(AppContext.BaseDirectory, "MojERacun.settings"))
        If IO.File.Exists(file) Then Settings.Load(file)
        Directory.CreateDirectory(Settings.Dir)
        Dim listener As New TcpListener(IPAddress.Loopback, Settings.Port)
        listener.Start()
        Console.WriteLine("moj-eRačun stand-in on 127.0.0.1:" & Settings.Port & " as " & Settings.Host & ", data in " & Settings.Dir)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Try
            Using client
                Dim stream = client.GetStream()
                stream.ReadTimeout = 30000
                Dim req = cls_http_REQUEST.Read(stream)
                If req Is Nothing Then Return
                Dim resp As cls_http_RESPONSE
                If req.Method = "CONNECT" AndAlso Settings.TlsHosts.Contains(req.HostName) AndAlso Settings.TlsPfx <> "" Then
                    ServeTls(req.HostName, stream)
                    Return
                ElseIf req.Method = "CONNECT" AndAlso Settings.UpstreamProxy = "" Then
                    resp = cls_http_RESPONSE.Json(403, "{""Error"":""HTTPS to " & req.HostName & " is not served by this stand-in""}")
                ElseIf String.Equals(req.HostName, Settings.Host, StringComparison.OrdinalIgnoreCase) OrElse req.HostName = "127.0.0.1" OrElse req.HostName = "localhost" Then
                    resp = cls_mer_SEND.Handle(req)
                ElseIf Settings.UpstreamProxy <> "" Then
                    Forward(req, stream)
                    Return
                Else
                    resp = cls_http_RESPONSE.Json(502, "{""Error"":""host " & req.HostName & " is not served by this stand-in""}")
                End If
                resp.Write(stream)
                Console.WriteLine(Now.ToString("s") & " " & req.Method & " " & req.Target & " -> " & resp.Status)
            End Using
        Catch ex As Exception
            Console.WriteLine(Now.ToString("s") & " error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>A CONNECT tunnel to a TLS host: the tunnel is granted and its request answered over TLS.</summary>
    Private Sub ServeTls(host As String, stream As NetworkStream)
        Dim ok = Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
        stream.Write(ok, 0, ok.Length)
        Using tls As New SslStream(stream, False)
            tls.AuthenticateAsServer(X509CertificateLoader.LoadPkcs12FromFile(Settings.TlsPfx, ""), False, False)
            Dim req = cls_http_REQUEST.Read(tls)
            If req Is Nothing Then Return
            Dim resp = cls_mer_SEND.Handle(req)
            resp.Write(tls)
            Console.WriteLine(Now.ToString("s") & " " & req.Method & " https://" & host & req.Target & " -> " & resp.Status)
        End Using
    End Sub

    ''' <summary>Hands a request for another host to the upstream proxy and copies its answer back (a CONNECT tunnel both ways).</summary>
    Private Sub Forward(req As cls_http_REQUEST, stream As NetworkStream)
        Dim hp = Settings.UpstreamProxy.Split(":"c)
        Using up As New TcpClient(hp(0), CInt(hp(1)))
            Dim us = up.GetStream()
            Dim head As New StringBuilder
            head.Append(req.Method & " " & req.Target & " " & req.Version & vbCrLf)
            For Each h In req.HeaderLines
                If Not h.StartsWith("Connection:", StringComparison.OrdinalIgnoreCase) AndAlso Not h.StartsWith("Proxy-Connection:", StringComparison.OrdinalIgnoreCase) Then head.Append(h & vbCrLf)
            Next
            head.Append("Connection: close" & vbCrLf & vbCrLf)
            Dim hb = Encoding.ASCII.GetBytes(head.ToString)
            us.Write(hb, 0, hb.Length)
            us.Write(req.Body, 0, req.Body.Length)
            If req.Method = "CONNECT" Then stream.CopyToAsync(us)
            us.CopyTo(stream)
        End Using
    End Sub

End Module

''' <summary>Settings: Key=Value lines (written by ./start).</summary>
Public Class cls_mer_SETTINGS
    Public Port As Integer = 8089
    Public Host As String = "demo.moj-eracun.hr"
    Public Dir As String = "mojeracun"
    Public UpstreamProxy As String = ""
    ''' <summary>Hosts served over TLS through CONNECT, with the certificate (PKCS#12, no password) made for them.</summary>
    Public TlsHosts As New List(Of String)
    Public TlsPfx As String = ""

    Public Sub Load(file As String)
        For Each line In IO.File.ReadAllLines(file)
            Dim k = line.IndexOf("="c)
            If k <= 0 Then Continue For
            Dim v = line.Substring(k + 1).Trim
            Select Case line.Substring(0, k).Trim
                Case "Port" : Port = CInt(v)
                Case "Host" : Host = v
                Case "Dir" : Dir = v
                Case "UpstreamProxy" : UpstreamProxy = v
                Case "TlsHosts" : TlsHosts = v.ToLowerInvariant.Split(","c, StringSplitOptions.RemoveEmptyEntries).ToList
                Case "TlsPfx" : TlsPfx = v
            End Select
        Next
    End Sub
End Class

''' <summary>One HTTP/1.1 request: request line, headers, body (Content-Length).</summary>
Public Class cls_http_REQUEST
    Public Method As String = ""
    Public Target As String = ""
    Public Version As String = "HTTP/1.1"
    Public Path As String = ""
    Public HostName As String = ""
    Public HeaderLines As New List(Of String)
    Public Body As Byte() = {}

    Public Function Header(name As String) As String
        For Each h In HeaderLines
            Dim k = h.IndexOf(":"c)
            If k > 0 AndAlso String.Equals(h.Substring(0, k).Trim, name, StringComparison.OrdinalIgnoreCase) Then Return h.Substring(k + 1).Trim
        Next
        Return ""
    End Function

    Public Shared Function Read(s As Stream) As cls_http_REQUEST
        Dim first = ReadLine(s)
        If String.IsNullOrEmpty(first) Then Return Nothing
        Dim r As New cls_http_REQUEST
        Dim parts = first.Split(" "c)
        If parts.Length < 3 Then Return Nothing
        r.Method = parts(0).ToUpperInvariant : r.Target = parts(1) : r.Version = parts(2)
        Do
            Dim l = ReadLine(s)
            If l Is Nothing OrElse l = "" Then Exit Do
            r.HeaderLines.Add(l)
        Loop
        ' absolute target (proxy request) or origin form with a Host header
        Dim hostPart As String
        If r.Target.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
            Dim u As New Uri(r.Target)
            hostPart = u.Host : r.Path = u.AbsolutePath
        ElseIf r.Method = "CONNECT" Then
            hostPart = r.Target.Split(":"c)(0) : r.Path = ""
        Else
            hostPart = r.Header("Host").Split(":"c)(0) : r.Path = r.Target.Split("?"c)(0)
        End If
        r.HostName = hostPart.ToLowerInvariant
        Dim len As Integer = 0
        Integer.TryParse(r.Header("Content-Length"), len)
        If len > 0 Then
            Dim buf(len - 1) As Byte
            Dim got = 0
            While got < len
                Dim n = s.Read(buf, got, len - got)
                If n <= 0 Then Exit While
                got += n
            End While
            r.Body = buf
        End If
        Return r
    End Function

    Private Shared Function ReadLine(s As Stream) As String
        Dim sb As New StringBuilder
        Do
            Dim b = s.ReadByte()
            If b < 0 Then Return If(sb.Length = 0, Nothing, sb.ToString)
            If b = 10 Then Return sb.ToString.TrimEnd(ChrW(13))
            sb.Append(ChrW(b))
        Loop
    End Function
End Class

Public Class cls_http_RESPONSE
    Public Status As Integer
    Public Body As String

    Public Shared Function Json(status As Integer, body As String) As cls_http_RESPONSE
        Return New cls_http_RESPONSE With {.Status = status, .Body = body}
    End Function

    Public Sub Write(s As Stream)
        Dim b = Encoding.UTF8.GetBytes(Body)
        Dim reason = If(Status = 200, "OK", If(Status = 400, "Bad Request", If(Status = 401, "Unauthorized", If(Status = 404, "Not Found", "Error"))))
        Dim head = "HTTP/1.1 " & Status & " " & reason & vbCrLf & "Content-Type: application/json; charset=utf-8" & vbCrLf &
                   "Content-Length: " & b.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
        Dim hb = Encoding.ASCII.GetBytes(head)
        s.Write(hb, 0, hb.Length)
        s.Write(b, 0, b.Length)
        s.Flush()
    End Sub
End Class
