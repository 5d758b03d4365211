' Stands in for the version (update) server the program reads (str_Version_WebPath_DESCRIPTION_TXT and
' str_Version_WebPath_PACKAGE_NAME in src/mod_UPDATE.vb): GET /<name> answers the file of that name in the version folder
' it is given (the readme "<ver><desc><text><main_separator>..." and the update package), 404 when there is none.
Imports System.IO

Public Class cls_master_VERZIJA

    Public Shared Function Handle(req As cls_http_REQUEST) As cls_http_RESPONSE
        If req.Method <> "GET" AndAlso req.Method <> "HEAD" Then Return cls_http_RESPONSE.Text(400, "GET expected")
        Dim name = req.Path.TrimStart("/"c)
        If name = "" OrElse name.Contains("/") OrElse name.Contains("\") OrElse name.StartsWith(".") Then Return cls_http_RESPONSE.Text(404, "no file " & req.Path)
        Dim file = Path.Combine(Settings.VersionDir, name)
        If Not IO.File.Exists(file) Then Return cls_http_RESPONSE.Text(404, "no file " & req.Path)
        Dim type As String
        Select Case Path.GetExtension(name).ToLowerInvariant
            Case ".txt" : type = "text/plain; charset=utf-8"
            Case ".zip" : type = "application/zip"
            Case Else : type = "application/octet-stream"
        End Select
        Return New cls_http_RESPONSE With {.Status = 200, .ContentType = type, .Body = IO.File.ReadAllBytes(file)}
    End Function

    ''' <summary>The version the readme names as current (the text before its first &lt;desc&gt;), "" without a readme.</summary>
    Public Shared Function ActualVersion() As String
        Dim file = Path.Combine(Settings.VersionDir, Settings.VersionReadme)
        If Not IO.File.Exists(file) Then Return ""
        Dim text = IO.File.ReadAllText(file)
        Dim k = text.IndexOf("<desc>", StringComparison.Ordinal)
        Return If(k < 0, "", text.Substring(0, k).Trim)
    End Function

End Class
