' Stands in for the maker's master / licence server and for the version (update) server. A plain HTTP/1.1 server on
' 127.0.0.1:Port that the program reaches as its HTTP proxy (http_proxy setting of this machine, which Mono's web
' classes honour): requests for the master host (v_master_WEB_SERVICE_HOST in src/mod_MASTER.vb) are answered by
' cls_master_LICENCA (always refuses registration, pings get "no action"), requests for the version host
' (src/mod_UPDATE.vb) by cls_master_VERZIJA (files of a folder); other hosts go to the upstream proxy named in the
' settings (e.g. the moj-eRačun stand-in), else get 502. The version host is reached over HTTPS: its CONNECT is answered
' here, and the tunnel ends in TLS with the test certificate ./start makes for that host (logged as https://...). Every
' request is logged.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Public Module mod_MASTERSERVER_MAIN

    Public Settings As New cls_master_SETTINGS
    Private ReadOnly LogGate As New Object
    Private Const VIA As String = "1.1 bposm-masterserver"

    Public Sub Main(args As String())
        Dim file = If(args.Length > 0, args(0), Path.Combine(AppContext.BaseDirectory, "MasterServer.settings"))
        If IO.File.Exists(file) Then Settings.Load(file)
        Directory.CreateDirectory(Settings.Dir)
        Directory.CreateDirectory(Settings.VersionDir)
        Dim listener As New TcpListener(IPAddress.Loopback, Settings.Port)
        listener.Start()
        ' ./start waits for this file: it shows that this process (and not another one) has the port
        IO.File.WriteAllText(Path.Combine(Settings.Dir, "server.ready"), Environment.ProcessId.ToString)
        Console.WriteLine("master/version stand-in on 127.0.0.1:" & Settings.Port & " as " & Settings.MasterHost & " and " &
                          Settings.VersionHost & ", data in " & Settings.Dir & ", versions from " & Settings.VersionDir)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Try
            Using client
                Dim stream As Stream = client.GetStream()
                stream.ReadTimeout = 30000
                Dim req = cls_http_REQUEST.Read(stream)
                If req Is Nothing Then Return
                If req.Method = "CONNECT" AndAlso req.HostName = Settings.VersionHost Then
                    Dim ok = Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                    stream.Write(ok, 0, ok.Length)
                    Dim tls As New SslStream(stream)
                    tls.AuthenticateAsServer(X509Certificate2.CreateFromPemFile(Settings.VersionCert, Settings.VersionKey))
                    stream = tls
                    req = cls_http_REQUEST.Read(stream)
                    If req Is Nothing Then Return
                    req.Target = "https://" & req.HostName & req.Target
                End If
                Dim resp As cls_http_RESPONSE
                If req.Method = "CONNECT" Then
                    resp = cls_http_RESPONSE.Text(403, "HTTPS is served by this stand-in for the version host alone")
                ElseIf req.HostName = Settings.MasterHost Then
                    resp = cls_master_LICENCA.Handle(req)
                ElseIf req.HostName = Settings.VersionHost Then
                    resp = cls_master_VERZIJA.Handle(req)
                ElseIf Settings.UpstreamProxy <> "" AndAlso Not req.Header("Via").Contains(VIA) Then
                    Forward(req, stream)
                    Log(req.Method & " " & req.Target & " -> upstream " & Settings.UpstreamProxy)
                    Return
                Else
                    resp = cls_http_RESPONSE.Text(502, "host " & req.HostName & " is not served by this stand-in")
                End If
                resp.Write(stream, req.Method = "HEAD")
                Log(req.Method & " " & req.Target & " -> " & resp.Status)
            End Using
        Catch ex As Exception
            Log("error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>Hands a request for another host to the upstream proxy and copies its answer back.</summary>
    Private Sub Forward(req As cls_http_REQUEST, stream As Stream)
        Dim hp = Settings.UpstreamProxy.Split(":"c)
        Using up As New TcpClient(hp(0), CInt(hp(1)))
            Dim us = up.GetStream()
            Dim head As New StringBuilder
            head.Append(req.Method & " " & req.Target & " " & req.Version & vbCrLf)
            For Each h In req.HeaderLines
                If Not h.StartsWith("Connection:", StringComparison.OrdinalIgnoreCase) AndAlso Not h.StartsWith("Proxy-Connection:", StringComparison.OrdinalIgnoreCase) Then head.Append(h & vbCrLf)
            Next
            head.Append("Via: " & VIA & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            Dim hb = Encoding.ASCII.GetBytes(head.ToString)
            us.Write(hb, 0, hb.Length)
            us.Write(req.Body, 0, req.Body.Length)
            us.CopyTo(stream)
        End Using
    End Sub

    Public Sub Log(line As String)
        SyncLock LogGate
            Dim s = Now.ToString("s") & " " & line
            Console.WriteLine(s)
            Try
                File.AppendAllText(Path.Combine(Settings.Dir, "requests.log"), s & vbLf)
            Catch
            End Try
        End SyncLock
    End Sub

End Module

''' <summary>Settings: Key=Value lines (written by ./start).</summary>
Public Class cls_master_SETTINGS
    Public Port As Integer = 8091
    Public MasterHost As String = "master.example"
    Public VersionHost As String = "version.example"
    Public Dir As String = "masterserver"
    Public VersionDir As String = "masterserver/version"
    Public VersionReadme As String = "bpos_version_MAL_readme.txt"
    Public UpstreamProxy As String = ""
    Public VersionCert As String = ""
    Public VersionKey As String = ""

    Public Sub Load(file As String)
        For Each line In IO.File.ReadAllLines(file)
            Dim k = line.IndexOf("="c)
            If k <= 0 Then Continue For
            Dim v = line.Substring(k + 1).Trim
            Select Case line.Substring(0, k).Trim
                Case "Port" : Port = CInt(v)
                Case "MasterHost" : MasterHost = v.ToLowerInvariant
                Case "VersionHost" : VersionHost = v.ToLowerInvariant
                Case "Dir" : Dir = v
                Case "VersionDir" : VersionDir = v
                Case "VersionReadme" : VersionReadme = v
                Case "UpstreamProxy" : UpstreamProxy = v
                Case "VersionCert" : VersionCert = v
                Case "VersionKey" : VersionKey = v
            End Select
        Next
    End Sub
End Class

''' <summary>One HTTP/1.x request: request line (absolute form from a proxy client, or origin form with Host), headers, body.</summary>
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
        Dim hostPart As String
        If r.Target.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
            Dim u As New Uri(r.Target)
            hostPart = u.Host : r.Path = Uri.UnescapeDataString(u.AbsolutePath)
        ElseIf r.Method = "CONNECT" Then
            hostPart = r.Target.Split(":"c)(0) : r.Path = ""
        Else
            hostPart = r.Header("Host").Split(":"c)(0) : r.Path = Uri.UnescapeDataString(r.Target.Split("?"c)(0))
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
    Public ContentType As String = "text/plain; charset=utf-8"
    Public Body As Byte() = {}

    Public Shared Function Text(status As Integer, body As String, Optional contentType As String = "text/plain; charset=utf-8") As cls_http_RESPONSE
        Return New cls_http_RESPONSE With {.Status = status, .Body = Encoding.UTF8.GetBytes(body), .ContentType = contentType}
    End Function

    Public Sub Write(s As Stream, headOnly As Boolean)
        Dim reason = If(Status = 200, "OK", If(Status = 400, "Bad Request", If(Status = 404, "Not Found", If(Status = 500, "Internal Server Error", "Error"))))
        Dim head = "HTTP/1.1 " & Status & " " & reason & vbCrLf & "Content-Type: " & ContentType & vbCrLf &
                   "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
        Dim hb = Encoding.ASCII.GetBytes(head)
        s.Write(hb, 0, hb.Length)
        If Not headOnly Then s.Write(Body, 0, Body.Length)
        s.Flush()
    End Sub
End Class
