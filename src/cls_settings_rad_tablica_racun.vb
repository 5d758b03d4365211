''' <summary>
''' Serializable settings record of six integer options and two Boolean switches. The empty
''' constructor leaves every field at its default, zero or False, until it is assigned or filled by
''' deserialization.
''' </summary>
<Serializable()> _
Public Class cls_settings_rad_tablica_racun

   Public var_CONFIG_TablicaRacun_FONT_SIZE_PC As Integer
   Public var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH As Integer
   Public var_CONFIG_TablicaRacun_ADD_ARTICLE_SIFRA_OR_BARCODE As Integer
   Public var_CONFIG_TablicaRacun_ADD_ARTICLE_LIST As Integer
   Public var_CONFIG_TablicaRacun_CHANGE_KOL_VAGA As Integer
   Public var_CONFIG_TablicaRacun_SEL_NEW_ROW_CELL As Integer
   Public var_CONFIG_TablicaRacun_DETALJNO As Boolean
   Public var_CONFIG_TablicaRacun_PRIKAZ_ARTIKAL_NAPOMENA As Boolean


   Public Sub New()

   End Sub


End Class
