''' <summary>
''' Collects the program's named Integer codes in one module, as public enums that other code can
''' reach without qualifying the module name. Nothing here runs or holds state: each enum only ties
''' names to Integer values, so what a value means depends on the code that stores, compares or
''' casts it. Most members carry explicit numbers, often in blocks with unused ranges between them.
''' A few enums let trailing members count on implicitly from the last explicit value, and there the
''' order of the lines fixes the numbers. Several enums repeat another enum's member names or
''' numeric order, and only the numbers decide whether a plain cast between two of them lines up.
''' </summary>
Public Module mod_CONSTANTS

    ''' <summary>
    ''' Values run 1 to 3 with no 0 member. A variable of this type that is declared but never
    ''' assigned therefore holds 0, which matches no name here and prints as "0" through ToString.
    ''' </summary>
    Public Enum Enum_DB_Program_Version_Result
        DB_EQUAL_PROGRAM = 1
        DB_LOWER_THEN_PROGRAM = 2
        DB_BIGGER_THEN_PROGRAM = 3
    End Enum
    ''' <summary>
    ''' A comparison with ALLOW_DB_UPDATE is False both for NOT_ALOW_DB_UPDATE and for the
    ''' unassigned default 0. A comparison with NOT_ALOW_DB_UPDATE is likewise False for both of the
    ''' other values.
    ''' </summary>
    Public Enum Enum_DB_Program_Version_Mismatch
        ALLOW_DB_UPDATE = 1
        NOT_ALOW_DB_UPDATE = 2
    End Enum

    ''' <summary>
    ''' Keeps the same 1, 2, 3 order as Enum_DB_Program_Version_Result (equal, lower, bigger). An
    ''' Integer cast from one enum to the other therefore lands on the matching outcome, but only
    ''' while both keep these numbers.
    ''' </summary>
    Public Enum Enum_Program_Version_Compare
        NEW_EQUAL_OLD = 1
        NEW_LOWER_THEN_OLD = 2
        NEW_BIGGER_THEN_OLD = 3
    End Enum

    ''' <summary>
    ''' Starts at 0, so NEAKTIVNO is also the value of an unassigned variable of this type. The
    ''' values 0 to 2 are consecutive, so any stored Integer in that range casts back to a named
    ''' member.
    ''' </summary>
    Public Enum Enum_Program_Status
        NEAKTIVNO = 0
        AKTIVNO = 1
        ARHIVA = 2
    End Enum


    ''' <summary>
    ''' BEZ_AKCIJE is -1, and [Enum].GetValues sorts members by unsigned magnitude, so it lists -1
    ''' after UPDATE_AUTOMATSKI rather than first. An unassigned variable holds UPDATE_PONISTI (0).
    ''' Values 1 to 4 match, number for number, MANUALNO, PORUKA, OBAVEZNO and BACKGROUND in
    ''' Enum_Info_VERSION_DOWNLOAD_TYPE.
    ''' </summary>
    Public Enum Enum_UPDATE_TYPES
        BEZ_AKCIJE = -1
        UPDATE_PONISTI = 0
        UPDATE_MANUALNO = 1
        UPDATE_PORUKA = 2
        UPDATE_OBAVEZAN = 3
        UPDATE_AUTOMATSKI = 4
    End Enum

    ''' <summary>
    ''' Values run -1 to 2. NEREGISTRIRANO (0) is the default of an unassigned variable, and
    ''' ISKLJUCENO (-1) comes last in [Enum].GetValues for the reason given at Enum_UPDATE_TYPES.
    ''' Enum_Lic_Type shares the numbers 0 to 2 under partly different names, adds NAJAM = 3 and
    ''' uses NOT_SET for -1.
    ''' </summary>
    Public Enum Enum_LICENCE_TYPE
        ISKLJUCENO = -1
        NEREGISTRIRANO = 0
        LICENCA_TRAJNA = 1
        LICENCA_VREMENSKA = 2
    End Enum

    ' ZA PREKIDAKA PROGRAM PRILIKOM BOOTTANJA ILI PINGANJA
    'Pokretanje provjere
    Public Enum Enum_Info_VERSION_UPDATE_TYPE
        ''' <summary>
        ''' ON_STARTUP is 0 and so is also the default of an unassigned variable of this type. Only
        ''' two values exist.
        ''' </summary>
        ON_STARTUP = 0
        ON_PING = 1
    End Enum

    'Tip updatea
    Public Enum Enum_Info_VERSION_DOWNLOAD_TYPE
        ''' <summary>
        ''' No member is 0, so an unassigned variable holds an unnamed 0, which is distinct from
        ''' BEZ_AKCIJE (-1). A cast from Enum_UPDATE_TYPES maps -1 and 1 to 4 one to one onto these
        ''' members. Only UPDATE_PONISTI (0) has no counterpart here.
        ''' </summary>
        BEZ_AKCIJE = -1
        MANUALNO = 1
        PORUKA = 2
        OBAVEZNO = 3
        BACKGROUND = 4
    End Enum

    'Tip provjere registracije
    Public Enum Enum_Info_REGISTRATION_RESULT
        ''' <summary>
        ''' REGISTRATION_OK is 1, and the four error results follow consecutively from 2 to 5. An
        ''' unassigned 0 is none of them, so a check against REGISTRATION_OK alone cannot tell a
        ''' never-set result apart from an error.
        ''' </summary>
        REGISTRATION_OK = 1
        USER_ERROR = 2
        SERVER_ERROR = 3
        CLIENT_ERROR = 4
        VERSION_ERROR = 5
    End Enum


    ''' <summary>
    ''' PC to KNJIGOVODSTVO run 1 to 4 with no 0 member. Enum_KORISNIK_INDEX also has a
    ''' KNJIGOVODSTVO member, but there it is 3, so the shared name does not mean a shared number.
    ''' </summary>
    Public Enum Enum_PROGRAM_TYPE
        PC = 1
        TOUCH = 2
        TOUCH_MENU = 3
        KNJIGOVODSTVO = 4
    End Enum

    ''' <summary>
    ''' Explicit values run 1 to 10 without gaps. Enum_DB_Wait_With_Progress also counts from 1, so
    ''' the same Integer names different members in the two enums: 3 is REINDEX_DB here and
    ''' SKLADISTE_STANJE there.
    ''' </summary>
    Public Enum Enum_DB_Wait
        BRISI_ACTIVITY_LOG = 1
        PROVJERA_DOSTUPNOSTI_ARTIKALA = 2
        REINDEX_DB = 3
        TEST_DATABASE = 4
        REGISTRACIJA = 5
        WEB_VERZIJA_INFO = 6
        TEST_DISPLAY = 7
        PRINT_RACUN_A4 = 8
        TEST_QR_KOD_WEB_CJENIK = 9
        UPLOAD_QR_KOD_WEB_CJENIK = 10
    End Enum

    Public Enum Enum_DB_Wait_With_Progress
        STANJE_SKLADISTA_ZA_ZPC = 1
        ARTIKLI_IZMJENA_CIJENA = 2
        SKLADISTE_STANJE = 3
        SKLADISTE_MATERIJALNI_DNEVNIK = 4
        SKLADISTE_NEUSKLADENI_ARTIKLI = 5
        SKLADISTE_AUTO_ZPC = 6
        DNEVNI_PROMETI_PO_DANIMA = 7
        DNEVNI_PROMETI_PO_DANIMA_PO_POREZIMA = 8
        DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA = 9
        DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA_POREZI = 10
        ''' <summary>
        ''' RUC and every member after it have no explicit value, so they count on from
        ''' DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA_POREZI = 10. RUC is 11, RUC_CALVATEC 12, and so on
        ''' up to ANALIZA_SKLADISTA at 18. Inserting a member anywhere above shifts every later
        ''' value by one, so new members belong at the end.
        ''' </summary>
        RUC
        RUC_CALVATEC
        SKLADISTE_STANJE_POCETNO_STANJE
        INVENTURA_KALKULACIJA_ARTIKALA
        INVENTURA_UNOS_ARTIKALA_GRUPNO
        ZPC_AUTO
        RAZLIKA_SKLADISTE_KNJIGA_POPISA
        ANALIZA_SKLADISTA
    End Enum

    ''' <summary>
    ''' Holds a single member valued 1. An unassigned variable of this type is 0, not
    ''' UPDATE_WHEN_EXIT_ADMIN.
    ''' </summary>
    Public Enum Enum_Wait_SameThread
        UPDATE_WHEN_EXIT_ADMIN = 1
    End Enum

    ''' <summary>
    ''' The SINGLE and LISTA members come in pairs, 2 and 3, then 4 and 5. Each pair puts the SINGLE
    ''' member on the even value and the LISTA member on the next odd one.
    ''' </summary>
    Public Enum Enum_WebService_Info
        ECHO = 1
        RACUN_SINGLE = 2
        RACUN_LISTA = 3
        NAPOJNICA_SINGLE = 4
        NAPOJNICA_LISTA = 5
    End Enum

    'INFO INDEKSI SA IZVODENJEM LISTA
    '**********************************
    Public Enum Enum_InfoWithList
        ARTIKLI_SA_MPC23_GRESKAMA_PRIMKA = 1
        ARTIKLI_SA_MPC23_GRESKAMA_CJENIK = 2
        ARTIKLI_ZA_ZPC = 3
    End Enum

    'MESSAGE BOX
    Public Enum Enum_MessageBox
        ''' <summary>
        ''' MSG_INFO, MSG_ERROR and MSG_QUESTION are 1 to 3. An unassigned variable holds 0, which
        ''' is none of them.
        ''' </summary>
        MSG_INFO = 1
        MSG_ERROR = 2
        MSG_QUESTION = 3
    End Enum

    ''' <summary>
    ''' ALLOW is 1 and DENY is 2, so the default 0 is neither. A test written as &lt;&gt; DENY
    ''' treats an unassigned value as allowed, while a test written as = ALLOW treats it as not
    ''' allowed.
    ''' </summary>
    Public Enum Enum_UserRights
        ALLOW = 1
        DENY = 2
    End Enum


    'INDEX ZA ODABIR KORISINKA U PRVOM SCREENU
    '****************************************************
    Public Enum Enum_KORISNIK_INDEX
        BLAGAJNA = 1
        UDALJENI_PRISTUP = 2
        KNJIGOVODSTVO = 3
    End Enum

    'BARCODE READER PARSER
    Public Enum Enum_BARCODE_PARSER_TYPE
        ''' <summary>
        ''' Values run 0 to 5 consecutively. BARCODE_CLASSIC is therefore the default, and each
        ''' KOLICINA member's value equals its numeric suffix, so BARCODE_KOLICINA_3 = 3. Any
        ''' Integer from 0 to 5 casts straight to a named member.
        ''' </summary>
        BARCODE_CLASSIC = 0
        BARCODE_KOLICINA_1 = 1
        BARCODE_KOLICINA_2 = 2
        BARCODE_KOLICINA_3 = 3
        BARCODE_KOLICINA_4 = 4
        BARCODE_KOLICINA_5 = 5
    End Enum

    'TIP KORISNIKA
    Public Enum Enum_USER_WORK_INDEX
        ''' <summary>
        ''' ADMINISTRATOR = 0 is the value an unassigned variable of this type takes. A work index
        ''' that was never set therefore reads as ADMINISTRATOR, not as DJELATNIK.
        ''' </summary>
        ADMINISTRATOR = 0
        DJELATNIK = 1
    End Enum

    ''' <summary>
    ''' Declaration order differs from value order: NAPOMENA_STAVKA (15), ZAKLJUCAK_GOTOVINA (16)
    ''' and ZAKLJUCAK_KARTICE (17) sit among the low values, and 12 and 14 are unused.
    ''' [Enum].GetValues sorts by value, so a list built from it puts NAPOMENA_STAVKA after
    ''' FISKALIZACIJA (13), not after POPUST_STAVKA. Every value is explicit, so reordering the
    ''' lines changes no number.
    ''' </summary>
    Public Enum Enum_CUSTOM_OPTIONS
        KALKULATOR = 1
        LADICA = 2
        ZAKLJUCAK_VRSTE_PLACANJA = 3
        ZAKLJUCAK_GOTOVINA = 16
        ZAKLJUCAK_KARTICE = 17
        POPUST_RACUN = 4
        POPUST_STAVKA = 5
        NAPOMENA_STAVKA = 15
        RACUN_NAPOMENA = 6
        CIJENA_ARTIKLA = 7
        UCITAVANJE_POPUSTNIH_CIJENA = 8
        IZVJESTAJI = 9
        PONUDE = 10
        TVRTKE = 11
        FISKALIZACIJA = 13
        VAGA_KOLICINA = 50
        OSTATAK_ZA_VRACANJE = 60
        NAPOJNICE = 90
        TIP_RACUNA = 91
    End Enum

    ''' <summary>
    ''' Values step by ten (10, 20, 30, 40) and none is 0. An unassigned variable therefore matches
    ''' no interface, and neither do 1 to 9 or any value between the steps.
    ''' </summary>
    Public Enum Enum_PrintInterface
        COM = 10
        LPT = 20
        FILE = 30
        DRIVER = 40
    End Enum

    ''' <summary>
    ''' Values run 1 to 3. ARTIKLI and TOUCH_SCREEN_GRUPE reuse names from Enum_SelectListMedium,
    ''' where they are 4 and 10, so the same name carries a different number in each enum.
    ''' </summary>
    Public Enum Enum_MultiSelectList
        ARTIKLI = 1
        TOUCH_SCREEN_GRUPE = 2
        EMAIL_RECIPIENTS = 3
    End Enum

    Public Enum Enum_SelectListBig
        REMOTE_USERS = 1
        PRINTERS = 2
        WINDOWS_SERVICES = 3
    End Enum

    ''' <summary>
    ''' Values 1 to 10 are consecutive, 11 to 19 are unused, and the KPD_TREE block runs 20 to 24.
    ''' POSLOVNI_PROCESI and TIP_RACUNA continue after that block at 25 and 26.
    ''' </summary>
    Public Enum Enum_SelectListMedium
        TVRTKE = 1
        NARUCITELJI = 2
        DJELATNICI = 3
        ARTIKLI = 4
        GRUPE_ARTIKALA = 5
        DOBAVLJACI = 6
        MJESTA_OTPREME = 7
        CUSTOM_OPTIONS_ACTION = 8
        OTVORENI_RACUNI = 9
        TOUCH_SCREEN_GRUPE = 10
        '***********************************
        'KPD SIFRARNIK
        '**********************************
        KPD_TREE_A = 20
        KPD_TREE_00 = 21
        KPD_TREE_00x0 = 22
        KPD_TREE_00x00 = 23
        KPD_TREE_00x00x0 = 24
        POSLOVNI_PROCESI = 25
        TIP_RACUNA = 26
    End Enum


    ''' <summary>
    ''' Reuses six names from Enum_SelectListMedium but renumbers them 1 to 6; for example,
    ''' DOBAVLJACI is 2 here and 6 there. Casting an Integer between the two enums therefore lands
    ''' on a different name.
    ''' </summary>
    Public Enum Enum_SelectListMediumEdit
        TVRTKE = 1
        DOBAVLJACI = 2
        MJESTA_OTPREME = 3
        ARTIKLI = 4
        GRUPE_ARTIKALA = 5
        NARUCITELJI = 6
    End Enum


    ''' <summary>
    ''' Values 1 to 7 and 9 to 27 are explicit, and 8 is unused. Casting 8 gives a value for which
    ''' [Enum].IsDefined returns False.
    ''' </summary>
    Public Enum Enum_SelectListSmall
        KATEGORIJE_ARTIKALA = 1
        GRUPE_ARTIKALA = 2
        PDV_GRUPE = 3
        NACINI_PLACANJA = 4
        PRINT_INTERFACE = 5
        COM_PORT_SPEED = 6
        LISTA_KASA = 7
        WINDOWS_PRINTERS = 9
        DISPLAY_ZA_KUPCA = 10
        FISKALIZACIJA_OPTIONS = 11
        REGISTRACIJA_TRAJNA_VREMENSKA = 12
        LISTA_JMJ = 13
        EMAIL_SENDER_LIST = 14
        EMAIL_RECIPIENT_LIST = 15
        TOP_LISTA_TOUCH_ARTIKALA_REDOSLIJED = 16
        TOP_LISTA_TOUCH_ARTIKALA_BROJ = 17
        VELICINA_TOUCH_BOTUNA = 18
        PRINT_RACUN_LISTA_STAVKE_BEZ_STAVKI = 19
        VRSTA_BOTUNA_GUI = 20
        LISTA_ARTIKALA_FILTER = 21
        STANJE_SKLADISTA_FILTER = 22
        VAGA_TYPE = 23
        OTVORENO_ZATVORENO = 24
        NIVO_CIJENA = 25
        BAR_CODE_TYPE = 26
        RACUNI_POPUST_OPCIJE = 27
        ''' <summary>
        ''' From here to the end, members have no value and count on from RACUNI_POPUST_OPCIJE = 27.
        ''' PROGRAM_TYPES is 28, TIP_LICENCE is 33 and TIP_POREZA is 37. Inserting a line among
        ''' these ten shifts every later number, so a value already stored for one of them would
        ''' then name another member.
        ''' </summary>
        PROGRAM_TYPES
        PROGRAM_USER_TYPES
        ERACUN_PROVIDERS
        EMAIL_DEFAULT_PROVIDERS
        EMAIL_SEND_POSTAVKE
        TIP_LICENCE
        OPCIJE_RACUNI_SA_BEZ_NAPOJNICE
        M2PAY_TIP_UREDAJA
        TIP_FISKALIZACIJE
        TIP_POREZA
    End Enum


    ''' <summary>
    ''' PIE = 0 is the default, so a chart type that is never assigned reads as PIE.
    ''' </summary>
    Public Enum Enum_ChartType
        PIE = 0
        BARCHART = 1
    End Enum

    ''' <summary>
    ''' NO_LABEL = 0 is the default of an unassigned variable, and the values 0 to 3 are
    ''' consecutive.
    ''' </summary>
    Public Enum Enum_ChartView
        NO_LABEL = 0
        CHART_TEXT = 1
        CHART_AND_ASIX_TEXT = 2
        ASIX_TEXT = 3
    End Enum


    ''' <summary>
    ''' BAK = 0, so a backup-format variable that is never assigned reads as BAK.
    ''' </summary>
    Public Enum Enum_DB_Backup_Format
        BAK = 0
        GZIP = 1
    End Enum

    ''' <summary>
    ''' NOT_SET is -1 rather than 0, so an unassigned variable holds NEREGISTRIRANO (0), not
    ''' NOT_SET. NOT_SET therefore appears only after an explicit assignment, and [Enum].GetValues
    ''' lists it last.
    ''' </summary>
    Public Enum Enum_Lic_Type
        NOT_SET = -1
        NEREGISTRIRANO = 0
        TRAJNO = 1
        SEZONSKI = 2
        NAJAM = 3
    End Enum

    Public Enum Enum_SkladListaData
        PRIMKE = 1
        IZDATNICE = 2
    End Enum

    ''' <summary>
    ''' SVI to DNEVNO run 1 to 7 in the same order as PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA to
    ''' _DNEVNA_LISTA (40 to 46) in Enum_PrintIndex. Each value here is 39 below the member in the
    ''' same position there; for example, STORNO is 6 against 45.
    ''' </summary>
    Public Enum Enum_Racuni_MailList_Data
        SVI = 1
        TVRTKE = 2
        KREDITNE_KARTICE = 3
        NACIN_PLACANJA = 4
        POJEDINE_TVRTKE = 5
        STORNO = 6
        DNEVNO = 7
    End Enum

    ''' <summary>
    ''' NEPOTPISANI, PARAGON and NAKNADNO_POTPISANI are 1 to 3. They keep the same order as the
    ''' FISKALIZACIJA members 50 to 52 in Enum_PrintIndex and 212 to 214 in Enum_AdminWorker.
    ''' </summary>
    Public Enum Enum_Racuni_FiskalList_Data
        NEPOTPISANI = 1
        PARAGON = 2
        NAKNADNO_POTPISANI = 3
    End Enum

    ''' <summary>
    ''' Values run 1 to 3. ARTIKLI is 2 here but 8 in Enum_Form_Data_DeleteError, so the two enums
    ''' do not share numbers.
    ''' </summary>
    Public Enum Enum_Form_Data_DeleteAsk
        GRUPE_ARTIKALA = 1
        ARTIKLI = 2
        TOUCH_SCREEN_GRUPA = 3
    End Enum

    Public Enum Enum_Form_Data_DeleteError
        DOBAVLJACI = 1
        MJESTA_OTPREME = 2
        NARUCITELJI = 3
        TVRTKE = 4
        STOLOVI = 5
        DJELATNIK = 6
        GRUPE_PDV = 7
        ARTIKLI = 8
    End Enum

    ''' <summary>
    ''' The three ways of computing are 1 to 3. An unassigned variable holds 0, which matches none
    ''' of them.
    ''' </summary>
    Public Enum Enum_Napojnica_Izracun
        IZNOS_NAPOJNICE = 1
        POSTOTAK_NAPOJNICE = 2
        PRIMLJENI_IZNOS = 3
    End Enum

    Public Enum Enum_InsertNumber
        NR_INTEGER = 1
        NR_DOUBLE = 2
    End Enum

    Public Enum Enum_FinReport_Data
        DJELATNICI = 1
        GRUPE_ARTIKALA = 2
        VRSTE_PLACANJA = 3
        VRSTE_PLACANJA_POREZI = 4
        KASE = 5
        KATEGORIJA_POREZI = 6
    End Enum

    Public Enum Enum_Period_Type
        DNEVNO = 1
        PERIOD = 2
        GODISNJE = 3
        VRIJEME = 4
        BROJEVI = 5
    End Enum

    ''' <summary>
    ''' VIEW_NEW to VIEW_PROGRESS are 1 to 4 with no 0. A dialog mode that is never assigned holds 0
    ''' and matches none of them.
    ''' </summary>
    Public Enum Enum_DialogMode
        VIEW_NEW = 1
        VIEW_EDIT = 2
        VIEW_READONLY = 3
        VIEW_PROGRESS = 4
    End Enum

    Public Enum Enum_DialogData
        GRUPA_ARTIKALA = 1
        GRUPA_PDV = 2
    End Enum

    Public Enum Enum_EMAIL_SENDER
        PREDEFINIRANI = 1
        PRILAGODENI = 2
    End Enum

    ''' <summary>
    ''' PONISTI_AKCIJU_LICENCE is 0 and therefore the default. NEREGISTRIRANO is 1 here but 0 in
    ''' Enum_Lic_Type and Enum_LICENCE_TYPE. TRAJNA_LICENCA to NAJAM_LICENCA are 10 to 12, each 9
    ''' above TRAJNO, SEZONSKI and NAJAM in Enum_Lic_Type, so values do not carry over between these
    ''' enums by a plain cast.
    ''' </summary>
    Public Enum Enum_MASTER_LICENCA_ACTION
        PONISTI_AKCIJU_LICENCE = 0
        NEREGISTRIRANO = 1
        TRAJNA_LICENCA = 10
        SEZONSKA_LICENCA = 11
        NAJAM_LICENCA = 12
    End Enum

    Public Enum Enum_PrintDestination
        PRINT_DEST_POS = 1
        PRINT_DEST_A4 = 2
        PRINT_DEST_PDF = 3
        PRINT_DEST_EXCEL = 4
        PRINT_DEST_EMAIL = 5
    End Enum


    ''' <summary>
    ''' Only 1, 2 and 6 are named, and 3 to 5 are unused. Casting an Integer in that range gives an
    ''' unnamed value, for which [Enum].IsDefined returns False.
    ''' </summary>
    Public Enum Enum_UREDIVANJE_RACUNA_INDEX
        STORNIRANJE = 1
        IZMJENA_PLACANJA = 2
        UCITAVANJE_STORNO_RACUNA = 6
    End Enum

    ''' <summary>
    ''' ISKLJUCENO = 0 is the default, so an unassigned variable reads as ISKLJUCENO.
    ''' POPUSTNE_CIJENE, _2 and _3 are 1 to 3, and POPUST_NA_CIJELI_RACUN follows at 4.
    ''' </summary>
    Public Enum Enum_SISTEMSKI_POPUST_TYPE
        ISKLJUCENO = 0
        POPUSTNE_CIJENE = 1
        POPUSTNE_CIJENE_2 = 2
        POPUSTNE_CIJENE_3 = 3
        POPUST_NA_CIJELI_RACUN = 4
    End Enum

    Public Enum Enum_FormClosingAction
        DIALOG_RESULT_OK = 1
        DIALOG_RESULT_CANCEL = 2
        END_PROGRAM = 3
    End Enum

    ''' <summary>
    ''' LIST_FULL_SCREEN = 0 is the layout an unassigned variable holds, and the values 0 to 2 are
    ''' consecutive.
    ''' </summary>
    Public Enum Enum_FormListView
        LIST_FULL_SCREEN = 0
        LIST_AND_GRAPH = 1
        GRAPH_FULL_SCREEN = 2
    End Enum

    ''' <summary>
    ''' Values run -1 to 4 consecutively. An unassigned variable is PONISTI (0), not BEZ_IZMJENE
    ''' (-1), and [Enum].GetValues lists BEZ_IZMJENE last.
    ''' </summary>
    Public Enum Enum_Info_PLACANJE_UPOZORENJE
        BEZ_IZMJENE = -1
        PONISTI = 0
        OSNOVNA_PORUKA = 1
        POPUP_PORUKA = 2
        OGRANICENI_RAD = 3
        OGRANICENO_VRIJEME = 4

    End Enum

    Public Enum Enum_Info_SELECT_BUTTON
        M2PLAY_POS_DEVICES = 1
    End Enum


    ''' <summary>
    ''' TYPE_1 to TYPE_4 carry values equal to their suffixes, 1 to 4.
    ''' </summary>
    Public Enum Enum_PrintNaljepnicaType
        TYPE_1 = 1
        TYPE_2 = 2
        TYPE_3 = 3
        TYPE_4 = 4
    End Enum

    Public Enum Enum_PrintNaljepnicaObject
        PRIMKA_KALKULACIJA = 1
        LISTA_ARTIKALA = 2
        ARTIKAL = 3
    End Enum

    ''' <summary>
    ''' Values sit in blocks with unused ranges between them: 1 to 4, 10 to 38, 40 to 54, and 70 to
    ''' 75 with 71 unused. Then come 100 to 115, and after that only 130, 150 to 152, 180, 200, 300
    ''' and 400 to 402. Every member has an explicit value, so adding or reordering lines never
    ''' shifts another member's number.
    ''' </summary>
    Public Enum Enum_PrintIndex

        'OSNONVO
        PRINT_OSNOVNO_LISTA_ARTIKALA = 1
        PRINT_OSNOVNO_LISTA_DJELATNIKA = 2
        PRINT_OSNOVNO_LISTA_DOBAVLJACA = 3
        PRINT_OSNOVNO_LISTA_TVRTKI = 4

        'RACUN 
        PRINT_IZVJ_FIN_OSNOVNO = 10
        PRINT_IZVJ_FIN_PO_DJELATNICIMA = 11
        PRINT_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA = 12
        PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA = 13
        PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA = 14
        PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA = 15
        PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI = 16
        PRINT_IZVJ_FIN_PO_KASAMA = 17
        PRINT_IZVJ_FIN_PO_KASAMA_PLACANJA = 18
        PRINT_IZVJ_FIN_NAPOJNICE = 19
        PRINT_IZVJ_FIN_NAPOJNICE_DJELATNIK = 20

        PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO = 21
        PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO_DJELATNIK = 22

        'MATERIJALNI*****************************
        PRINT_IZVJ_MAT_PRODANI_ARTIKLI = 23
        PRINT_IZVJ_MAT_POSEBNO_IZVJESCE = 24
        PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA = 25
        PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA = 26
        PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI = 27

        PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA = 28
        PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA = 29

        PRINT_IZVJ_POPUSTI = 30

        PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO = 31
        PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA = 32
        PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA = 33
        PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA = 34

        PRINT_IZVJ_PROMET_PO_MJESECIMA = 35

        PRINT_IZVJ_PRODAJA_PO_SATIMA = 36

        PRINT_IZVJ_KNJIGA_ULAZNIH_RACUNA = 37
        PRINT_IZVJ_KNJIGA_IZLAZNIH_RACUNA = 38



        'PREGLEDI***************************************
        PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA = 40
        PRINT_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE = 41
        PRINT_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE = 42
        PRINT_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA = 43
        PRINT_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE = 44
        PRINT_PREGLEDI_LISTA_RACUNA_STORNO = 45
        PRINT_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA = 46

        PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO = 47
        PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO_BEZ_STAVKI = 48
        PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO_SA_STAVKAMA = 49

        PRINT_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI = 50
        PRINT_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI = 51
        PRINT_PREGLEDI_FISKALIZACIJA_NAKNADNO_POTPISANI_RACUNI = 52

        PRINT_PREGLEDI_RACUN = 53
        PRINT_PREGLEDI_RACUN_FOR_ERACUN = 54

        'MANAGEMENT***************************************
        PRINT_MANAG_POKRETANJE_PROGRAMA = 70
        PRINT_MANAG_POLOG = 72
        PRINT_MANAG_PONUDA = 73
        PRINT_MANAG_PONUDA_LIST = 74
        PRINT_MANAG_PONUDA_PRODANI_ARTIKLI = 75

        'SKLADISTE***************************************
        PRINT_SKLADISTE_PRIMKA = 100
        PRINT_SKLADISTE_IZDATNICA = 101
        PRINT_SKLADISTE_INVENTURA = 102
        PRINT_SKLADISTE_ZPC = 103

        PRINT_SKLADISTE_LISTA_PRIMKI = 104
        PRINT_SKLADISTE_LISTA_IZDATNICA = 105
        PRINT_SKLADISTE_LISTA_INVENTURA = 106
        PRINT_SKLADISTE_LISTA_ZPC = 107

        PRINT_SKLADISTE_KARTICA_ARTIKLA = 108
        PRINT_SKLADISTE_MATERIJALNI_DNEVNIK = 109

        PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO = 110
        PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO = 111

        PRINT_SKLADISTE_KNJIGA_POPISA = 112

        PRINT_SKLADISTE_POCETNO_STANJE = 113

        PRINT_SKLADISTE_ZPC_ZA_ARTIKAL = 114

        PRINT_SKLADISTE_RUC = 115

        'DJELATNICI **********************************************
        PRINT_DJELATNIK_PROMET = 130

        'SERVIS **************************************************
        PRINT_SERVIS_ACTIVITY_LOG = 150
        PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT = 151
        PRINT_SERVIS_LICENCA = 152


        PRINT_REST_KPD_SIFRARNIK_ARTIKLI = 180

        'TEST****************************************************
        PRINT___T_E_S_T = 200

        'LADICA************************************************
        PRINT___L_A_D_I_C_A = 300

        'CUSTOM OPCIJE
        PRINT_CUSTOM_SKLADISTE_PRIMKA_CALVATEC = 400
        PRINT_M2PAY_TRANSAKCIJE = 401
        PRINT_M2PAY_SALE_INFO = 402

    End Enum

    ''' <summary>
    ''' VIEW_1 to VIEW_7 have values equal to their suffixes, 1 to 7. 0 is unnamed.
    ''' </summary>
    Public Enum Enum_Racuni_View_Index
        VIEW_1 = 1
        VIEW_2 = 2
        VIEW_3 = 3
        VIEW_4 = 4
        VIEW_5 = 5
        VIEW_6 = 6
        VIEW_7 = 7
    End Enum

    ''' <summary>
    ''' POCETNO_STANJE = 0 is the default of an unassigned variable, and the document kinds run 0 to
    ''' 5 consecutively.
    ''' </summary>
    Public Enum Enum_Info_DOCUMENT_TYPE
        POCETNO_STANJE = 0
        PRIMKA = 1
        RACUNI = 2
        IZDATNICA = 3
        INVENTURA = 4
        ZPC = 5
    End Enum

    Public Enum Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA
        EXIT_BEZ_SNIMANJA_PROMJENA = 1
        EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO = 2
    End Enum

    Public Enum Enum_PoslovniProstorAction
        PREGLED = 1
        PRIJAVA = 2
        ZATVARANJE = 3
    End Enum

    Public Enum Enum_BarCodeTypes
        CODE39 = 1
        CODE39ASCII = 2
        I2OF5 = 3
    End Enum


    ''' <summary>
    ''' Values sit in blocks by hundreds: 1 to 11, 100 to 147, 200 to 214 and 300 to 323. Then come
    ''' 401 to 425 with 403 to 407 unused, 500 to 524 with 506 unused, and 600. All values are
    ''' explicit, so declaration order does not affect them.
    ''' </summary>
    Public Enum Enum_AdminWorker

        'BASE FORM ADMINISTRATOR
        'OSNOVNI PODACI
        BASE_OSN_PODACI_ARTIKLI_LISTA = 1
        BASE_OSN_PODACI_ARTIKLI_KPD_SIFRARNIK = 2

        BASE_OSN_PODACI_DJELATNICI = 3
        BASE_OSN_PODACI_DOBAVLJACI = 4
        BASE_OSN_PODACI_TVRTKE = 5
        BASE_OSN_PODACI_NARUCITELJI = 6
        BASE_OSN_PODACI_PDV_GRUPE = 7
        BASE_OSN_PODACI_TOUCH_SCREEN_GRUPE = 8
        BASE_OSN_PODACI_GRUPE_ARTIKALA = 9
        BASE_OSN_PODACI_NACINI_PLACANJA = 10
        BASE_OSN_PODACI_MJESTA_OTPREME = 11

        'IZVJESCE
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_OSNOVNO = 100
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA = 101
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA_PLACANJA = 102
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PO_GRUPAMA_ARTIKALA = 103
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KATEGORIJAMA_ARTIKALA = 104
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA = 105
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA_POREZI = 106
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA = 107
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA_PLACANJA = 108
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE = 109
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE_DJELATNIK = 110
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE = 111
        BASE_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE_DJELATNIK = 112

        BASE_IZVJESCE_FINANCIJSKO_PERIOD_OSNOVNO = 113
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA = 114
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA_PLACANJA = 115
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PO_GRUPAMA_ARTIKALA = 116
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PO_KATEGORIJAMA_ARTIKALA = 117
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA = 118
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA_POREZI = 119
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA = 120
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA_PLACANJA = 121
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE = 122
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE_DJELATNIK = 123
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE = 124
        BASE_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE_DJELATNIK = 125

        BASE_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI = 126
        BASE_IZVJESCE_MATERIJALNO_DNEVNO_POSEBNO_IZVJESCE = 127
        BASE_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPAMA = 128
        BASE_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPI = 129
        BASE_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA = 130

        BASE_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI = 131
        BASE_IZVJESCE_MATERIJALNO_PERIOD_POSEBNO_IZVJESCE = 132
        BASE_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPAMA = 133
        BASE_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPI = 134
        BASE_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_PDV_GRUPAMA = 135
        ''' <summary>
        ''' This member is 136 although it is declared after the PERIOD block, which ends at 135.
        ''' The other DNEVNO materijalno members are 126 to 130.
        ''' </summary>
        BASE_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_AUTOPRINT = 136

        BASE_IZVJESCE_KNJIGA_ULAZNIH_RACUNA = 137
        BASE_IZVJESCE_KNJIGA_IZLAZNIH_RACUNA = 138

        BASE_IZVJESCE_TOP_LISTA_ARTIKALA = 139
        BASE_IZVJESCE_PRODAJA_PO_SATIMA = 140

        BASE_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_OSNOVNO = 141
        BASE_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA = 142
        BASE_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA = 143
        BASE_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA = 144

        BASE_IZVJESCE_PRODAJA_ARTIKLA_PO_DANIMA = 145

        BASE_IZVJESCE_MJESECNI_PROMETI = 146

        BASE_IZVJESCE_POPUSTI_FINANCIJSKO = 147

        'PREGLEDI KNJIGE RACUNA
        BASE_PREGLEDI_SVI_RACUNI = 200
        BASE_PREGLEDI_SVI_RACUNI_ZA_DAN = 201
        BASE_PREGLEDI_RACUNI_POSEBNI = 202
        BASE_PREGLEDI_RACUNI_ZA_TVRTKE = 203
        BASE_PREGLEDI_RACUNI_ZA_KRED_KARTICE = 204
        BASE_PREGLEDI_RACUNI_PO_NACINU_PLACANJA = 205
        BASE_PREGLEDI_RACUNI_PO_POJEDINIM_TVRTKAMA = 206
        BASE_PREGLEDI_STORNIRANI_RACUNI = 207
        BASE_PREGLEDI_LISTA_RACUNA_DETAIL = 208
        BASE_PREGLEDI_LISTA_RACUNA_DETAIL_PERIOD = 209
        BASE_PREGLEDI_LISTA_RACUNA_DETAIL_VRIJEME = 210
        BASE_PREGLEDI_LISTA_RACUNA_DETAIL_BROJEVI = 211

        BASE_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI = 212
        BASE_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI = 213
        BASE_PREGLEDI_FISKALIZACIJA_NAKNADNO_DOSTAVLJENI_RACUNI = 214

        'SKLADISTE
        BASE_SKLADISTE_PRIMKE_UPIS = 300
        BASE_SKLADISTE_PRIMKE = 301

        BASE_SKLADISTE_IZDATNICE_UPIS = 302
        BASE_SKLADISTE_IZDATNICE = 303

        BASE_SKLADISTE_INVENTURE = 304
        BASE_SKLADISTE_INVENTURE_UPIS = 305

        BASE_SKLADISTE_STANJE_SKLADISTA_OSNOVNO = 306
        BASE_SKLADISTE_STANJE_SKLADISTA_OSNOVNO_POVIJEST = 307
        BASE_SKLADISTE_STANJE_SKLADISTA_DETALJNO = 308
        BASE_SKLADISTE_STANJE_SKLADISTA_DETALJNO_POVIJEST = 309

        BASE_SKLADISTE_MATERIJALNI_DNEVNIK = 310
        BASE_SKLADISTE_KARTICA_ARTIKLA = 311
        BASE_SKLADISTE_ZPC = 312
        BASE_SKLADISTE_ZPC_UPIS = 313

        BASE_SKLADISTE_KNJIGA_POPISA = 314

        BASE_SKLADISTE_POCETNO_STANJE = 315

        BASE_SKLADISTE_NARUDZBENICE_UPIS = 316
        BASE_SKLADISTE_NARUDZBENICE = 317

        BASE_SKLADISTE_NEUSKLADJENI_ARTIKLI = 318
        BASE_SKLADISTE_AUTO_KREIRANJE_ZPC = 319
        BASE_SKLADISTE_ANALIZA_SKLADISTA = 320

        BASE_SKLADISTE_ANALIZA_KNJIGA_POPISA_SKLADISTE = 321

        BASE_SKLADISTE_ZPC_ZA_ARTIKAL = 322

        BASE_SKLADISTE_RUC = 323


        'MANAGEMENT
        BASE_MANAGEMENT_RACUN_UREDIVANJE_STORNIRANJE = 401
        BASE_MANAGEMENT_RACUN_UREDIVANJE_IZMJENA_PLACANJA = 402

        BASE_MANAGEMENT_RACUN_UREDIVANJE_E_RACUN_LISTA_PERIOD = 408
        BASE_MANAGEMENT_RACUN_UREDIVANJE_E_RACUN_LISTA_CEKANJE = 409
        BASE_MANAGEMENT_RACUN_UREDIVANJE_E_RACUN_TRANSAK_RACUNI_ZA_TVRTKE = 410


        BASE_MANAGEMENT_FISKALIZACIJA_UNOS_PARAGON_BROJEVA = 411
        BASE_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA = 412
        BASE_MANAGEMENT_FISKALIZACIJA_DOSTAVA_POTPISANIH_RACUNA = 413
        BASE_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_NAPOJNICA = 414
        BASE_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANE_NAPOJNICE = 415

        BASE_MANAGEMENT_START_TIME_LOG = 416

        BASE_MANAGEMENT_DNEVNI_POLOG = 417

        BASE_MANAGEMENT_POPUSTI_NA_RACUN = 418
        BASE_MANAGEMENT_POPUSTI_DETALJI = 419

        BASE_MANAGEMENT_PONUDE_WORK = 420
        BASE_MANAGEMENT_PONUDE_LISTA = 421
        BASE_MANAGEMENT_PONUDE_ARTIKLI = 422

        BASE_MANAGEMENT_NAPOJNICE_IZDAVANJE = 423
        BASE_MANAGEMENT_CJENIK = 424
        BASE_MANAGEMENT_NALJEPNICE_ISPIS = 425


        'SERVIS
        BASE_SERVIS_IZMJ_KODNE_RIJECI = 500
        BASE_SERVIS_KALKULATOR = 501
        BASE_SERVIS_KALENDAR = 502
        BASE_SERVIS_LICENCA = 503
        BASE_SERVIS_O_PROGRAMU = 504
        BASE_SERVIS_HELP = 505


        BASE_SERVIS_PODESAVANJE_DJELATNIK = 507
        BASE_SERVIS_PODESAVANJE_IZGLED_RACUNA = 508
        BASE_SERVIS_PODESAVANJE_TEXT_OPOMENE = 509
        BASE_SERVIS_PODESAVANJE_TISKACI = 510
        BASE_SERVIS_PODESAVANJE_OSNOVNO = 511
        BASE_SERVIS_PODESAVANJE_ID_KASE = 512
        BASE_SERVIS_PODESAVANJE_SYSTEM = 513
        BASE_SERVIS_PODESAVANJE_SKINS = 514
        BASE_SERVIS_PODESAVANJE_NOTIFIKACIJA_SMS = 515
        BASE_SERVIS_PODESAVANJE_COMPANY_LOGO = 516
        BASE_SERVIS_PODESAVANJE_EXT_SUSTAVI_PRODUX = 517
        BASE_SERVIS_PODESAVANJE_EXT_SUSTAVI_PANTHEON = 518

        BASE_SERVIS_LOG = 519

        BASE_SERVIS_ADMINISTRATORI = 520
        BASE_SERVIS_POSLOVNA_GODINA = 521

        BASE_SERVIS_DBASE_INFO = 522
        BASE_SERVIS_DBASE_BACKUP = 523
        BASE_SERVIS_DBASE_RESTORE = 524

        'CUSTOM OPCIJE
        BASE_CUSTOM_IZVJESTAJI_M2PAY_TRANSAKCIJE = 600

    End Enum

End Module
