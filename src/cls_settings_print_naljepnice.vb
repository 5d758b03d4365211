''' <summary>
''' Serializable settings record with integer image sizes, gaps and four margins, two font names and
''' two Boolean switches. It has no methods and only carries values for the code that reads it.
''' </summary>
<Serializable()> _
Public Class cls_settings_print_naljepnice

   Public var_CONFIG_BarCode_Image_Width As Integer
   Public var_CONFIG_BarCode_Image_Heigth As Integer
   Public var_CONFIG_Razmak_Slika_X As Integer
   Public var_CONFIG_Razmak_Slika_Y As Integer
   Public var_CONFIG_Margine_TOP As Integer
   Public var_CONFIG_Margine_BOTTOM As Integer
   Public var_CONFIG_Margine_LEFT As Integer
   Public var_CONFIG_Margine_RIGHT As Integer
   Public FontName_NORMAL As String
   Public FontName_BOLD As String
   Public Primka_ISPIS_JMJ_POSEBNO As Boolean
   Public Primka_ISPIS_BAR_KOD_BROJA As Boolean


End Class
