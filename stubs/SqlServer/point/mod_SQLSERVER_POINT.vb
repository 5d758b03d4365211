' Stand-in for Microsoft SQL Server: points the program in a folder at the stand-in, through the program's own
' database settings file and class (loaded from BluePOSM.exe), as an installation writes it:
'   db_init\bpos_db_settings.set   cls_settings_dbase: host 127.0.0.1,<port>, the stand-in's login; the database name
'                                  and business year are kept (a new file: the program's default, DBNamePrefix & 2000)
' usage: mono SqlServerPoint.exe <program folder> <host> <user> <password>
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

Public Module mod_SQLSERVER_POINT

    Public Function Main(args As String()) As Integer
        If args.Length <> 4 Then
            Console.Error.WriteLine("usage: SqlServerPoint.exe <program folder> <host> <user> <password>")
            Return 2
        End If
        Dim folder = args(0)
        Dim program = Assembly.LoadFrom(Path.Combine(folder, "BluePOSM.exe"))
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, e) If(New AssemblyName(e.Name).Name = program.GetName().Name, program, Nothing)

        Dim file = Path.Combine(folder, "db_init", "bpos_db_settings.set")
        Dim db As Object = Nothing
        If IO.File.Exists(file) Then
            Using fs As New FileStream(file, FileMode.Open, FileAccess.Read)
                db = New BinaryFormatter().Deserialize(fs)
            End Using
        Else
            Dim prefixFile = Path.Combine(folder, "db_init", "DBNamePrefix.txt")
            Dim prefix = If(IO.File.Exists(prefixFile), IO.File.ReadAllText(prefixFile), "")
            If prefix = "" Then prefix = "BluePOSM_"
            db = Activator.CreateInstance(program.GetType("BluePOSM.cls_settings_dbase"), args(1), prefix & "2000", args(2), args(3), 2000)
        End If
        db.DBase_HOST = args(1)
        db.DBase_USER = args(2)
        db.DBase_PASSWORD = args(3)
        db.Recalculate_CONNECTION_STRING()

        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using fs As New FileStream(file, FileMode.Create, FileAccess.Write)
            Call New BinaryFormatter().Serialize(fs, db)
        End Using
        Console.WriteLine("database host " & args(1) & " (" & db.DBase_DBASE_NAME & ") in " & file)
        Return 0
    End Function

End Module
