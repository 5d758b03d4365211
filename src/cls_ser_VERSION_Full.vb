''' <summary>
''' Opis verzija s web poslužitelja (mod_version_update_Get_VERSION_FULL_From_TXT): trenutna verzija na poslužitelju,
''' starije verzije, verzija ovog programa i je li program ažuran ("True"/"False"). Tekstovi TXT_* su za prikaz u
''' prozoru ažuriranja.
''' </summary>
Public Class cls_ser_VERSION_Full

    Public ObjVersion_CURRENT As New cls_ser_VERSION_Item
    Public ObjVersion_List_OLD As New List(Of cls_ser_VERSION_Item)

    Public Version_PROGRAM As String = ""
    Public Version_AVAILABLE As String = ""
    Public Version_UP_TO_DATE As String = CStr(False)

    Public TXT_Version_CURRENT As String = ""
    Public TXT_Version_OLD As String = ""

    Public Sub Fill_TXT_Version_CURRENT()
        TXT_Version_CURRENT = ObjVersion_CURRENT.Version & vbCrLf & ObjVersion_CURRENT.Description
    End Sub

    Public Sub Fill_TXT_Version_OLD()
        Dim sb As New System.Text.StringBuilder
        For Each el As cls_ser_VERSION_Item In ObjVersion_List_OLD
            If sb.Length > 0 Then sb.Append(vbCrLf & vbCrLf)
            sb.Append(el.Version & vbCrLf & el.Description)
        Next
        TXT_Version_OLD = sb.ToString
    End Sub

End Class
