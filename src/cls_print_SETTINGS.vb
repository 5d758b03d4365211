''' <summary>
''' Holds print layout settings as public fields: integer character counts for a normal and two bold
''' text styles, split into totals, left and right parts and columns, plus control strings with
''' matching source strings. The Serializable attribute lets .NET serialization save and load these
''' public fields.
''' </summary>
<System.Serializable()> _
Public Class cls_print_SETTINGS
    ' !!!!!!!  ne dodajem vise svojstava jer ce mi pucati SAVE FAJL ako budem koristio stare parametre!!!!!
    '   dodavati jedino ispod ovog komentara jer inace puca serializacija!!!!!
    Public var_ChNr_NORMAL_TOTALNUMBER As Integer
    Public var_ChNr_NORMAL_LEFT_STRING As Integer
    Public var_ChNr_NORMAL_RIGHT_STRING As Integer
    '18.08.2016.
    Public var_ChNr_NORMAL_COL1_STRING As Integer
    Public var_ChNr_NORMAL_COL2_STRING As Integer
    Public var_ChNr_NORMAL_COL3_STRING As Integer
    '26.08.2016.
    Public var_ChNr4_NORMAL_COL1_STRING As Integer
    Public var_ChNr4_NORMAL_COL2_STRING As Integer
    Public var_ChNr4_NORMAL_COL3_STRING As Integer
    Public var_ChNr4_NORMAL_COL4_STRING As Integer
    '03092016.!!!!!!
    Public var_ChNr4_NORMAL_RIGHT_COL1_STRING As Integer
    Public var_ChNr4_NORMAL_RIGHT_COL2_STRING As Integer
    Public var_ChNr4_NORMAL_RIGHT_COL3_STRING As Integer
    Public var_ChNr4_NORMAL_RIGHT_COL4_STRING As Integer

    ''' <summary>
    ''' Each bold style repeats the NORMAL triple of total, left and right counts.
    ''' </summary>
    Public var_ChNr_BOLD_1_TOTALNUMBER As Integer
    Public var_ChNr_BOLD_1_LEFT_STRING As Integer
    Public var_ChNr_BOLD_1_RIGHT_STRING As Integer

    Public var_ChNr_BOLD_2_TOTALNUMBER As Integer
    Public var_ChNr_BOLD_2_LEFT_STRING As Integer
    Public var_ChNr_BOLD_2_RIGHT_STRING As Integer

    ''' <summary>
    ''' Initialising to an empty string gives a new instance no Nothing values here.
    ''' </summary>
    Public CONTROL_TextNormal As String = ""
    Public CONTROL_TextBold_1 As String = ""
    Public CONTROL_TextBold_2 As String = ""

    Public CONTROL_Ladica As String = ""
    Public CONTROL_Rezac As String = ""

    ''' <summary>
    ''' Each SOURCE field pairs with the CONTROL field of the same suffix.
    ''' </summary>
    Public CONTROL_SOURCE_TextNormal As String = ""
    Public CONTROL_SOURCE_TextBold_1 As String = ""
    Public CONTROL_SOURCE_TextBold_2 As String = ""

    Public CONTROL_SOURCE_Ladica As String = ""
    Public CONTROL_SOURCE_Rezac As String = ""
End Class
