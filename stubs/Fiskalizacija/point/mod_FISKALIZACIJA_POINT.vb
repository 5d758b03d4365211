' Stand-in for the tax authority's fiscalisation service: points the program in a folder at the stand-in, through
' the program's own settings files and classes (loaded from BluePOSM.exe):
'   cnfg\bpos_fiskal.bps     cls_settings_fiskalizacija.v_HostName = the stand-in's address; where not set yet, as a
'                            technician sets up a fresh installation, v_PoslProstor = P1 and v_NapUredaj = 1 (other
'                            fields kept; a new file starts from mod_CONFIGURATION.Init_Config_Default_FISKALIZACIJA)
'   cnfg\bposm_certinf.bps   cls_settings_certifikat.v_Password = the test certificate's password
'   cert\certifikat.pfx      the test certificate made by make-test-cert
'   cert_posl\cis.porezna-uprava.hr.cer   the server certificate make-test-cert puts beside it
' usage: mono FiskalizacijaPoint.exe <program folder> <url> <pfx> <pfx password>
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

Public Module mod_FISKALIZACIJA_POINT

    Private Program As Assembly

    Public Function Main(args As String()) As Integer
        If args.Length <> 4 Then
            Console.Error.WriteLine("usage: FiskalizacijaPoint.exe <program folder> <url> <pfx> <pfx password>")
            Return 2
        End If
        Dim folder = args(0)
        Program = Assembly.LoadFrom(Path.Combine(folder, "BluePOSM.exe"))
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, e) If(New AssemblyName(e.Name).Name = Program.GetName().Name, Program, Nothing)

        Dim fiskFile = Path.Combine(folder, "cnfg", "bpos_fiskal.bps")
        Dim fisk = Citaj(fiskFile)
        If fisk Is Nothing Then fisk = Program.GetType("BluePOSM.mod_CONFIGURATION").GetMethod("Init_Config_Default_FISKALIZACIJA").Invoke(Nothing, Nothing)
        fisk.v_HostName = args(1)
        If fisk.v_PoslProstor = "" Then fisk.v_PoslProstor = "P1"
        If fisk.v_NapUredaj = "" Then fisk.v_NapUredaj = "1"
        Zapisi(fiskFile, fisk)

        Dim certFile = Path.Combine(folder, "cnfg", "bposm_certinf.bps")
        Dim cert = Citaj(certFile)
        If cert Is Nothing Then cert = Activator.CreateInstance(Program.GetType("BluePOSM.cls_settings_certifikat"))
        cert.v_Password = args(3)
        Zapisi(certFile, cert)

        Directory.CreateDirectory(Path.Combine(folder, "cert"))
        File.Copy(args(2), Path.Combine(folder, "cert", "certifikat.pfx"), True)
        Directory.CreateDirectory(Path.Combine(folder, "cert_posl"))
        File.Copy(Path.Combine(Path.GetDirectoryName(args(2)), "cis.porezna-uprava.hr.cer"), Path.Combine(folder, "cert_posl", "cis.porezna-uprava.hr.cer"), True)
        Console.WriteLine("fiscal host " & args(1) & ", test certificate in " & Path.Combine(folder, "cert"))
        Return 0
    End Function

    Private Function Citaj(file As String) As Object
        If Not IO.File.Exists(file) Then Return Nothing
        Using fs As New FileStream(file, FileMode.Open, FileAccess.Read)
            Return New BinaryFormatter().Deserialize(fs)
        End Using
    End Function

    Private Sub Zapisi(file As String, obj As Object)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using fs As New FileStream(file, FileMode.Create, FileAccess.Write)
            Call New BinaryFormatter().Serialize(fs, obj)
        End Using
    End Sub

End Module
