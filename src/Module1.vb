''' <summary>
''' Holds the program's shared settings and user-facing text: display flags for A4 printouts,
''' relative config paths and holders for the predefined-note settings, and labels, headers, key
''' hints and messages for the e-invoice screens, KPD code screens and prints, the filtered touch
''' screen group and print tickets. All of these are Public module fields, so any code in the
''' program can read or reassign them at runtime. Besides data, the module has one helper that turns
''' a string into a usable file name by replacing six characters with hyphens. It also has an enum
''' that selects which e-invoice list to fetch.
''' </summary>
Public Module Module1

    Public var_A4_OPIS_ARTIKLA_SHOW As Boolean = False 'definira da li da se na A4 izlistima prikazuje opis artikla; default FALSE
    'predefinirane napomene
    Public str_CONFIG_FILE_NAME_Predef_Napomene_Artikli As String = "cnfg\predef_napomene_artikli.bps"
    Public str_CONFIG_FILE_NAME_Predef_Napomene_Racun As String = "cnfg\predef_napomene_racun.bps"
    ''' <summary>
    ''' Both settings holders are left at Nothing until other code assigns them, so a reader that
    ''' runs before they are loaded must handle Nothing.
    ''' </summary>
    Public varConfig_PREDEF_NAPOMENE_ARTIKLI As cls_settings_predef_napomene_artikal
    Public varConfig_PREDEF_NAPOMENE_RACUN As cls_settings_predef_napomene_racun
    Public var_A4_NAPOMENA_ARTIKLA_SHOW As Boolean = True 'deaults to TRUE 'definira da li da se na A4 izlistima prikazuje napomena artikla
    'eposlovanje
    Public frm_Eracun_Eposl_RacunStatus_Lbl_Main As String = "STATUS E RAČUNA"
    Public frm_Eracun_Eposl_RacunStatus_Foption As String = "ESC - Izlaz"
    ''' <summary>
    ''' The wait-screen captions differ only in the operation named, so each long-running e-invoice
    ''' call can show its own text on the same wait form.
    ''' </summary>
    Public frm_EPoslovanje_Wait_LblMain_STATUS_RACUNA As String = "DOHVAĆANJE STATUSA E-RAČUNA U TIJEKU..."
    Public frm_EPoslovanje_Wait_LblMain_LISTA_ULAZNIH_RACUNA As String = "DOHVAĆANJE LISTE ULAZNIH E-RAČUNA U TIJEKU..."
    Public frm_EPoslovanje_Wait_LblMain_LISTA_IZLAZNIH_RACUNA As String = "DOHVAĆANJE LISTE IZLAZNIH E-RAČUNA U TIJEKU..."
    Public frm_EPoslovanje_Wait_LblMain_PROVJERA_VEZE As String = "PROVJERA VEZE SA POSREDNIKOM E-RAČUNA U TIJEKU..."
    Public frm_EPoslovanje_Wait_LblMain_SLANJE_RACUNA As String = "SLANJE E-RAČUNA U TIJEKU..."
    Public frm_Eposlovanje_ListaUlEracuna_LblMain As String = "LISTA ULAZNIH E RAČUNA"
    ''' <summary>
    ''' The incoming and outgoing list forms use identical key-hint text, but they are kept as
    ''' separate fields so either can be changed alone.
    ''' </summary>
    Public frm_Eposlovanje_ListaUlEracuna_Fopt As String = "F2 - Redoslijed    ENTER - Detalji    ESC - Izlaz"
    Public frm_Eposlovanje_ListaUlEracuna_MsgBox_DohvacanjeDetaljaAsk As String = "Dohvaćanje detalja odabranog E-Računa?"
    Public frm_Eposlovanje_ListaUlEracuna_MsgBox_NoItemSelectedError As String = "Akcija nije dozvoljena! Nije odabran ni jedan ERačun u listi!"
    Public frm_Eposlovanje_ListaIzlEracuna_LblMain As String = "LISTA IZLAZNIH E RAČUNA"
    Public frm_Eposlovanje_ListaIzlEracuna_Fopt As String = "F2 - Redoslijed    ENTER - Detalji    ESC - Izlaz"
    Public frm_Eposlovanje_ListaIzlEracuna_MsgBox_DohvacanjeDetaljaAsk As String = "Dohvaćanje detalja odabranog E-Računa?"
    Public frm_Eposlovanje_ListaIzlEracuna_MsgBox_NoItemSelectedError As String = "Akcija nije dozvoljena! Nije odabran ni jedan ERačun u listi!"

    'FILTRIRANA TOUCH SCREEN GRUPA
    Public frm_Ser_SpecTG_Caption As String = "FILTRIRANA TOUCH SCREEN GRUPA"
    Public frm_Ser_SpecTG_Description_1 As String = "Blue POS nudi opciju prikaza samo jedne (filtrirane) Touch screen grupe u dijelu rada za djelatnika."
    Public frm_Ser_SpecTG_Description_2 As String = "Korištenjem ove opcije u dijelu rada za djelatnika, opcija DODAVANJE ARTIKLA i UNOS ŠIFRE nije aktivna."
    Public frm_Ser_SpecTG_Foptions_1 As String = "F5 - Odaberi Touch Screen Grupu"
    Public frm_Ser_SpecTG_Foptions_2 As String = "F8 - Poništi Touch Screen Grupu    Esc - Izlaz"
    'KPD
    Public str_PT_KPD_SIFRA_ARTIKLA As String = "KPD šifra artikla:"
    Public str_GridHeader_KPD As String = "KPD"
    Public str_SortBy_KPD_SIFRA As String = "Po KPD šifri"
    Public str_Btn_UNOS_KPD_GRUPA_ARTIKALA As String = "Unos KPD šifre grupi artikala"
    Public str_Btn_UNOS_KPD_VISE_ARTIKALA As String = "Unos KPD šifre više artikala"
    Public str_UC_Admin_tool_osn_ARTIKLI_LISTA As String = "Lista artikala"
    Public str_UC_Admin_tool_osn_ARTIKLI_KPD_SIFRARNIK As String = "KPD šifrarnik artikala"
    Public str_frmPrintA4_BR_ARTIKALA_SA_KPD_SIFROM As String = "Broj artikala sa definiranom KPD šifrom:"
    Public str_frmPrintA4_BR_ARTIKALA_BEZ_KPD_SIFRE As String = "Broj artikala bez definirane KPD šifre:"
    Public str_PRINT_Caption_KPD_SIFRARNIK As String = "KPD ŠIFRARNIK"
    Public str_PRINT_Caption_ARTIKLI As String = "ARTIKLI"
    Public str_PRINT_BR_ARTIKALA_SA_KPD_SIFROM As String = "Br.artikala sa KPD šifrom:"
    Public str_PRINT_BR_ARTIKALA_BEZ_KPD_SIFRE As String = "Br.artikala bez KPD šifre:"
    Public str_PRINT_GR_HEAD_KPD_SIFRA As String = "KPD Šifra"
    Public str_Btn_DEFINIRAJ_KPD_SIFRU As String = "Definiraj KPD šifru"
    Public str_Btn_PONISTI_KPD_SIFRU As String = "Poništi KPD šifru"
    Public str_Report_Title_KPD_SIFRARNIK_ARTIKALA As String = "KPD ŠIFRARNIK ARTIKALA"
    Public str_PT_BROJ_ARTIKALA_SA_DEFINIRANOM_KPD_SIFROM As String = "Broj artikala sa definiranom KPD šifrom:"
    Public str_PT_BROJ_ARTIKALA_BEZ_DEFINIRANE_KPD_SIFRE As String = "Broj artikala bez definirane KPD šifre:"
    Public str_UC_Djelatnik_GridHeader_SIFRA_KPD As String = "KPD šifra"
    'podesavanje-podsistemi-dodatno
    Public str_UC_Admin_tool_ser_POD_DOD_PREDEF_NAPOMENE_ARTIKLI As String = "Predefinirane napomene za artikal"
    Public str_UC_Admin_tool_ser_POD_DOD_PREDEF_NAPOMENE_RACUN As String = "Predefinirane napomene za račun"
    'eposlovanje
    Public str_GridHeader_UNESEN As String = "Unesen"
    Public str_GridHeader_MODIFICIRAN As String = "Modificiran"
    Public str_GridHeader_ID_DOKUMENTA As String = "ID dok."
    Public str_GridHeader_TIP_DOKUMENTA As String = "Tip dok."
    Public str_GridHeader_IZDAN As String = "Izdan"
    Public str_GridHeader_VALUTA As String = "Valuta"
    Public str_GridHeader_DOBAVLJAC_NAZIV As String = "Dobavljač naziv"
    Public str_GridHeader_DOBAVLJAC_OIB As String = "Dobavljač OIB"
    Public str_GridHeader_KUPAC_NAZIV As String = "Kupac naziv"
    Public str_GridHeader_KUPAC_OIB As String = "Kupac OIB"
    Public str_SortBy_DOBAVLJAC As String = "Po dobavljaču"
    Public str_SortBy_KUPAC As String = "Po kupcu"
    'DJELATNIK
    Public str_UC_Djelatnik_MsgBox_AddArtikalNotAlowed_SpecificTG As String = "Akcija nije dozvoljena! Uključena je opcija filtrirane Touch Screen grupe!"
    Public str_UC_Djelatnik_GridHeader_NAPOMENA_ARTIKLA As String = "Napomena artikla"
    'vise placanja
    Public str_frmVisePlacanja_MsgBox_Error_M2PAYNotAlowed As String = "Akcija nije dozvoljena! Zaključak računa sa više vrsta plaćanja ne smije sadržavati kartično plaćanje dok je uključen M2PAY integrirani mod rada."
    'KPD
    Public str_GridHeader_KPD_SIFRA As String = "KPD Šifra"
    Public str_GridHeader_KPD_OPIS As String = "KPD Opis"
    Public str_GridHeader_KPD_KATEGORIJA As String = "KPD Kategorija"
    'print A4 kpd sifrarnik
    Public str_frmPrintA4_MAIN_STRING_REST_KPD_SIFRARNIK As String = "KPD ŠIFRARNIK ARTIKALA"
    Public str_frmPrintA4_GRID_HEADER_KPD_SIFRA As String = "KPD Šifra"
    Public str_frmPrintA4_GRID_HEADER_KPD_OPIS As String = "KPD Opis"
    Public str_frmPrintA4_GRID_HEADER_KPD_KATEGORIJA As String = "KPD Kategorija"
    'PRINT TICKET
    Public str_PT_IZDAN As String = "Izdan:"
    Public str_PT_UNESEN As String = "Unesen:"
    Public str_PT_MODIFICIRAN As String = "Modificiran:"
    Public str_PT_ID_DOKUMENTA As String = "ID dokumenta:"
    Public str_PT_TIP_DOKUMENTA As String = "Tip dokumenta:"
    Public str_PT_VALUTA As String = "Valuta:"
    Public str_PT_DOBAVLJAC_OIB As String = "Dobavljač OIB:"
    Public str_PT_KUPAC_OIB As String = "Kupac OIB:"
    Public str_PT_POVIJEST_STATUSA As String = "Povijest statusa:"

    ''' <summary>
    ''' Replaces backslash, slash, angle brackets, hash and apostrophe with "-", one character at a
    ''' time, and leaves every other character as it is. For example, "a/b&lt;c&gt;#'d" becomes
    ''' "a-b-c---d". If the input is Nothing, the first Replace throws, and the Catch returns "".
    ''' </summary>
    Public Function mod_text_format_Get_FILE_NAME_CORRECTED(ByVal in_string As String) As String
        Try

            Dim pom As String = in_string
            ' The order of these replacements does not matter, because each one inserts "-", which
            ' no later step targets.
            pom = pom.Replace("\", "-")
            pom = pom.Replace("/", "-")
            pom = pom.Replace("<", "-")
            pom = pom.Replace(">", "-")
            pom = pom.Replace("#", "-")
            pom = pom.Replace("'", "-")

            mod_text_format_Get_FILE_NAME_CORRECTED = pom
        Catch ex As Exception
            ' A failure is logged with its code prefix and the full exception text, and the
            ' function then returns an empty string. Callers should check for "" before building a
            ' path from the result.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55019034" & vbNewLine & ex.ToString)
            mod_text_format_Get_FILE_NAME_CORRECTED = ""
        End Try
    End Function

    ''' <summary>
    ''' The explicit values 0, 1 and 2 keep each member's integer fixed even if the members are
    ''' reordered.
    ''' </summary>
    Public Enum Enum_ERACUN_LIST
        SVI_RACUNI_U_PERIODU = 0
        RACUNI_U_CEKANJU = 1
        SVI_RACUNI_ZA_TVRTKE = 2
    End Enum

End Module
