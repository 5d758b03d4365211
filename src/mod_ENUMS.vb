''' <summary>
''' Enums of settings and filters that the code compares with its stored integers. Each value is the
''' number the code that reads the setting or filter acts on (given in the comment).
''' </summary>
Public Module mod_ENUMS

    ''' <summary>
    ''' Passed to TXT_FORMAT_GetTextForPrint_Multiline as the count of leading spaces: the left column
    ''' starts at its edge, the right column keeps one space from the left one.
    ''' </summary>
    Public Enum Enum_AlignTextHorizontal
        LEFT = 0
        RIGHT = 1
    End Enum

    ''' <summary>
    ''' var_CONFIG_TablicaRacun_CHANGE_KOL_VAGA: 0 keeps the cursor on the weighed line, 1 goes on to
    ''' the new row (as the sibling settings ADD_ARTICLE_LIST and ADD_ARTICLE_SIFRA_OR_BARCODE).
    ''' </summary>
    Public Enum Enum_CONFIG_RACUN_CHANGE_KOL_VAGA_NEWROW
        NEW_ROW = 1
    End Enum

    ''' <summary>
    ''' varConfig_AKCIJA_IZMJENE_CIJENE_ARTIKLA: 0 applies the new price as a discounted price, any
    ''' other value replaces the main price.
    ''' </summary>
    Public Enum Enum_CONFIG_RACUN_IZMJENA_CIJENE_AKCIJA
        ARTIKAL_IZMJENA_CIJENE_SA_POPUSTOM = 0
    End Enum

    ''' <summary>
    ''' varConfig_AKCIJA_UCITAVANJE_POPUSTIH_CIJENA: 1 makes a loaded price replace the main price,
    ''' any other value stores it as the discounted price.
    ''' </summary>
    Public Enum Enum_UCITAVANJE_POPUSTNIH_CIJENA
        UCITANA_POPUSTNA_CIJENA_ZAMJENJUJE_CIJENU_GLAVNU = 1
    End Enum

    ''' <summary>
    ''' var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO: 1 prints code and name, 2 unit and name, any other
    ''' value the name only.
    ''' </summary>
    Public Enum Enum_ConfigRacun_ADD_INFO
        ADD_INFO_ARTIKAL_NAZIV_A_ADD_INFO = 1
    End Enum

    ''' <summary>
    ''' var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_POZICIJA: 0 after the fiscal codes, 1 near the top
    ''' above them, 2 and 3 beside the receipt info text.
    ''' </summary>
    Public Enum Enum_ConfigRacun_QR_POZICIJA
        QR_POZICIJA_IZNAD_FISKALIZACIJE = 1
    End Enum

    ''' <summary>
    ''' var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_VELICINA: 0 enlarges the printed QR box by 15 in each
    ''' direction; other values print the image at its own size.
    ''' </summary>
    Public Enum Enum_ConfigRacun_QR_VELICINA
        QR_RELATIVE_18 = 1
    End Enum

    ''' <summary>
    ''' var_CONFIG_Printer_SHOW_VALJANOST_RACUNA: the validity text prints on the POS receipt for 1 and
    ''' 2 and on the A4 invoice for 2 and 3.
    ''' </summary>
    Public Enum Enum_ConfigRacun_ValjanostRacuna
        VALJANOST_RACUNA_BEZ_LINIJE = 2
    End Enum

    ''' <summary>
    ''' var_CONFIG_Printer_NAZIV_DOKUMENTA of the quote: 0 quote, 1 order, 2 delivery note.
    ''' </summary>
    Public Enum Enum_Naziv_Dokumenta
        Ponuda = 0
        Nalog = 1
        Dostavnica = 2
    End Enum

    ''' <summary>
    ''' var_CONFIG_SkinIndex: the themes are numbered 1 to 5; theme 1 is the blue one.
    ''' </summary>
    Public Enum Enum_Skin
        BluePOSM = 1
    End Enum

    Public Enum Enum_TOUCH_SCREEN_ARTIKLI_GROUP_COLOR_USING
        OFF = 0
    End Enum

    ''' <summary>
    ''' var_CONFIG_LISTA_NAPOJNICA_DJELATNIK_DIO: 1 limits the tips list to the employee, 0 (the
    ''' default) lists everyone.
    ''' </summary>
    Public Enum Enum_RAD_NAPOJNICE
        NAPOJNICE_DJELATNIK_DA = 1
    End Enum

    ''' <summary>
    ''' Filter_Main_Index of the article list: 0 shows all articles (the filter is empty), 1 active,
    ''' 2 inactive.
    ''' </summary>
    Public Enum Enum_ListBox_Filter
        ARTIKLI_LIST_FILTER_EMPTY = 0
    End Enum

    ''' <summary>
    ''' ar_kat_id_fk: category 1 is goods (not services).
    ''' </summary>
    Public Enum Enum_MainCategory_ID
        PROIZVOD = 1
    End Enum

    ''' <summary>
    ''' Query_ar_is_active: 1 active only, 2 inactive only, any other value all.
    ''' </summary>
    Public Enum Enum_Podatak_Active
        AKTIVAN = 1
    End Enum

    ''' <summary>
    ''' gpdv_type: 1 is a taxable VAT rate (the rates that must agree with the user's VAT status).
    ''' </summary>
    Public Enum Enum_PDV_GRUPA_TIP
        TAX_OBVEZNIK_PDV = 1
    End Enum

End Module
