' Stand-in for the program's serial/parallel devices: the device end of a virtual port (a pty made by socat, or a
' named pipe for an LPT port; see ./start). Modes:
'   scale <device> <weight file>  - scale: each command it receives (a line, or bytes followed by a pause) is
'                                   answered with the first line of the weight file + CR LF; no file, no answer
'   log <device> <output file>    - customer display or POS printer: every byte received is appended to the
'                                   output file as received (control codes included); a pipe is reopened after
'                                   each writer closes it
Imports System.IO
Imports System.Text
Imports System.Threading

Public Module mod_DEVICES_MAIN

    Public Sub Main(args As String())
        If args.Length < 3 Then
            Console.WriteLine("usage: Devices scale <device> <weight file> | log <device> <output file>")
            Environment.Exit(2)
        End If
        Select Case args(0)
            Case "scale" : RunScale(args(1), args(2))
            Case "log" : RunLog(args(1), args(2))
        End Select
    End Sub

    Private Sub RunScale(device As String, weightFile As String)
        Using dev As New FileStream(device, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Dim pending As New StringBuilder
            Dim last As DateTime = DateTime.MinValue
            Dim gate As New Object
            Dim reader As New Thread(Sub()
                                         Dim buf(255) As Byte
                                         Do
                                             Dim n = dev.Read(buf, 0, buf.Length)
                                             If n <= 0 Then Thread.Sleep(50) : Continue Do
                                             SyncLock gate
                                                 pending.Append(Encoding.ASCII.GetString(buf, 0, n))
                                                 last = DateTime.Now
                                             End SyncLock
                                         Loop
                                     End Sub) With {.IsBackground = True}
            reader.Start()
            Console.WriteLine("scale stand-in on " & device & ", weights from " & weightFile)
            Do
                Thread.Sleep(20)
                Dim cmd As String = Nothing
                SyncLock gate
                    Dim t = pending.ToString
                    If t.Length > 0 AndAlso (t.Contains(vbCr) OrElse t.Contains(vbLf) OrElse (DateTime.Now - last).TotalMilliseconds > 150) Then
                        cmd = t.Trim : pending.Clear()
                    End If
                End SyncLock
                If cmd Is Nothing Then Continue Do
                Dim answer As String = Nothing
                If File.Exists(weightFile) Then answer = File.ReadAllLines(weightFile).FirstOrDefault()
                Console.WriteLine(DateTime.Now.ToString("s") & " command [" & cmd & "] -> " & If(answer, "(no answer)"))
                If answer IsNot Nothing Then
                    Dim b = Encoding.ASCII.GetBytes(answer & vbCrLf)
                    dev.Write(b, 0, b.Length)
                    dev.Flush()
                End If
            Loop
        End Using
    End Sub

    Private Sub RunLog(device As String, outFile As String)
        Console.WriteLine("log stand-in on " & device & " -> " & outFile)
        Dim buf(4095) As Byte
        Do
            Using dev As New FileStream(device, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
                Do
                    Dim n = dev.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    Using o As New FileStream(outFile, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
                        o.Write(buf, 0, n)
                    End Using
                Loop
            End Using
            Thread.Sleep(20)
        Loop
    End Sub

End Module
