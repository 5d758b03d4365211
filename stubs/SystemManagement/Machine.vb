' Stands in for the WMI provider behind System.Management: the instances of the classes BluePOSM queries, read from this
' machine's own identifiers, the same on every run:
'   Win32_Processor.ProcessorId         CPUID(1) EDX and EAX as Windows shows them (16 hex digits), from /proc/cpuinfo
'   Win32_BIOS.SerialNumber             the DMI serial (/sys/class/dmi/id/product_serial, board_serial, chassis_serial)
'                                       when readable, else ""
'   Win32_LogicalDisk C:.VolumeSerialNumber   8 hex digits of the installation's /etc/machine-id (made when the
'                                       system was installed, as a volume serial is when the disk is formatted)
'   Win32_NetworkAdapterConfiguration   no instances
Imports System.Collections.Generic
Imports System.IO

Namespace System.Management

    Friend Module mod_wmi_MACHINE

        ''' <summary>Folder the machine files are read under ("/"; tests point it at a folder of sample files).</summary>
        Friend Root As String = "/"

        Friend Function Is_CIMV2(ByVal scope As String) As Boolean
            Dim s = scope.Replace("/", "\").TrimStart("\"c)
            If s.StartsWith(".\") Then s = s.Substring(2)
            Return String.Equals(s, "root\CIMV2", StringComparison.OrdinalIgnoreCase)
        End Function

        Friend Function Instances(ByVal className As String) As List(Of Dictionary(Of String, Object))
            Dim list As New List(Of Dictionary(Of String, Object))
            Select Case className.ToUpperInvariant
                Case "WIN32_PROCESSOR"
                    list.Add(NewInstance("DeviceID", "CPU0", "ProcessorId", Get_ProcessorId(ReadText("proc/cpuinfo"))))
                Case "WIN32_BIOS"
                    list.Add(NewInstance("SerialNumber", Get_BiosSerial()))
                Case "WIN32_LOGICALDISK"
                    list.Add(NewInstance("DeviceID", "C:", "VolumeSerialNumber", Get_VolumeSerial()))
                Case "WIN32_NETWORKADAPTERCONFIGURATION"
                Case Else
                    Throw New ManagementException("Invalid class " & className)
            End Select
            Return list
        End Function

        Private Function NewInstance(ParamArray nameValue As String()) As Dictionary(Of String, Object)
            Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i = 0 To nameValue.Length - 2 Step 2
                d(nameValue(i)) = nameValue(i + 1)
            Next
            Return d
        End Function

        Private Function ReadText(ByVal relPath As String) As String
            Try
                Return File.ReadAllText(Path.Combine(Root, relPath)).Trim()
            Catch
                Return ""
            End Try
        End Function

        Private Function Get_BiosSerial() As String
            For Each f In {"product_serial", "board_serial", "chassis_serial"}
                Dim s = ReadText("sys/class/dmi/id/" & f)
                If s <> "" Then Return s
            Next
            Return ""
        End Function

        Private Function Get_VolumeSerial() As String
            Dim id = ReadText("etc/machine-id")
            If id = "" Then id = ReadText("var/lib/dbus/machine-id")
            If id.Length < 8 Then Return ""
            Return id.Substring(0, 8).ToUpperInvariant
        End Function

        ' CPUID(1) EDX bits, in order from bit 0, by their /proc/cpuinfo flag names ("" = reserved bit)
        Private ReadOnly EDX_FLAGS As String() = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep",
            "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss",
            "ht", "tm", "ia64", "pbe"}

        ''' <summary>
        ''' ProcessorId as Windows gives it: CPUID(1) EDX then EAX, 8 hex digits each. EAX is the signature made from the
        ''' first processor's family, model and stepping (family above 15 goes to the extended family field, the model's
        ''' high digit to the extended model field); EDX has a bit for each feature flag listed. "" when cpuinfo has no
        ''' x86 signature.
        ''' </summary>
        Friend Function Get_ProcessorId(ByVal cpuinfo As String) As String
            Dim fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each line In cpuinfo.Split({vbLf}, StringSplitOptions.None)
                If line.Trim = "" Then
                    If fields.Count > 0 Then Exit For
                    Continue For
                End If
                Dim k = line.IndexOf(":"c)
                If k > 0 Then fields(line.Substring(0, k).Trim) = line.Substring(k + 1).Trim
            Next
            Dim family, model, stepping As Integer
            If Not (fields.ContainsKey("cpu family") AndAlso Integer.TryParse(fields("cpu family"), family) AndAlso
                    fields.ContainsKey("model") AndAlso Integer.TryParse(fields("model"), model) AndAlso
                    fields.ContainsKey("stepping") AndAlso Integer.TryParse(fields("stepping"), stepping)) Then Return ""
            Dim baseFamily = Math.Min(family, 15)
            Dim eax As UInteger = CUInt((stepping And &HF) Or ((model And &HF) << 4) Or (baseFamily << 8) Or
                                        (((model >> 4) And &HF) << 16) Or (((family - baseFamily) And &HFF) << 20))
            Dim edx As UInteger = 0
            Dim flags As New HashSet(Of String)(If(fields.ContainsKey("flags"), fields("flags"), "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
            For bit = 0 To 31
                If EDX_FLAGS(bit) <> "" AndAlso flags.Contains(EDX_FLAGS(bit)) Then edx = edx Or (1UI << bit)
            Next
            Return edx.ToString("X8") & eax.ToString("X8")
        End Function

    End Module

End Namespace
