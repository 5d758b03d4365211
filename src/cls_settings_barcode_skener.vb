''' <summary>
''' Serializable settings group for the barcode reader, so the whole set can be stored and restored
''' as one object.
''' </summary>
<Serializable()> _
Public Class cls_settings_barcode_skener



    'barcode
    Public BarCode_IsUsed As Boolean
    Public BarCode_Type_Enum As mod_CONSTANTS.Enum_BARCODE_PARSER_TYPE
    Public BarCode_MinCodeLength As Integer
    Public BarCode_ReadCodeTimeout_MiliSec As Integer
    Public BarCode_SoundSignal As Boolean

End Class
