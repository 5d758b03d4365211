''' <summary>
''' Serializable settings record of indexes, dates and strings, all with defaults. The ID and
''' indexes start at -1 and the strings start empty. The Date fields are set to Nothing, which in
''' Visual Basic gives DateTime.MinValue.
''' </summary>
<Serializable()>
Public Class cls_settings_master
    Public v_Ping_ID As Integer = -1

    Public v_master_Index_PING As Integer = -1
    Public v_master_Index_HELENA As Integer = -1
    Public v_master_Index_MESSAGE As Integer = -1
    Public v_master_Index_UPDATE As Integer = -1
    Public v_master_Index_DUGOVANJE As Integer = -1
    Public v_master_Index_LICENCA As Integer = -1

    Public v_master_Var_MESSAGE As String = ""
    Public v_master_Var_DATE_UPDATE As Date = Nothing
    Public v_master_Var_DATE_LIC_START As Date = Nothing
    Public v_master_Var_DATE_LIC_END As Date = Nothing
    Public v_master_Var_DATE_DUGOVANJE_EXPIRE As Date = Nothing

    Public v_master_Var_ACTUAL_VERSION As String = ""
    Public v_master_Var_CLIENT_PING_TIME As Date = Nothing

    Public v_Add_Error As String = ""

End Class
