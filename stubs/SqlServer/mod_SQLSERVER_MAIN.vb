' Stand-in for Microsoft SQL Server: the TDS listener's start. Reads its settings (the file named on the command
' line, written by ./start; else SqlServer.settings beside the program), listens on 127.0.0.1:Port and serves each
' client connection on its own thread (cls_tds_SESSION), handing its statements to MariaDB.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module mod_SQLSERVER_MAIN

    Public Settings As New cls_sql_SETTINGS

    Public Sub Main(args As String())
        Dim file = If(args.Length > 0, args(0), Path.Combine(AppContext.BaseDirectory, "SqlServer.settings"))
        If IO.File.Exists(file) Then Settings.Load(file)
        Dim listener As New TcpListener(IPAddress.Loopback, Settings.Port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & Settings.Port & ", MariaDB at " & Settings.MariaDbHost & ":" & Settings.MariaDbPort)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New cls_tds_SESSION(client)
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

End Module

''' <summary>The stand-in's settings: Key=Value lines.</summary>
Public Class cls_sql_SETTINGS
    Public Port As Integer = 1433
    Public Login As String = "sa"
    Public Password As String = "standin"
    Public MariaDbHost As String = "127.0.0.1"
    Public MariaDbPort As Integer = 3307
    Public DumpTool As String = "mariadb-dump"

    Public Sub Load(file As String)
        For Each line In IO.File.ReadAllLines(file)
            Dim k = line.IndexOf("="c)
            If k <= 0 Then Continue For
            Dim v = line.Substring(k + 1)
            Select Case line.Substring(0, k).Trim()
                Case "Port" : Port = CInt(v)
                Case "Login" : Login = v
                Case "Password" : Password = v
                Case "MariaDbHost" : MariaDbHost = v
                Case "MariaDbPort" : MariaDbPort = CInt(v)
                Case "DumpTool" : DumpTool = v
            End Select
        Next
    End Sub
End Class
