''' <summary>
''' Enumi blagajne (dio za djelatnika). Vrijednosti su brojevi s kojima kod usporeduje spremljene
''' postavke i kategorije nacina placanja (np_category_fk = sypl_id_pk iz SYS_PLACANJA). Kategorija 2
''' je gotovina: nakon zakljucka s glavnim placanjem kategorije 2 blagajna nudi izracun ostatka za
''' vracanje, a HUB3 kod za placanje (mod_object_to_object_Get_BARCODE417_From_RACUN) ne radi se za
''' kategoriju 2. Kategorija 3 je transakcijski racun, 4 ostalo (skriva se u listi nacina placanja).
''' </summary>
Public Module mod_ENUMS_DJELATNIK

    ''' <summary>
    ''' cls_settings_popust.PopustType: 1 cijena MPC 1 (bez sistemskog popusta), 2 MPC 2, 3 MPC 3, 4 postotak.
    ''' </summary>
    Public Enum Enum_Discount_Type
        PRODAJNA_CIJENA_VPC = 1
    End Enum

    ''' <summary>
    ''' Ista podjela PopustType kako je citaju blagajne (PC): 2 i 3 razine cijena, 4 postotak na MPC 1.
    ''' </summary>
    Public Enum PopustTypeEnum
        Podesavanja_MPC_2 = 2
        Podesavanja_MPC_3 = 3
        Podesavanja_POSTOTAK = 4
    End Enum

    ''' <summary>
    ''' Kategorija nacina placanja (np_category_fk) za zakljucak gotovinom i karticom na PC blagajni.
    ''' </summary>
    Public Enum Enum_Payment_Method_Category_ID
        VALUTA_KARTICE = 1
        VALUTA_GOTOVINA = 2
    End Enum

    ''' <summary>
    ''' Ista kategorija nacina placanja kako je citaju touch blagajne.
    ''' </summary>
    Public Enum enum_PlacanjeCategory
        KARTICA_DEBIT_CREDIT = 1
        GOTOVINA = 2
    End Enum

    ''' <summary>
    ''' Kategorija nacina placanja OSTALO (oznaka O u fiskalizaciji).
    ''' </summary>
    Public Enum Enum_Placanje_Type
        OTHER_OSTALO = 4
    End Enum

End Module
