' Stand-in for an SMTP server (the program's cls_ser_EMAIL sends through System.Net.Mail.SmtpClient). Listens on
' 127.0.0.1:Port, speaks plain SMTP (EHLO/HELO, AUTH PLAIN and LOGIN, MAIL, RCPT, DATA, RSET, NOOP, QUIT; no
' STARTTLS, so the sender's SSL setting must be off) and writes each received message, as sent (attachments
' included), to <Dir>/<time>-<n>.eml with the envelope in X-StandIn-* header lines at the top. With User set, AUTH
' is required and must match User/Password (else 535).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Main reads the key=value settings and then accepts connections forever, giving each one to Serve
''' on its own background thread. Serve keeps per-connection state (whether AUTH passed, the sender,
''' the recipients) and answers one command line at a time. It reads through ReadRawLine byte by
''' byte, so DATA keeps the message's bytes as sent. Save names each file with a counter shared by
''' all threads.
''' </summary>
Public Module mod_SMTP_MAIN

    Public Port As Integer = 2525
    Public Dir As String = "mail"
    Public User As String = ""
    Public Password As String = ""
    Private Counter As Integer

    Public Sub Main(args As String())
        Dim file = If(args.Length > 0, args(0), Path.Combine(AppContext.BaseDirectory, "SmtpServer.settings"))
        If IO.File.Exists(file) Then
            For Each line In IO.File.ReadAllLines(file)
                Dim k = line.IndexOf("="c)
                If k <= 0 Then Continue For
                Dim v = line.Substring(k + 1).Trim
                Select Case line.Substring(0, k).Trim
                    Case "Port" : Port = CInt(v)
                    Case "Dir" : Dir = v
                    Case "User" : User = v
                    Case "Password" : Password = v
                End Select
            Next
        End If
        Directory.CreateDirectory(Dir)
        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Console.WriteLine("SMTP stand-in on 127.0.0.1:" & Port & ", mail to " & Dir)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Try
            Using client
                Dim s = client.GetStream()
                s.ReadTimeout = 60000
                Dim w As New StreamWriter(s, New UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True}
                Dim authed As Boolean = (User = "")
                Dim from As String = Nothing
                Dim rcpt As New List(Of String)
                w.WriteLine("220 localhost SMTP stand-in ready")
                Do
                    Dim line = ReadLine(s)
                    If line Is Nothing Then Exit Do
                    Dim cmd = line.Split(" "c)(0).ToUpperInvariant
                    Select Case cmd
                        Case "EHLO"
                            w.WriteLine("250-localhost")
                            w.WriteLine("250-AUTH PLAIN LOGIN")
                            w.WriteLine("250 8BITMIME")
                        Case "HELO"
                            w.WriteLine("250 localhost")
                        Case "AUTH"
                            authed = Authenticate(line, s, w)
                            w.WriteLine(If(authed, "235 2.7.0 Authentication successful", "535 5.7.8 Authentication credentials invalid"))
                        Case "MAIL"
                            If Not authed Then
                                w.WriteLine("530 5.7.0 Authentication required")
                            Else
                                from = Address(line) : rcpt.Clear()
                                w.WriteLine("250 OK")
                            End If
                        Case "RCPT"
                            If from Is Nothing Then
                                w.WriteLine("503 MAIL first")
                            Else
                                ' Any recipient is accepted with 250, where a real SMTP server may
                                ' refuse unknown or relayed addresses with a 5xx reply.
                                rcpt.Add(Address(line))
                                w.WriteLine("250 OK")
                            End If
                        Case "DATA"
                            If rcpt.Count = 0 Then
                                w.WriteLine("503 RCPT first")
                            Else
                                w.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                                Dim file = Save(from, rcpt, ReadData(s))
                                w.WriteLine("250 OK queued as " & Path.GetFileName(file))
                                from = Nothing : rcpt.Clear()
                            End If
                        Case "RSET"
                            from = Nothing : rcpt.Clear()
                            w.WriteLine("250 OK")
                        Case "NOOP"
                            w.WriteLine("250 OK")
                        Case "QUIT"
                            w.WriteLine("221 Bye")
                            Exit Do
                        Case Else
                            w.WriteLine("502 Command not implemented")
                    End Select
                Loop
            End Using
        Catch ex As Exception
            Console.WriteLine(Now.ToString("s") & " error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>AUTH PLAIN [initial] or AUTH LOGIN, checked against User/Password when User is set.</summary>
    Private Function Authenticate(line As String, s As Stream, w As StreamWriter) As Boolean
        Dim p = line.Split(" "c)
        If p.Length < 2 Then Return False
        Dim u As String, pw As String
        Select Case p(1).ToUpperInvariant
            Case "PLAIN"
                Dim data As String
                If p.Length > 2 Then
                    data = p(2)
                Else
                    w.WriteLine("334 ")
                    data = ReadLine(s)
                End If
                ' Text that is not valid base64 throws here, which ends the session without a
                ' reply through the catch in Serve. A real server answers 501 and keeps the
                ' connection; the same holds for a client sending "*" to cancel AUTH.
                Dim parts = Encoding.UTF8.GetString(Convert.FromBase64String(data)).Split(ChrW(0))
                If parts.Length < 3 Then Return False
                u = parts(1) : pw = parts(2)
            Case "LOGIN"
                If p.Length > 2 Then
                    u = Encoding.UTF8.GetString(Convert.FromBase64String(p(2)))
                Else
                    w.WriteLine("334 " & Convert.ToBase64String(Encoding.ASCII.GetBytes("Username:")))
                    u = Encoding.UTF8.GetString(Convert.FromBase64String(ReadLine(s)))
                End If
                w.WriteLine("334 " & Convert.ToBase64String(Encoding.ASCII.GetBytes("Password:")))
                pw = Encoding.UTF8.GetString(Convert.FromBase64String(ReadLine(s)))
            Case Else
                Return False
        End Select
        ' With User empty, any name and password pass, where a real server checks them.
        Return User = "" OrElse (u = User AndAlso pw = Password)
    End Function

    Private Function Address(line As String) As String
        Dim a = line.IndexOf("<"c), b = line.IndexOf(">"c)
        Return If(a >= 0 AndAlso b > a, line.Substring(a + 1, b - a - 1), line.Substring(line.IndexOf(":"c) + 1).Trim)
    End Function

    ''' <summary>Message lines up to the lone ".", with dot-stuffing undone; bytes kept as sent.</summary>
    Private Function ReadData(s As Stream) As Byte()
        Dim ms As New MemoryStream
        Do
            Dim raw = ReadRawLine(s)
            If raw Is Nothing Then Exit Do
            If raw.Length = 1 AndAlso raw(0) = AscW("."c) Then Exit Do
            Dim start = If(raw.Length > 0 AndAlso raw(0) = AscW("."c), 1, 0)
            ms.Write(raw, start, raw.Length - start)
            ms.Write({13, 10}, 0, 2)
        Loop
        Return ms.ToArray()
    End Function

    Private Function Save(from As String, rcpt As List(Of String), data As Byte()) As String
        Dim n = Interlocked.Increment(Counter)
        Dim file = Path.Combine(Dir, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & n & ".eml")
        Using f As New FileStream(file, FileMode.CreateNew)
            Dim head = Encoding.UTF8.GetBytes("X-StandIn-Mail-From: " & from & vbCrLf & "X-StandIn-Rcpt-To: " & String.Join(", ", rcpt) & vbCrLf)
            f.Write(head, 0, head.Length)
            f.Write(data, 0, data.Length)
        End Using
        Console.WriteLine(Now.ToString("s") & " mail from " & from & " to " & String.Join(", ", rcpt) & " -> " & file)
        Return file
    End Function

    Private Function ReadLine(s As Stream) As String
        Dim b = ReadRawLine(s)
        Return If(b Is Nothing, Nothing, Encoding.UTF8.GetString(b))
    End Function

    ''' <summary>One line without its CR LF, or Nothing at end of stream.</summary>
    Private Function ReadRawLine(s As Stream) As Byte()
        Dim ms As New MemoryStream
        Do
            Dim b = s.ReadByte()
            If b < 0 Then Return If(ms.Length = 0, Nothing, ms.ToArray())
            If b = 10 Then
                Dim a = ms.ToArray()
                If a.Length > 0 AndAlso a(a.Length - 1) = 13 Then Array.Resize(a, a.Length - 1)
                Return a
            End If
            ms.WriteByte(CByte(b))
        Loop
    End Function

End Module
