' Stand-in for BluePOSM_Pekara_Solsato.mod_public of the bakery module (customer assembly, not to be had here):
' the public settings the program writes before it opens the module's main form (frm_pub_MAIN), which reads them.

Public Module mod_public

    'program
    Public PubVar_settings_IS_DEMO As Boolean
    Public PubVar_settings_PROGRAM_ID As String = ""
    Public PubVar_settings_BLUE_POS_TYPE As Integer

    'baze: baza programa i vanjska baza pekare
    Public PubVar_settings_CONN_STRING_BLUE_POS As String = ""
    Public PubVar_settings_CONN_STRING_EXTERNAL As String = ""

    'radno vrijeme (dva perioda u satima)
    Public PubVar_settings_WorkHour_IS_USED As Boolean
    Public PubVar_settings_WorkHour_PERIOD_1_HOUR_START As Integer
    Public PubVar_settings_WorkHour_PERIOD_1_HOUR_END As Integer
    Public PubVar_settings_WorkHour_PERIOD_2_HOUR_START As Integer
    Public PubVar_settings_WorkHour_PERIOD_2_HOUR_END As Integer

End Module
