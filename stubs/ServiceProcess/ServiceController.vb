' Stands in for System.ServiceProcess (the Windows service manager), whose ServiceController.GetServices Mono does not
' implement. Only what BluePOSM calls (cls_rest_WINDOWS_SERVICES, mod_database_DATABASE_CHECK_SERVICE):
' ServiceController.GetServices(), ServiceName, DisplayName, Status. The services are this machine's own: the System V
' service scripts in /etc/init.d, their description from the script's LSB header, their state from "<script> status"
' (exit code 0 = running).
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    Public Class ServiceController
        Implements IDisposable

        Private Const ServicesFolder As String = "/etc/init.d"

        Public Sub New(ByVal name As String)
            ServiceName = name
            DisplayName = name
        End Sub

        Public Property ServiceName As String
        Public Property DisplayName As String

        ''' <summary>Asked from the service's script each time it is read.</summary>
        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Try
                    Dim psi As New ProcessStartInfo(Path.Combine(ServicesFolder, ServiceName), "status") With {
                        .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
                    Using p = Process.Start(psi)
                        p.StandardOutput.ReadToEnd()
                        p.StandardError.ReadToEnd()
                        If Not p.WaitForExit(10000) Then Return ServiceControllerStatus.StartPending
                        Return If(p.ExitCode = 0, ServiceControllerStatus.Running, ServiceControllerStatus.Stopped)
                    End Using
                Catch ex As Exception
                    Return ServiceControllerStatus.Stopped
                End Try
            End Get
        End Property

        Public Shared Function GetServices() As ServiceController()
            Dim list As New List(Of ServiceController)
            If Directory.Exists(ServicesFolder) Then
                For Each f In Directory.GetFiles(ServicesFolder)
                    Dim name = Path.GetFileName(f)
                    If name.StartsWith(".") OrElse name = "README" Then Continue For
                    Dim s As New ServiceController(name)
                    For Each line In File.ReadLines(f)
                        If line.StartsWith("# Short-Description:") Then s.DisplayName = line.Substring(20).Trim() : Exit For
                    Next
                    list.Add(s)
                Next
            End If
            list.Sort(Function(a, b) String.CompareOrdinal(a.ServiceName, b.ServiceName))
            Return list.ToArray()
        End Function

        Public Shared Function GetServices(ByVal machineName As String) As ServiceController()
            Return GetServices()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
