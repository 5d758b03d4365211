''' <summary>
''' Holds which kind of payment was chosen as three flags, plus a predefined payment's ID, name and
''' category.
''' </summary>
Public Class cls_main_RACUN_Info

    'ODABRANO PLACANJE IS VRSTA_PLACANJA
    Public Is_Vrsta_placanja As Boolean = False

    'ODABRANO PLACANJE IS MULTI_VRSTA PLACANJA
    Public Is_Vise_Vrsta_Placanja As Boolean = False

    'ODABRANO PLACANJE IS PARAGON
    Public Is_Paragon As Boolean = False
    Public Predefined_Placanje_ID As Integer = -1
    Public Predefined_Placanje_Name As String = ""
    Public Predefined_Placanje_Category_ID As Integer = -1

    ''' <summary>
    ''' Restores every field to its initializer value: flags False, IDs -1 and an empty name.
    ''' </summary>
    Public Sub ResetAll()
        Is_Vrsta_placanja = False
        Is_Vise_Vrsta_Placanja = False
        Is_Paragon = False
        Predefined_Placanje_ID = -1
        Predefined_Placanje_Name = ""
        Predefined_Placanje_Category_ID = -1
    End Sub

End Class
