Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' File helpers. Settings, licence and time files are objects of &lt;Serializable()&gt; classes (or
''' plain values such as a Date) written with the BinaryFormatter, so a field's name and type form
''' the stored shape; modFile_GetObject_Deserialized reads back what modFile_SaveObject_Serialized
''' wrote.
''' </summary>
Public Module mod_FILESYSTEM

    ''' <summary>
    ''' A missing file gives Nothing, so the Init_Config_ loaders fall back to their defaults. A file
    ''' that cannot be read throws, and the caller's Catch keeps what it had.
    ''' </summary>
    Public Function modFile_GetObject_Deserialized(ByVal inFileFullPath As String) As Object
        If Not File.Exists(inFileFullPath) Then Return Nothing
        Using fs As New FileStream(inFileFullPath, FileMode.Open, FileAccess.Read, FileShare.Read)
            Dim formatter As New BinaryFormatter()
            Return formatter.Deserialize(fs)
        End Using
    End Function

    ''' <summary>
    ''' Writes the whole object to the file, replacing an older one. A missing folder is created.
    ''' </summary>
    Public Sub modFile_SaveObject_Serialized(ByVal inObject As Object, ByVal inFileFullPath As String)
        Dim folder As String = Path.GetDirectoryName(inFileFullPath)
        If folder <> "" AndAlso Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
        Using fs As New FileStream(inFileFullPath, FileMode.Create, FileAccess.Write, FileShare.None)
            Dim formatter As New BinaryFormatter()
            formatter.Serialize(fs, inObject)
        End Using
    End Sub

    Public Function modFile_FileExist(ByVal inFileFullPath As String) As Boolean
        Return File.Exists(inFileFullPath)
    End Function

    ''' <summary>
    ''' True when the file is gone afterwards (also when it was not there); False when it could not
    ''' be deleted.
    ''' </summary>
    Public Function modFile_DeleteFile(ByVal inFileFullPath As String) As Boolean
        Try
            If File.Exists(inFileFullPath) Then File.Delete(inFileFullPath)
            Return Not File.Exists(inFileFullPath)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function modFile_FileDelete(ByVal inFileFullPath As String) As Boolean
        Return modFile_DeleteFile(inFileFullPath)
    End Function

    Public Sub modFile_DirectoryCreate(ByVal inDirectoryFullPath As String)
        If Not Directory.Exists(inDirectoryFullPath) Then Directory.CreateDirectory(inDirectoryFullPath)
    End Sub

    ''' <summary>
    ''' Name with extension after the last "\" or "/"; a path without either is returned whole.
    ''' </summary>
    Public Function modFile_GetFileNameFromFullPath(ByVal inFileFullPath As String) As String
        If inFileFullPath Is Nothing Then Return ""
        Dim pos As Integer = inFileFullPath.LastIndexOfAny(New Char() {"\"c, "/"c})
        Return inFileFullPath.Substring(pos + 1)
    End Function

    ''' <summary>
    ''' A copy of the image in the file, so the file is not kept open or locked. Nothing when the file
    ''' is missing or is not an image.
    ''' </summary>
    Public Function modFile_GetImage(ByVal inFileFullPath As String) As Image
        Try
            Using fs As New FileStream(inFileFullPath, FileMode.Open, FileAccess.Read, FileShare.Read)
                Using img As Image = Image.FromStream(fs)
                    Return New Bitmap(img)
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' One row per file of the folder whose name ends with inExtension (e.g. ".smx"), columns
    ''' FileName and FileFullPath. A missing folder gives an empty table.
    ''' </summary>
    Public Function modFile_GetFilesFromDirectory(ByVal inDirectoryFullPath As String, ByVal inExtension As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("FileName", GetType(String))
        dt.Columns.Add("FileFullPath", GetType(String))
        If Not Directory.Exists(inDirectoryFullPath) Then Return dt
        For Each filePath As String In Directory.GetFiles(inDirectoryFullPath)
            If inExtension = "" OrElse filePath.EndsWith(inExtension, StringComparison.OrdinalIgnoreCase) Then
                dt.Rows.Add(modFile_GetFileNameFromFullPath(filePath), filePath)
            End If
        Next
        Return dt
    End Function

End Module
