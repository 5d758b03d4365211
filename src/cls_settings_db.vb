''' <summary>
''' Four settings containers, each a flat set of public fields with no constructors, methods or
''' validation, so any value assigned is kept exactly as given. Each class is marked Serializable,
''' which lets the runtime's formatters write and read all of its fields together as one object.
''' Callers fill and read the fields directly, and nothing here enforces ranges, ordering or links
''' between fields. A new instance holds the language defaults: False for Boolean, 0 for Integer and
''' Double, and Nothing for String.
''' </summary>
<Serializable()> _
Public Class cls_settings_kasa_info
    ''' <summary>
    ''' Kasa_ID starts at 0 on a new instance and is never checked here, so a 0 cannot be told apart
    ''' from an ID that was never set.
    ''' </summary>
    Public Kasa_ID As Integer
    Public Kasa_Name As String
    Public Kasa_Description As String
End Class

''' <summary>
''' Receipt layout options are kept as public fields; with a formatter that records field names,
''' renaming or retyping any of them can stop previously written data from loading back into this
''' class.
''' </summary>
<Serializable()> _
Public Class cls_settings_print_izgled_racuna
    Public var_CONFIG_Printer_CENTERED_HEADER As Boolean
    Public var_CONFIG_Printer_CENTERED_BOTTOM As Boolean
    Public var_CONFIG_Printer_HEADER_BOLD As Boolean
    Public var_CONFIG_Printer_HEADER_SHOW_COMPANY_VLASNIK As Boolean
    Public var_CONFIG_Printer_HEADER_SHOW_COMPANY_TEL As Boolean
    Public var_CONFIG_Printer_HEADER_SHOW_COMPANY_FAX As Boolean
    Public var_CONFIG_Printer_SHOW_DJELATNIK_NAME As Boolean
    Public var_CONFIG_Printer_SHOW_KASA As Boolean
    Public var_CONFIG_Printer_SHOW_OSOBA As Boolean
    Public var_CONFIG_Printer_SHOW_NAPOMENA As Boolean
    Public var_CONFIG_Printer_SHOW_POPUST As Boolean
    Public var_CONFIG_Printer_SHOW_OPIS_STAVKE As Boolean
    Public var_CONFIG_Printer_SHOW_KOPIJA_RACUNA As Boolean
    Public var_CONFIG_Printer_SHOW_PLAVO_INFO As Boolean
    Public var_CONFIG_Printer_STAVKE_EURO As Boolean
    Public var_CONFIG_Printer_TOTAL_EURO_BOLD As Boolean
    Public var_CONFIG_Printer_ARTIKLI_RACUNA_2_LINIJE As Boolean
    Public var_CONFIG_Printer_PRINT_RACUN_DUPLO As Boolean
    Public var_CONFIG_Printer_AUTO_LADICA As Boolean
    Public var_CONFIG_Printer_PRINT_OPTIONS_ZA_RACUN As Boolean
    Public var_CONFIG_Printer_PRINT_AUTO_A4_RACUN As Boolean

    Public var_CONFIG_Printer_FISKALIZACIJA_ZKI_JIR_2_LINIJE As Boolean
    ''' <summary>
    ''' QR size and position are plain Integers with no limits here, so any value, including 0 or a
    ''' negative number, passes through unchanged to whatever reads them.
    ''' </summary>
    Public var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_VELICINA As Integer
    Public var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_POZICIJA As Integer

    Public var_CONFIG_Printer_SHOW_IMAGE_LOGO As Boolean
    Public var_CONFIG_Printer_SHOW_IMAGE_BARCODE As Boolean
    Public var_CONFIG_Printer_GRUPIRANJE_STAVKI As Boolean

    ''' <summary>
    ''' All six image dimensions default to 0 on a fresh instance, so a zero may mean never set
    ''' rather than a chosen size.
    ''' </summary>
    Public var_CONFIG_Printer_LOGO_WIDTH As Integer
    Public var_CONFIG_Printer_LOGO_HEIGHT As Integer
    Public var_CONFIG_Printer_BARCODE_WIDTH As Integer
    Public var_CONFIG_Printer_BARCODE_HEIGHT As Integer
    Public var_CONFIG_Printer_QRCODE_WIDTH As Integer
    Public var_CONFIG_Printer_QRCODE_HEIGHT As Integer

    ''' <summary>
    ''' These two are Integer, although their names match the Boolean SHOW switches above, so they
    ''' can hold more than two states; keep the Integer type when reading or writing them.
    ''' </summary>
    Public var_CONFIG_Printer_SHOW_VALJANOST_RACUNA As Integer
    Public var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO As Integer

    ''' <summary>
    ''' Every text field starts as Nothing, so code that concatenates or measures these strings must
    ''' guard against Nothing before calling members such as Length.
    ''' </summary>
    Public var_CONFIG_Printer_TEXT_KUPAC As String
    Public var_CONFIG_Printer_TEXT_ZAVRSNI_1 As String
    Public var_CONFIG_Printer_TEXT_ZAVRSNI_2 As String
    Public var_CONFIG_Printer_TEXT_ZAVRSNI_3 As String
    Public var_CONFIG_Printer_TEXT_FOOTER_A4 As String
    Public var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN As String
    Public var_CONFIG_Printer_TEXT_VIRMAN_R1_TEXT As String
    Public var_CONFIG_Printer_TEXT_VALJANOST_RACUNA As String
    Public var_CONFIG_Printer_DEFAULT_A4_PRINTER As String

End Class

''' <summary>
''' Every flag in this class is a Boolean that defaults to False, so a newly created instance has
''' every option switched off until each field is set.
''' </summary>
<Serializable()> _
Public Class cls_settings_djelatnik
    Public var_CONFIG_Djelatnik_LOGIN_SIFRA As Boolean
    Public var_CONFIG_Djelatnik_LOGIN_KARTICE As Boolean
    Public var_CONFIG_Djelatnik_RACUN_LISTA As Boolean
    Public var_CONFIG_Djelatnik_RACUN_STORNIRANJE As Boolean
    Public var_CONFIG_Djelatnik_RACUN_IZMJENA_VRSTE_PLACANJA As Boolean
    Public var_CONFIG_Djelatnik_RACUN_POPUST As Boolean
    Public var_CONFIG_Djelatnik_RACUN_ARTIKAL_CIJENA As Boolean

    Public var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_DJELATNIKA As Boolean
    Public var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_UKUPNO As Boolean
    Public var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_PO_DANIMA As Boolean
    Public var_CONFIG_Djelatnik_IZVJ_DNEVNA_PRODAJA_ARTIKALA As Boolean
    Public var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE_ZA_DJELATNIKA As Boolean
    Public var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE As Boolean
    Public var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE_ZA_DJELATNIKA As Boolean
    Public var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE As Boolean

    Public var_CONFIG_Djelatnik_SKLADISTE_PRIMKE As Boolean
    Public var_CONFIG_Djelatnik_SKLADISTE_IZDATNICE As Boolean
    Public var_CONFIG_Djelatnik_SKLADISTE_INVENTURE As Boolean
    Public var_CONFIG_Djelatnik_SKLADISTE_PREGLED As Boolean

    Public var_CONFIG_Djelatnik_OPTION_FISKALIZACIJA_STATUS As Boolean
    Public var_CONFIG_Djelatnik_OPTION_PONUDE As Boolean
    Public var_CONFIG_Djelatnik_OPTION_TVRKTE As Boolean
    Public var_CONFIG_Djelatnik_OPTION_OSOBE As Boolean
    Public var_CONFIG_Djelatnik_OPTION_ARTIKLI_CJENIK As Boolean
    Public var_CONFIG_Djelatnik_OPTION_DNEVNI_POLOG As Boolean
End Class


''' <summary>
''' The general operating options mix Boolean, Integer, Double and String fields, and like the other
''' classes they keep no rules between one another.
''' </summary>
<Serializable()> _
Public Class cls_settings_rad_osnovno
    Public varConfig_BLUEPOS_TOOLBAR_ON_FORMS As Boolean
    Public varConfig_BLUEPOS_MULTI_START As Boolean
    Public varConfig_BLUEPOS_POZADINSKA_SLIKA As Boolean
    ''' <summary>
    ''' The barcode type is a bare Integer with no enumeration behind it here, so the meaning of
    ''' each number is decided only where it is read.
    ''' </summary>
    Public varConfig_BLUEPOS_BARCODE_TYPE As Integer
    Public varConfig_BLUEPOS_DODATNI_SATI_NADNEVKA As Integer
    Public varConfig_BLUEPOS_NAREDBA_IZLAZ As String
    Public varConfig_BLUEPOS_JMJ_AUTO As String

    Public varConfig_FISKALIZACIJA_ON_START_EXIT As Boolean
    Public varConfig_FISKALIZACIJA_PROVJERA_PDV_GRUPA As Boolean
    Public varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI As Boolean

    Public varConfig_DJELATNIK_AUTOLOGIN As Boolean
    Public varConfig_TVRTKE_PROVJERA_OIB As Boolean
    Public varConfig_POLOG_INFO_NA_POKRETANJU As Boolean
    ''' <summary>
    ''' As a Double this amount keeps fractional values, and it is 0 on a new instance.
    ''' </summary>
    Public varConfig_POLOG_AUTOMATSKI As Double

    ''' <summary>
    ''' These three options are Integers rather than Booleans, so each can hold more than two
    ''' states; each defaults to 0.
    ''' </summary>
    Public varConfig_SKLADISTE_PROVJERA_PRI_IZDAVANJU_RACUNA As Integer
    Public varConfig_SKLADISTE_PRIMKA_NAZIV As Integer
    Public varConfig_SKLADISTE_PRIMKA_MARZA_IZRACUN As Integer
    Public varConfig_SKLADISTE_PRIMKA_SISTEMSKI_BROJ_IZMJENA As Boolean
    Public varConfig_SKLADISTE_PRIMKA_UCITAVANJE_ZADNJIH_VRIJEDNOSTI_STAVKE As Boolean
    Public varConfig_SKLADISTE_INVENTURA_UNOS_UVIJEK_SVI_ARTIKLI As Boolean
    Public varConfig_SKLADISTE_ZPC As Boolean
    ''' <summary>
    ''' Both thresholds are Doubles, so a value such as 0.01 is stored with binary rounding, and
    ''' exact equality comparisons against them can fail.
    ''' </summary>
    Public varConfig_SKLADISTE_NEUSKLADENI_ARTIKLI_PRAG_GRESKE As Double
    Public varConfig_SKLADISTE_KARTICA_ARTIKLA_PRAG_GRESKE As Double
    ''' <summary>
    ''' This name is a String defaulting to Nothing, whereas the similarly named PRIMKA_NAZIV above
    ''' is an Integer, so the two cannot be handled the same way.
    ''' </summary>
    Public varConfig_SKLADISTE_IZDATNICA_NAZIV As String

End Class
