' Stand-in for the tax authority's fiscalisation web service (CIS, Porezna uprava): the service's start. Reads its
' settings (the file named on the command line, written by ./start), listens on http://127.0.0.1:Port/ and answers
' each SOAP POST from the request (cls_fis_PROVJERA): the echo for an echo, a JIR for a good receipt or tip, the
' error XML (tns:SifraGreske / tns:PorukaGreske) for a bad one. Accepted receipts are kept in StoreFile, so the
' same receipt sent again (e.g. later delivery) gets the same JIR; every request is logged to LogFile.
Imports System.IO
Imports System.Net
Imports System.Text

Public Module mod_FISKALIZACIJA_MAIN

    Public Settings As New cls_fis_SETTINGS
    Private ReadOnly StoreLock As New Object

    Public Sub Main(args As String())
        If args.Length > 0 AndAlso File.Exists(args(0)) Then Settings.Load(args(0))
        cls_fis_PROVJERA.Store_Load(Settings.StoreFile)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & Settings.Port & "/")
        listener.Start()
        Console.WriteLine("Fiscalisation stand-in listening on http://127.0.0.1:" & Settings.Port & "/FiskalizacijaService")
        Do
            Dim ctx = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(ctx))
        Loop
    End Sub

    Private Sub Serve(ctx As HttpListenerContext)
        Dim answer As String
        Dim status As Integer = 200
        Dim summary As String
        Try
            If ctx.Request.HttpMethod <> "POST" Then
                status = 405
                answer = "" : summary = ctx.Request.HttpMethod & " refused"
            Else
                Dim body As String
                Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    body = r.ReadToEnd()
                End Using
                Dim p As New cls_fis_PROVJERA(Settings)
                SyncLock StoreLock
                    answer = p.Odgovor(body)
                End SyncLock
                summary = p.Sazetak
            End If
        Catch ex As Exception
            status = 500
            answer = cls_fis_PROVJERA.Soap_Fault(ex.Message)
            summary = "fault: " & ex.Message
        End Try
        Dim bytes = Encoding.UTF8.GetBytes(answer)
        ctx.Response.StatusCode = status
        ctx.Response.KeepAlive = False
        ctx.Response.ContentType = "text/xml; charset=utf-8"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.OutputStream.Close()
        SyncLock StoreLock
            File.AppendAllText(Settings.LogFile, Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & summary & Environment.NewLine)
        End SyncLock
    End Sub

End Module

''' <summary>The stand-in's settings: Key=Value lines.</summary>
Public Class cls_fis_SETTINGS
    Public Port As Integer = 8449
    ''' <summary>Certificate (.cer/.pem) of the CA that must have issued the signing certificate; "" = any issuer.</summary>
    Public CaCert As String = ""
    ''' <summary>When set, the ZKI of each request is worked out again with this PFX and compared.</summary>
    Public ZkiPfx As String = ""
    Public ZkiPassword As String = ""
    Public StoreFile As String = "fiskalizacija-racuni.txt"
    Public LogFile As String = "fiskalizacija.log"

    Public Sub Load(file As String)
        For Each line In IO.File.ReadAllLines(file)
            Dim k = line.IndexOf("="c)
            If k <= 0 Then Continue For
            Dim v = line.Substring(k + 1)
            Select Case line.Substring(0, k).Trim()
                Case "Port" : Port = CInt(v)
                Case "CaCert" : CaCert = v
                Case "ZkiPfx" : ZkiPfx = v
                Case "ZkiPassword" : ZkiPassword = v
                Case "StoreFile" : StoreFile = v
                Case "LogFile" : LogFile = v
            End Select
        Next
    End Sub
End Class
