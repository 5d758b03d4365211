''' <summary>
''' Report query defaults: the last seven days, and -1 IDs meaning no article or group filter.
''' </summary>
Public Class cls_sklad_REPORT_Ruc_Query

    Public var_Time_Start As Date = Now.AddDays(-7)
    Public var_Time_End As Date = Now

    Public var_Artikal_ID As Integer = -1
    Public var_Artikal_Name As String = ""

    Public var_GrupaArtikala_ID As Integer = -1
    Public var_GrupaArtikala_Name As String = ""

End Class
