''' <summary>
''' Module members are process-wide, so every form reads and writes these same values.
''' </summary>
Public Module mod_PUBLIC_VARIABLES
    ''' <summary>
    ''' Keep one shared instance: on .NET Framework, Random objects created close together get the
    ''' same clock-based seed and repeat the same numbers.
    ''' </summary>
    Public RandomClass As New Random()

    Public var_Pub_OtvoreniRacuni_Obj As New cls_main_RACUN_OTVORENI_List

    Public var_RazmakIzmedjuBotuna As Integer = 6

    Public varConfig_ALLOW_RACUN_PRINT As Boolean = False

    Public varConfig_ADVANCED_SEARCH As Boolean = True
    Public varConfig_ZAKLJUCAK_RACUNA_AKTIVNO As Boolean = False

    ''' <summary>
    ''' opacity of white background on login panel
    ''' </summary>
    Public varConfig_LoginPanel_Background_AlphaLevel As Integer = 180

    Public pubCertifikat As cls_fis_CERTIFIKAT

    Public var_image_article_icon As Image
    Public var_image_article_empty As Image
    Public var_image_barcode_empty As Image

    Public varConfig_DJELATNIK_VODITELJ_USED As cls_settings_djelatnik

    ''' <summary>
    ''' used when reusing form to record relation "LokacijeFloorPlan"
    ''' </summary>
    Public mod_variable_Var_INTEGER_1 As Integer
    ''' <summary>
    ''' used when reusing form to record relation "LokacijeFloorPlan"
    ''' </summary>
    Public mod_variable_Var_INTEGER_2 As Integer
    ''' <summary>
    ''' used when reusing form to record relation "LokacijeFloorPlan"
    ''' </summary>
    Public mod_variable_Var_INTEGER_3 As Integer

End Module
