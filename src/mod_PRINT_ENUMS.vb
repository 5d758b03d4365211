''' <summary>
''' Izbori ispisa: vrijednosti su v_Selected_Index iz frm_Pub_PRINT_SELECT (1 POS, 2 A4, 3 PDF, 4 Excel, 5 e-mail)
''' te PrintOption detaljne liste racuna (1 bez stavki, 2 sa stavkama).
''' </summary>
Public Enum Enum_PrintSelect
    PRINT_POS = 1
    PRINT_A4 = 2
    PRINT_PDF = 3
    PRINT_EXCEL_FILE = 4
    PRINT_EMAIL = 5
End Enum

Public Enum Enum_PrintSelect_INTERNI_AKT
    POS = 1
    A4 = 2
    PDF = 3
    EMAIL = 5
End Enum

Public Enum enum_PrintOptions
    BEZ_STAVKI = 1
    SA_STAVKAMA = 2
End Enum
