' Models one receipt held entirely in public fields: header data, up to three split payments,
' company and customer data, item rows in StavkeRacunaDTable with its default view, and the tax
' recapitulation tables. Item amounts come from Recalculate_STAVKE or the discount setters, and
' totals come from Recalculate_TOTALS_BY_ARTIKLI. Recalculate_REKAPITULACIJA_POREZA then groups
' the rows by tax group into PDV_DTable and three type-split tables, and
' Fiskalizacija_Check_Errors validates those tables against the totals. GetXML and
' Fiskalizacija_NAPOJNICE_XML_Get turn this state into request documents for the receipt and for
' its tip, and FillResultData and Fiskalizacija_NAPOJNICE_Fill_Result read the reply from
' XML_result back into the Fisk_ fields. Get_Racun_Storno and Get_Racun_Copy return new instances
' with negated or copied values. The FISKALIZACIJA - 2 methods build a snapshot of the items with
' net (VPC) columns and move the rounding gap against Total_Osnovica onto one row.
Imports System.Xml
''' <summary>
''' Every member is a public field that callers set directly. The methods assume that
''' StavkeRacunaDView shows the rows of StavkeRacunaDTable. The tax tables reflect the current items
''' only after a recapitulation run.
''' </summary>
Public Class cls_main_RACUN
    ''' <summary>
    ''' These Fisk2_ strings get their empty default from their initialisers; of them, only
    ''' Fisk2_BROJ_NARUDZBENICE is reset again in New. Neither Get_Racun_Copy nor Get_Racun_Storno
    ''' carries any of them over to the new instance.
    ''' </summary>
    Public Fisk2_POSLOVNI_PROCES As String = "" 'Opcionalno (Vračca se kao odgovor ako se nekaj stvarno uradilo) 'ADD_DOC; ERR; STO (Račun je bio storniran i fiskaliziran),ERR (Račun nije prošao sve provjere)
    Public Fisk2_BROJ_NARUDZBENICE As String = "" 'Opcionalno (Vražca se broj narudžbenice na računima koji su rezervirani s narudžbenicama i u slučaju kada se vrši realizacija skladišta ili dopunjavanje vozila) 
    Public Fisk2_SIFRA_POSLOVNE_JEDINICE As String = "" 'Opcionalno (Šalje se šifra poslovne jedinice prilikom fiskalizacije ako se na poslovnici koriste dvije ili više poslovnih jedinica)
    Public Fisk2_Add_Doc_PDF_Link_1 As String = ""   'Dodanje na glavni račun u slučaju da se želi na glavni račun dodati PDF dokument na stranicu Fina-e
    Public Fisk2_Add_Doc_PDF_Link_2 As String = ""
    Public Fisk2_Add_Doc_PDF_Link_3 As String = ""
#Region " VARIJABLE "
    ''' <summary>
    ''' New sets this to -1 to mean "no id". Both request builders put it after "NR" in the root Id
    ''' attribute, so a receipt without an id produces "NR-1".
    ''' </summary>
    Public Racun_ID As Integer
    ''' <summary>
    ''' Sequential receipt number. It is sent as BrOznRac and left-padded to 8 digits by
    ''' Get_racun_FileName. Get_Racun_Storno leaves it at -1, so the cancelling receipt does not
    ''' inherit the number.
    ''' </summary>
    Public Racun_Broj As Integer
    ''' <summary>
    ''' Get_Racun_Copy copies this value, but a storno leaves it empty; no method in this class
    ''' reads it.
    ''' </summary>
    Public Racun_Full_Nr As String
    ''' <summary>
    ''' Issue date and time. It is sent as DatVrijeme by both request builders and formatted as
    ''' yyyyMMdd_HHmm in the QR link. New assigns Nothing, which for a VB Date is 1/1/0001 00:00.
    ''' </summary>
    Public Nadnevak_Vrijeme As Date
    ''' <summary>
    ''' Get_Racun_Storno copies Nadnevak_Dospijece but not Nadnevak_Dan, Nadnevak_Vrijeme or
    ''' Nadnevak_Isporuka, so those three keep New's Nothing on a storno.
    ''' </summary>
    Public Nadnevak_Dan As Date
    Public Nadnevak_Dospijece As Date
    Public Nadnevak_Isporuka As Date
    Public Djelatnik_ID As Integer
    Public Djelatnik_Name As String
    ''' <summary>
    ''' Sent as OibOper in both requests; an empty value produces an empty element rather than
    ''' leaving it out.
    ''' </summary>
    Public Djelatnik_OIB As String
    Public Djelatnik_Oznaka As String
    Public Djelatnik_Status As String
    Public Kasa_ID As Integer
    Public Kasa_Name As String
    ''' <summary>
    ''' Whole-receipt discount percentage. Recalculate_TOTALS_BY_ARTIKLI overwrites it from the
    ''' totals, so a value set directly lasts only until the next total recalculation.
    ''' </summary>
    Public Popust As Double
    'Racun PLACANJE vars 
    Public Racun_Placanje_ID As Integer
    ''' <summary>
    ''' Receipt payment type; the -1 from New marks that none has been chosen. Storno and copy both
    ''' carry the id, name and main category over unchanged.
    ''' </summary>
    Public Racun_Placanje_Name As String
    Public Racun_Placanje_MainCategory_ID As Integer
    ''' <summary>
    ''' Up to three split payments. GetNumberOfpPayTypes counts a slot as used when its Name is not
    ''' empty. The discount setters overwrite only slot 1's IZNOS with the new Total_Ukupno, and
    ''' Get_Racun_Storno negates all three IZNOS values.
    ''' </summary>
    Public Racun_Placanje_1_ID As Integer
    Public Racun_Placanje_1_Name As String
    Public Racun_Placanje_1_IZNOS As Double
    Public Racun_Placanje_2_ID As Integer
    Public Racun_Placanje_2_Name As String
    Public Racun_Placanje_2_IZNOS As Double
    Public Racun_Placanje_3_ID As Integer
    Public Racun_Placanje_3_Name As String
    Public Racun_Placanje_3_IZNOS As Double

    'Racun COMPANY vars
    Public Racun_Tvrtka_ID As Integer
    Public Racun_Tvrtka_Name As String
    Public Racun_Tvrtka_Address_Name As String
    Public Racun_Tvrtka_Address_Number As String
    Public Racun_Tvrtka_Mjesto_Name As String
    Public Racun_Tvrtka_Mjesto_PostanskiBroj As String
    Public Racun_Tvrtka_Drzava As String
    Public Racun_Tvrtka_MB As String
    ''' <summary>
    ''' Among the company fields, this is the only one the class reads. GetXML emits it as
    ''' OibPrimateljaRacuna when it is not empty; the tip request never sends it.
    ''' </summary>
    Public Racun_Tvrtka_OIB As String
    Public Racun_Tvrtka_Sifra As String
    Public Racun_Tvrtka_Porezni_Broj As String
    Public Racun_Tvrtka_Email As String
    Public Racun_Tvrtka_Kontakt_Osoba As String
    Public Napomena As String
    ''' <summary>
    ''' The Racun_Narucitelj_ fields are stored and copied by both Get_Racun_Copy and
    ''' Get_Racun_Storno; no calculation in this class reads them.
    ''' </summary>
    Public Racun_Narucitelj_ID As Integer
    Public Racun_Narucitelj_Name As String
    Public Racun_Narucitelj_Adresa As String
    Public Racun_Narucitelj_Mjesto As String
    Public Racun_Narucitelj_OIB As String
    Public Racun_Narucitelj_Napomena As String
    'Racun FINANCIJE vars
    Public Total_Povratna_Naknada As Double
    ''' <summary>
    ''' Sum of the item amounts before discount (rs_iznos_bez_popusta).
    ''' Recalculate_TOTALS_BY_ARTIKLI divides by it when deriving Popust.
    ''' </summary>
    Public Total_Bez_Popusta As Double
    ''' <summary>
    ''' Recalculate_TOTALS_BY_ARTIKLI sums this from the item rows' rs_pdv.
    ''' Recalculate_TOTALS_POREZI_BY_POREZI_DTABLE instead sums it from the PDV column of
    ''' PDV_DTable.
    ''' </summary>
    Public Total_PDV As Double
    ''' <summary>
    ''' Taxable base, never summed directly. Both total methods derive it as Total_Ukupno minus the
    ''' return fee, PDV, and the NEOPOREZIVO and PROLAZNA_STAVKA bases.
    ''' Recalculate_STAVKE_FOR_FISKALIZACIJA_2_CHECK reconciles the per-row net amounts against it.
    ''' </summary>
    Public Total_Osnovica As Double
    ''' <summary>
    ''' Gross rs_iznos of the gpdv_type 2 and 3 rows; the next field holds the same sum for
    ''' gpdv_type 4 rows.
    ''' </summary>
    Public Total_Osnovica_NEOPOREZIVO As Double
    Public Total_Osnovica_PROLAZNA_STAVKA As Double


    ''' <summary>
    ''' Gross receipt total including the return fee and PDV. Fiskalizacija_Check_Errors compares it
    ''' with bases plus PDV plus fee, and both request builders send it as IznosUkupno.
    ''' </summary>
    Public Total_Ukupno As Double


    'Only for special puprpose like Storno, Copy,...
    Public IsCopy As Boolean
    'Racun STAVKE
    Public StavkeRacunaDTable As DataTable
    ''' <summary>
    ''' Default view of StavkeRacunaDTable. Totals, item recalculation, recapitulation,
    ''' Get_Racun_Copy and the KPD check all walk this view, so a filter on it decides which rows
    ''' count. The discount setters and Get_Racun_Storno walk the table itself.
    ''' </summary>
    Public StavkeRacunaDView As DataView
    ''' <summary>
    ''' Holds one row per tax group id, with columns rs_gpdv_id_fk, gpdv_type, gpdv_name,
    ''' gpdv_text_porezne_obveze, gpdv_postotak, OSNOVICA, PDV and TOTAL, as written by the
    ''' AddOrUpdate helpers. It holds every gpdv_type, so the request builders send all of them.
    ''' </summary>
    Public PDV_DTable As DataTable
    ''' <summary>
    ''' These three tables have the same layout as PDV_DTable, split by gpdv_type (1; 2 or 3; 4).
    ''' New leaves them Nothing and only Recalculate_REKAPITULACIJA_POREZA creates them.
    ''' Recalculate_TOTALS_POREZI_BY_POREZI_DTABLE reads the last two.
    ''' </summary>
    Public PDV_DTable_POREZNA_STOPA As DataTable
    Public PDV_DTable_NEOPOREZIVO As DataTable
    Public PDV_DTable_PROLAZNA_STAVKA As DataTable

    'Varible for Fiskalizacija
    Public Fisk_uuid As String
    ''' <summary>
    ''' Sent as OznPosPr and used as the second part of the name built by Get_racun_FileName.
    ''' </summary>
    Public Fisk_ozn_pos_pros As String
    ''' <summary>
    ''' Sent as OznNapUr and used as the third part of the name built by Get_racun_FileName.
    ''' </summary>
    Public Fisk_ozn_nap_uredaja As String
    Public Fisk_fis_paragon_broj As String
    ''' <summary>
    ''' Sent as ZastKod. Get_Racun_QR_Code_Link uses it when Fisk_fis_jir is empty.
    ''' </summary>
    Public Fisk_zastitni_kod As String
    ''' <summary>
    ''' Only initialised and copied here; no method in this class reads it.
    ''' </summary>
    Public Fisk_storno_sign As String
    Public Fisk_racun_source_id As Integer 'npr. ako se ovaj ponovo broji onda kojem je zamijenio
    Public Fisk_racun_source_full_nr As String
    ''' <summary>
    ''' Code that both request builders place in NacinPlac.
    ''' </summary>
    Public Fisk_fis_np As String
    ''' <summary>
    ''' Tip request state. The uuid and send time fill the header of
    ''' Fiskalizacija_NAPOJNICE_XML_Get, and Fisk_Nap_Iznos and Fisk_Nap_np fill its Napojnica
    ''' block. The processing time, error, message and Fiskalizirano flag are filled by
    ''' Fiskalizacija_NAPOJNICE_Fill_Result.
    ''' </summary>
    Public Fisk_Nap_uuid As String
    Public Fisk_Nap_vrijeme_slanja As Date
    Public Fisk_Nap_vrijeme_obrade As Date
    ''' <summary>
    ''' Get_Racun_Storno negates this amount, like the receipt amounts, while it copies the tip's
    ''' payment fields unchanged.
    ''' </summary>
    Public Fisk_Nap_Iznos As Double
    Public Fisk_Nap_Placanje_ID As Integer
    Public Fisk_Nap_Placanje_Name As String
    Public Fisk_Nap_Placanje_MainCategory_ID As Integer
    ''' <summary>
    ''' Payment code written as nacinPlacanjaNapojnice in the tip request.
    ''' </summary>
    Public Fisk_Nap_np As String
    ''' <summary>
    ''' Set by Fiskalizacija_NAPOJNICE_Fill_Result according to whether an error text came back;
    ''' both copy methods carry it over unchanged.
    ''' </summary>
    Public Fisk_Nap_Fiskalizirano As Boolean
    Public Fisk_Nap_NaknadnaDostava As Boolean
    Public Fisk_Nap_greska As String
    Public Fisk_Nap_Poruka As String
    ''' <summary>
    ''' Sent as NakDost, written as lowercase true or false.
    ''' </summary>
    Public Fisk_naknadna_dostava As Boolean
    Public Fisk_fis_vrijeme_slanja As Date
    ''' <summary>
    ''' Filled from the first tns:Jir element of the response. It becomes Nothing, not "", when the
    ''' response has no such element.
    ''' </summary>
    Public Fisk_fis_jir As String
    Public Fisk_fis_vrijeme_obrade As Date
    Public Fisk_greska As String

    ''' <summary>
    ''' Request, signed request, SOAP-wrapped request and response documents. Only XML_result is
    ''' read in this class: every response parser takes its elements from it, so it must hold the
    ''' response before FillResultData or Fiskalizacija_NAPOJNICE_Fill_Result runs.
    ''' </summary>
    Public XML_zahtjev As XmlDocument
    Public XML_zahtjev_potpisani As XmlDocument
    Public XML_zahtjev_with_SOAP As XmlDocument
    Public XML_result As XmlDocument
    Public Error_Desc_Fisk As String
    Public tmp_var As String

    ''' <summary>
    ''' The Fisk2_ status fields start empty from New and are not copied by Get_Racun_Copy or
    ''' Get_Racun_Storno.
    ''' </summary>
    Public Fisk2_ID As String
    Public Fisk2_STATUS As String
    Public Fisk2_MESSAGE As String
    Public Fisk2_ERROR As String
    Public Fisk2_POSREDNIK As String
    ''' <summary>
    ''' Starts as BEZ_FISKALIZACIJE; no method in this class branches on it.
    ''' </summary>
    Public Fisk_Type As Enum_TIP_FISKALIZACIJE
    ''' <summary>
    ''' Defaults to True. The request builders and Fiskalizacija_Check_Errors decide by
    ''' varConfig_FISKALIZACIJA.v_U_Sustavu_PDV, not by this field.
    ''' </summary>
    Public U_Sustavu_PDVa As Boolean

    'Druge precalculated
    Public StavkeRacunaDTable_Fisk2 As DataTable
    ''' <summary>
    ''' Filled by Recalculate_REKAPITULACIJA_POREZA from the gpdv_text_porezne_obveze of the first
    ''' row of the matching types, then trimmed.
    ''' </summary>
    Public Text_Porezne_Obveze_NEOPOREZIVO As String
    Public Text_Porezne_Obveze_PROLAZNA_STAVKA As String

    ''' <summary>
    ''' Scratch values for Set_Popust_STAVKA_CIJENA and Set_Popust_STAVKA_POSTOTAK. Each call
    ''' overwrites them before using them, and no other method reads them.
    ''' </summary>
    Private var_pdv_postotak As Double
    Private var_cijena_artikla_bez_popusta As Double
    Private var_cijena_artikla As Double
    Private var_kolicina As Double
    Private var_popust As Double
    Private var_iznos_bez_popusta As Double
    Private var_iznos As Double
    Private var_pdv_iznos As Double
    Private var_povratna_naknada As Double
    Private var_povratna_naknada_tot As Double
#End Region

#Region " Racun "



    ''' <summary>
    ''' Sets every id to -1, strings to "", amounts to 0 and dates to Nothing. It then creates the
    ''' empty item table, its default view and an empty PDV_DTable, so totals and recapitulation can
    ''' run on a fresh receipt. The three type-split tax tables and StavkeRacunaDTable_Fisk2 stay
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        Me.Racun_ID = -1
        Me.Racun_Broj = -1
        Me.Racun_Full_Nr = ""
        Me.Nadnevak_Vrijeme = Nothing
        Me.Nadnevak_Dan = Nothing
        Me.Nadnevak_Isporuka = Nothing
        Me.Djelatnik_ID = -1
        Me.Djelatnik_Name = ""
        Me.Djelatnik_OIB = ""
        Me.Djelatnik_Oznaka = ""
        Me.Djelatnik_Status = ""

        Me.Kasa_ID = -1
        Me.Kasa_Name = ""
        Me.Popust = 0
        'Racun PLACANJE vars 
        Me.Racun_Placanje_ID = -1
        Me.Racun_Placanje_Name = ""
        Me.Racun_Placanje_MainCategory_ID = -1
        Me.Racun_Placanje_1_ID = -1
        Me.Racun_Placanje_1_Name = ""
        Me.Racun_Placanje_1_IZNOS = 0
        Me.Racun_Placanje_2_ID = -1
        Me.Racun_Placanje_2_Name = ""
        Me.Racun_Placanje_2_IZNOS = 0
        Me.Racun_Placanje_3_ID = -1
        Me.Racun_Placanje_3_Name = ""
        Me.Racun_Placanje_3_IZNOS = 0

        'Racun COMPANY vars
        Me.Racun_Tvrtka_ID = -1
        Me.Racun_Tvrtka_Name = ""
        Me.Racun_Tvrtka_Address_Name = ""
        Me.Racun_Tvrtka_Address_Number = ""
        Me.Racun_Tvrtka_Mjesto_Name = ""
        Me.Racun_Tvrtka_Mjesto_PostanskiBroj = ""
        Me.Racun_Tvrtka_Drzava = ""
        Me.Racun_Tvrtka_MB = ""
        Me.Racun_Tvrtka_OIB = ""
        Me.Racun_Tvrtka_Sifra = ""
        Me.Racun_Tvrtka_Porezni_Broj = ""
        Me.Racun_Tvrtka_Email = ""
        Me.Racun_Tvrtka_Kontakt_Osoba = ""
        Me.Nadnevak_Dospijece = Nothing
        Me.Napomena = ""
        Me.Racun_Narucitelj_ID = -1
        Me.Racun_Narucitelj_Name = ""
        Me.Racun_Narucitelj_Adresa = ""
        Me.Racun_Narucitelj_Mjesto = ""
        Me.Racun_Narucitelj_Napomena = ""
        Me.Racun_Narucitelj_OIB = ""

        'Racun FINANCIJE vars
        Me.Total_Povratna_Naknada = 0
        Me.Total_Bez_Popusta = 0
        Me.Total_PDV = 0
        Me.Total_Osnovica = 0
        Me.Total_Osnovica_NEOPOREZIVO = 0
        Me.Total_Osnovica_PROLAZNA_STAVKA = 0
        Me.Total_Ukupno = 0

        'Varible for Fiskalizacija
        Me.Fisk_uuid = ""
        Me.Fisk_ozn_pos_pros = ""
        Me.Fisk_ozn_nap_uredaja = ""
        Me.Fisk_fis_paragon_broj = ""
        Me.Fisk_zastitni_kod = ""
        Me.Fisk_storno_sign = ""
        Me.Fisk_racun_source_id = -1
        Me.Fisk_racun_source_full_nr = ""
        Me.Fisk_fis_np = ""
        Me.Fisk_Nap_uuid = ""
        Me.Fisk_Nap_vrijeme_slanja = Nothing
        Me.Fisk_Nap_vrijeme_obrade = Nothing
        Me.Fisk_Nap_Iznos = 0
        Me.Fisk_Nap_Placanje_ID = -1
        Me.Fisk_Nap_Placanje_Name = ""
        Me.Fisk_Nap_np = ""
        Me.Fisk_Nap_Fiskalizirano = False
        Me.Fisk_Nap_NaknadnaDostava = False
        Me.Fisk_naknadna_dostava = False
        Me.Fisk_fis_vrijeme_slanja = Nothing
        Me.Fisk_fis_jir = ""
        Me.Fisk_fis_vrijeme_obrade = Nothing
        Me.Fisk_greska = ""

        'DATA TABLES
        Me.StavkeRacunaDTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RACUN_STAVKE
        'EMPTY DATA VIEWS
        Me.StavkeRacunaDView = StavkeRacunaDTable.DefaultView
        ' Recalculate_REKAPITULACIJA_POREZA replaces this table with a fresh empty one on every
        ' run.
        Me.PDV_DTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RACUN_STAVKE_POREZI

        Me.Fisk2_ID = ""
        Me.Fisk2_STATUS = ""
        Me.Fisk2_MESSAGE = ""
        Me.Fisk2_ERROR = ""
        Me.Fisk2_POSREDNIK = ""
        Me.Fisk2_BROJ_NARUDZBENICE = ""
        Me.Fisk_Type = Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE
        Me.U_Sustavu_PDVa = True
    End Sub
    ''' <summary>
    ''' Builds the cancelling receipt. Identity fields stay at New's defaults: Racun_ID, number,
    ''' dates other than due date, employee, cash register, UUIDs, JIR and ZKI. Payment, company,
    ''' customer and tip data are copied, and every amount is multiplied by -1. Item rows get
    ''' negated quantities and amounts but keep their positive unit prices, so a later
    ''' Recalculate_STAVKE reproduces the negative amounts from negative quantity times price.
    ''' </summary>
    Public Function Get_Racun_Storno() As cls_main_RACUN
        Dim NewRacun As New cls_main_RACUN

        NewRacun.Popust = Me.Popust

        'Racun PLACANJE vars 
        NewRacun.Racun_Placanje_ID = Me.Racun_Placanje_ID
        NewRacun.Racun_Placanje_Name = Me.Racun_Placanje_Name
        NewRacun.Racun_Placanje_MainCategory_ID = Me.Racun_Placanje_MainCategory_ID
        NewRacun.Racun_Placanje_1_ID = Me.Racun_Placanje_1_ID
        NewRacun.Racun_Placanje_1_Name = Me.Racun_Placanje_1_Name
        ' Example: a payment of 12.50 becomes -12.50, while its id and name stay the same.
        NewRacun.Racun_Placanje_1_IZNOS = Me.Racun_Placanje_1_IZNOS * -1
        NewRacun.Racun_Placanje_2_ID = Me.Racun_Placanje_2_ID
        NewRacun.Racun_Placanje_2_Name = Me.Racun_Placanje_2_Name
        NewRacun.Racun_Placanje_2_IZNOS = Me.Racun_Placanje_2_IZNOS * -1
        NewRacun.Racun_Placanje_3_ID = Me.Racun_Placanje_3_ID
        NewRacun.Racun_Placanje_3_Name = Me.Racun_Placanje_3_Name
        NewRacun.Racun_Placanje_3_IZNOS = Me.Racun_Placanje_3_IZNOS * -1

        NewRacun.Racun_Tvrtka_ID = Me.Racun_Tvrtka_ID
        NewRacun.Racun_Tvrtka_Name = Me.Racun_Tvrtka_Name
        NewRacun.Racun_Tvrtka_Address_Name = Me.Racun_Tvrtka_Address_Name
        NewRacun.Racun_Tvrtka_Address_Number = Me.Racun_Tvrtka_Address_Number
        NewRacun.Racun_Tvrtka_Mjesto_Name = Me.Racun_Tvrtka_Mjesto_Name
        NewRacun.Racun_Tvrtka_Mjesto_PostanskiBroj = Me.Racun_Tvrtka_Mjesto_PostanskiBroj
        NewRacun.Racun_Tvrtka_Drzava = Me.Racun_Tvrtka_Drzava
        NewRacun.Racun_Tvrtka_MB = Me.Racun_Tvrtka_MB
        NewRacun.Racun_Tvrtka_OIB = Me.Racun_Tvrtka_OIB
        NewRacun.Racun_Tvrtka_Sifra = Me.Racun_Tvrtka_Sifra
        NewRacun.Racun_Tvrtka_Porezni_Broj = Me.Racun_Tvrtka_Porezni_Broj
        NewRacun.Racun_Tvrtka_Email = Me.Racun_Tvrtka_Email
        NewRacun.Racun_Tvrtka_Kontakt_Osoba = Me.Racun_Tvrtka_Kontakt_Osoba
        NewRacun.Nadnevak_Dospijece = Me.Nadnevak_Dospijece
        NewRacun.Napomena = Me.Napomena
        NewRacun.Racun_Narucitelj_ID = Me.Racun_Narucitelj_ID
        NewRacun.Racun_Narucitelj_Name = Me.Racun_Narucitelj_Name
        NewRacun.Racun_Narucitelj_Adresa = Me.Racun_Narucitelj_Adresa
        NewRacun.Racun_Narucitelj_Mjesto = Me.Racun_Narucitelj_Mjesto
        NewRacun.Racun_Narucitelj_Napomena = Me.Racun_Narucitelj_Napomena
        NewRacun.Racun_Narucitelj_OIB = Me.Racun_Narucitelj_OIB

        'Racun FINANCIJE vars
        NewRacun.Total_Povratna_Naknada = Me.Total_Povratna_Naknada * -1
        NewRacun.Total_Bez_Popusta = Me.Total_Bez_Popusta * -1
        NewRacun.Total_PDV = Me.Total_PDV * -1
        NewRacun.Total_Osnovica = Me.Total_Osnovica * -1
        NewRacun.Total_Osnovica_NEOPOREZIVO = Me.Total_Osnovica_NEOPOREZIVO * -1
        NewRacun.Total_Osnovica_PROLAZNA_STAVKA = Me.Total_Osnovica_PROLAZNA_STAVKA * -1
        NewRacun.Total_Ukupno = Me.Total_Ukupno * -1

        'Varible for Fiskalizacija
        NewRacun.Fisk_Nap_Iznos = Me.Fisk_Nap_Iznos * -1
        NewRacun.Fisk_Nap_Placanje_ID = Me.Fisk_Nap_Placanje_ID
        NewRacun.Fisk_Nap_Placanje_Name = Me.Fisk_Nap_Placanje_Name
        NewRacun.Fisk_Nap_Placanje_MainCategory_ID = Me.Fisk_Nap_Placanje_MainCategory_ID
        NewRacun.Fisk_Nap_np = Me.Fisk_Nap_np
        NewRacun.Fisk_Nap_Fiskalizirano = Me.Fisk_Nap_Fiskalizirano
        NewRacun.Fisk_Nap_NaknadnaDostava = Me.Fisk_Nap_NaknadnaDostava
        'DATATABLES

        NewRacun.PDV_DTable = Me.PDV_DTable.Copy

        NewRacun.StavkeRacunaDTable = Me.StavkeRacunaDTable.Copy
        ' The view is rebuilt on the copied table; the view created in New still points to the
        ' empty table that New made.
        NewRacun.StavkeRacunaDView = NewRacun.StavkeRacunaDTable.DefaultView

        Dim i As Integer
        ' Each tax row's base, PDV and total are negated and rounded to 2 places. Rate, type and
        ' name are left as they are.
        For i = 0 To NewRacun.PDV_DTable.Rows.Count - 1
            NewRacun.PDV_DTable.Rows(i).Item("OSNOVICA") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(NewRacun.PDV_DTable.Rows(i).Item("OSNOVICA")) * -1, 2)
            NewRacun.PDV_DTable.Rows(i).Item("PDV") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(NewRacun.PDV_DTable.Rows(i).Item("PDV")) * -1, 2)
            NewRacun.PDV_DTable.Rows(i).Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(NewRacun.PDV_DTable.Rows(i).Item("TOTAL")) * -1, 2)
        Next
        For i = 0 To NewRacun.StavkeRacunaDTable.Rows.Count - 1
            ' Quantity is negated and rounded to 3 places, so 2.5 becomes -2.5, while amounts are
            ' rounded to 2 places. rs_cijena, rs_cijena_bez_popusta and rs_pov_naknada are not
            ' touched.
            NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_kolicina") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_kolicina")) * -1, 3)
            NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_iznos_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_iznos_bez_popusta")) * -1, 2)
            NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_pdv")) * -1, 2)
            NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_iznos") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_iznos")) * -1, 2)
            NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_tot_pov_naknada") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(NewRacun.StavkeRacunaDTable.Rows(i).Item("rs_tot_pov_naknada")) * -1, 2)

        Next
        Return NewRacun


    End Function
    ''' <summary>
    ''' Copies the header, payment, company, customer and total fields and the listed fiscal fields
    ''' as stored, and duplicates PDV_DTable. Item rows are filtered as described below. Totals are
    ''' not recomputed from the rows that remain.
    ''' </summary>
    Public Function Get_Racun_Copy() As cls_main_RACUN
        Dim NewRacun As New cls_main_RACUN
        NewRacun.Racun_ID = Me.Racun_ID
        NewRacun.Racun_Broj = Me.Racun_Broj
        NewRacun.Racun_Full_Nr = Me.Racun_Full_Nr
        NewRacun.Nadnevak_Vrijeme = Me.Nadnevak_Vrijeme
        NewRacun.Nadnevak_Dan = Me.Nadnevak_Dan
        NewRacun.Nadnevak_Isporuka = Me.Nadnevak_Isporuka
        NewRacun.Djelatnik_ID = Me.Djelatnik_ID
        NewRacun.Djelatnik_OIB = Me.Djelatnik_OIB
        NewRacun.Djelatnik_Oznaka = Me.Djelatnik_Oznaka
        NewRacun.Djelatnik_Status = Me.Djelatnik_Status
        NewRacun.Djelatnik_Name = Me.Djelatnik_Name
        NewRacun.Kasa_ID = Me.Kasa_ID
        NewRacun.Kasa_Name = Me.Kasa_Name
        NewRacun.Popust = Me.Popust

        'Racun PLACANJE vars 
        NewRacun.Racun_Placanje_ID = Me.Racun_Placanje_ID
        NewRacun.Racun_Placanje_Name = Me.Racun_Placanje_Name
        NewRacun.Racun_Placanje_MainCategory_ID = Me.Racun_Placanje_MainCategory_ID
        NewRacun.Racun_Placanje_1_ID = Me.Racun_Placanje_1_ID
        NewRacun.Racun_Placanje_1_Name = Me.Racun_Placanje_1_Name
        NewRacun.Racun_Placanje_1_IZNOS = Me.Racun_Placanje_1_IZNOS
        NewRacun.Racun_Placanje_2_ID = Me.Racun_Placanje_2_ID
        NewRacun.Racun_Placanje_2_Name = Me.Racun_Placanje_2_Name
        NewRacun.Racun_Placanje_2_IZNOS = Me.Racun_Placanje_2_IZNOS
        NewRacun.Racun_Placanje_3_ID = Me.Racun_Placanje_3_ID
        NewRacun.Racun_Placanje_3_Name = Me.Racun_Placanje_3_Name
        NewRacun.Racun_Placanje_3_IZNOS = Me.Racun_Placanje_3_IZNOS

        NewRacun.Racun_Tvrtka_ID = Me.Racun_Tvrtka_ID
        NewRacun.Racun_Tvrtka_Name = Me.Racun_Tvrtka_Name
        NewRacun.Racun_Tvrtka_Address_Name = Me.Racun_Tvrtka_Address_Name
        NewRacun.Racun_Tvrtka_Address_Number = Me.Racun_Tvrtka_Address_Number
        NewRacun.Racun_Tvrtka_Mjesto_Name = Me.Racun_Tvrtka_Mjesto_Name
        NewRacun.Racun_Tvrtka_Mjesto_PostanskiBroj = Me.Racun_Tvrtka_Mjesto_PostanskiBroj
        NewRacun.Racun_Tvrtka_Drzava = Me.Racun_Tvrtka_Drzava
        NewRacun.Racun_Tvrtka_MB = Me.Racun_Tvrtka_MB
        NewRacun.Racun_Tvrtka_OIB = Me.Racun_Tvrtka_OIB
        NewRacun.Racun_Tvrtka_Sifra = Me.Racun_Tvrtka_Sifra
        NewRacun.Racun_Tvrtka_Porezni_Broj = Me.Racun_Tvrtka_Porezni_Broj
        NewRacun.Racun_Tvrtka_Email = Me.Racun_Tvrtka_Email
        NewRacun.Racun_Tvrtka_Kontakt_Osoba = Me.Racun_Tvrtka_Kontakt_Osoba
        NewRacun.Nadnevak_Dospijece = Me.Nadnevak_Dospijece
        NewRacun.Napomena = Me.Napomena
        NewRacun.Racun_Narucitelj_ID = Me.Racun_Narucitelj_ID
        NewRacun.Racun_Narucitelj_Name = Me.Racun_Narucitelj_Name
        NewRacun.Racun_Narucitelj_Adresa = Me.Racun_Narucitelj_Adresa
        NewRacun.Racun_Narucitelj_Mjesto = Me.Racun_Narucitelj_Mjesto
        NewRacun.Racun_Narucitelj_Napomena = Me.Racun_Narucitelj_Napomena
        NewRacun.Racun_Narucitelj_OIB = Me.Racun_Narucitelj_OIB

        'Racun FINANCIJE vars
        NewRacun.Total_Povratna_Naknada = Me.Total_Povratna_Naknada
        NewRacun.Total_Bez_Popusta = Me.Total_Bez_Popusta
        NewRacun.Total_PDV = Me.Total_PDV
        NewRacun.Total_Osnovica = Me.Total_Osnovica
        NewRacun.Total_Osnovica_NEOPOREZIVO = Me.Total_Osnovica_NEOPOREZIVO
        NewRacun.Total_Osnovica_PROLAZNA_STAVKA = Me.Total_Osnovica_PROLAZNA_STAVKA
        NewRacun.Total_Ukupno = Me.Total_Ukupno

        'Varible for Fiskalizacija
        NewRacun.Fisk_uuid = Me.Fisk_uuid
        NewRacun.Fisk_fis_vrijeme_slanja = Me.Fisk_fis_vrijeme_slanja
        NewRacun.Fisk_fis_vrijeme_obrade = Me.Fisk_fis_vrijeme_obrade
        NewRacun.Fisk_fis_jir = Me.Fisk_fis_jir
        NewRacun.Fisk_fis_paragon_broj = Me.Fisk_fis_paragon_broj
        NewRacun.Fisk_ozn_pos_pros = Me.Fisk_ozn_pos_pros
        NewRacun.Fisk_ozn_nap_uredaja = Me.Fisk_ozn_nap_uredaja
        NewRacun.Fisk_zastitni_kod = Me.Fisk_zastitni_kod
        NewRacun.Fisk_naknadna_dostava = Me.Fisk_naknadna_dostava
        NewRacun.Fisk_storno_sign = Me.Fisk_storno_sign
        NewRacun.Fisk_racun_source_id = Me.Fisk_racun_source_id
        NewRacun.Fisk_fis_np = Me.Fisk_fis_np
        NewRacun.Fisk_Nap_uuid = Me.Fisk_Nap_uuid
        NewRacun.Fisk_Nap_vrijeme_slanja = Me.Fisk_Nap_vrijeme_slanja
        NewRacun.Fisk_Nap_vrijeme_obrade = Me.Fisk_Nap_vrijeme_obrade
        NewRacun.Fisk_Nap_Iznos = Me.Fisk_Nap_Iznos
        NewRacun.Fisk_Nap_Placanje_ID = Me.Fisk_Nap_Placanje_ID
        NewRacun.Fisk_Nap_Placanje_Name = Me.Fisk_Nap_Placanje_Name
        NewRacun.Fisk_Nap_Placanje_MainCategory_ID = Me.Fisk_Nap_Placanje_MainCategory_ID
        NewRacun.Fisk_Nap_np = Me.Fisk_Nap_np
        NewRacun.Fisk_Nap_Fiskalizirano = Me.Fisk_Nap_Fiskalizirano
        NewRacun.Fisk_Nap_NaknadnaDostava = Me.Fisk_Nap_NaknadnaDostava
        NewRacun.Fisk_fis_np = Me.Fisk_fis_np
        'DATATABLES

        NewRacun.PDV_DTable = Me.PDV_DTable.Copy

        ' Only rows visible through this receipt's view are considered. ImportRow adds each one to
        ' the empty table that New created for NewRacun, matching columns by name.
        For Each dr As DataRowView In Me.StavkeRacunaDView
            Dim quant As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(dr.Item("rs_kolicina"))
            ' Rows with no article id are left out, and so are rows whose quantity converts to 0.
            If dr.Item("rs_artikal_id_fk") Is DBNull.Value Then
                'skip mandatory discount
            Else
                If quant = 0 Then
                Else
                    NewRacun.StavkeRacunaDTable.ImportRow(dr.Row)
                End If
            End If

        Next
        NewRacun.StavkeRacunaDView = NewRacun.StavkeRacunaDTable.DefaultView

        Return NewRacun


    End Function
    ''' <summary>
    ''' Returns 0 to 3, counting each payment slot whose Name is not empty. Slots are counted
    ''' independently, so slot 3 alone gives 1. If anything throws, it returns 1.
    ''' </summary>
    Public Function GetNumberOfpPayTypes() As Integer
        Dim ret_val As Integer
        Dim payn_num As Integer = 0
        Try

            If Racun_Placanje_1_Name <> "" Then
                payn_num += 1
            End If
            If Racun_Placanje_2_Name <> "" Then
                payn_num += 1
            End If
            If Racun_Placanje_3_Name <> "" Then
                payn_num += 1
            End If
            ret_val = payn_num
            Return ret_val
        Catch ex As Exception
            ret_val = 1
            Return ret_val
        End Try
    End Function
    ''' <summary>
    ''' Returns "" when every check passes; otherwise it returns the Croatian message of the first
    ''' failed check, and an exception returns its own message. Checks run in this order: zero or
    ''' non-zero rate against the PDV-system setting, each row's PDV against base × rate, the grand
    ''' total, and a single tax type. It reads PDV_DTable as filled by
    ''' Recalculate_REKAPITULACIJA_POREZA.
    ''' </summary>
    Public Function Fiskalizacija_Check_Errors() As String
        Dim tmp_ret_val As String = ""
        Try

            'PROVJERA:2
            'IZRACUN SUMA PDV PORESKIH STAVKI
            Dim i As Integer
            Dim RowCount As Integer
            Dim gpdv_type As Integer
            Dim gpdv_percent As Double
            Dim osnova As Double
            Dim pdv_amount As Double
            Dim pdv_amount_calc As Double
            Dim total_sum_pdv As Double = 0
            Dim total_pdv_amount As Double = 0
            Dim total_osnovica As Double = 0
            Dim total_amount As Double = 0
            Dim retValCompare As Boolean
            Dim StopaPDV As Integer
            Dim new_StopaPDV As Integer
            RowCount = Me.PDV_DTable.Rows.Count
            ' With an empty PDV_DTable the per-row checks are skipped, and the total check
            ' compares Total_Povratna_Naknada alone with Total_Ukupno.
            If RowCount <> 0 Then
                For i = 0 To Me.PDV_DTable.Rows.Count - 1
                    'Gpdv_id
                    gpdv_type = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.PDV_DTable.Rows(i).Item("gpdv_type"))
                    gpdv_percent = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("gpdv_postotak"))
                    osnova = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("OSNOVICA"))
                    pdv_amount = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("PDV"))

                    'CHECK PDV STOPA - ERRORS
                    'ERR: 15
                    'Kada se radi o porezu sa stopom oporezivanja 0 - ALI stopa PDVa ne smije biti 0 ako se ne radi o sustavu PDVa
                    If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_PROVJERA_PDV_GRUPA = True Then
                        ' Only type 1 rows are checked against the setting. A 0% type 1 row fails
                        ' when the subject is in the PDV system, and a 25% row fails when it is
                        ' not.
                        If gpdv_type = 1 Then
                            If mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(gpdv_percent, 2) = 0 And varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                                'Greška u porezima. Subjekt je u sustavu PDV-a, a račun sadrži stopu PDV-a koja je 0(%).
                                tmp_ret_val = "Greška u porezima. Subjekt je u sustavu PDV-a, a račun sadrži stopu PDV-a koja je 0(%)."
                                Return tmp_ret_val
                            ElseIf mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(gpdv_percent, 2) <> 0 And varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = False Then
                                'Greška u porezima. Subjekt nije u sustavu PDV-a, a račun sadrži stopu PDV-a koja nije 0(%).
                                tmp_ret_val = "Greška u porezima. Subjekt nije u sustavu PDV-a, a račun sadrži stopu PDV-a koja nije 0(%)."
                                Return tmp_ret_val
                            End If
                        End If
                    End If
                    'END CHECK PDV STOPA - ERRORS

                    pdv_amount_calc = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((osnova * gpdv_percent) / 100, 2)

                    ' total_sum_pdv accumulates the bases, not PDV. Together with total_pdv_amount
                    ' it rebuilds the gross amount used in the total check.
                    total_pdv_amount = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(total_pdv_amount + pdv_amount, 2)
                    total_sum_pdv = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(total_sum_pdv + osnova, 2)

                    ' The first row outside the tolerance returns at once, so later rows are not
                    ' checked.
                    retValCompare = IsNumberEqual(pdv_amount, pdv_amount_calc)
                    If retValCompare = False Then
                        tmp_ret_val = "Greška u poreznoj formuli za PDV porez."
                        Return tmp_ret_val
                    End If


                Next i

            End If
            ' Example: bases 29.60 + PDV 7.40 + fee 0.50 = 37.50, which must match Total_Ukupno
            ' within the tolerance. Bases of type 2 to 4 rows are included because PDV_DTable
            ' holds all types.
            total_amount = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(total_sum_pdv + total_pdv_amount + Me.Total_Povratna_Naknada, 2)
            retValCompare = IsNumberEqual(total_amount, Me.Total_Ukupno)
            If retValCompare = False Then
                tmp_ret_val = "Greška u poreznoj formuli za ukupne vrijednosti računa."
                Return tmp_ret_val
            End If
            'PROVJERA:3 - ima ih 7
            'U jednom računu su moguće kombinacije sa PDV stopom i oslobođenjem od PDV-a.
            new_StopaPDV = -1
            StopaPDV = -1
            For Each RowX As DataRow In Me.PDV_DTable.Rows
                StopaPDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(RowX("gpdv_type"))
                If StopaPDV <> 4 Then
                    If new_StopaPDV <> -1 Then
                        If new_StopaPDV <> StopaPDV Then
                            'Akcija nije dozvoljena! Račun ne smije sadržavati više tipova poreznih stopa!
                            tmp_ret_val = "Akcija nije dozvoljena! Račun ne smije sadržavati više tipova poreznih stopa!"
                            Return tmp_ret_val
                        End If
                    End If
                    new_StopaPDV = StopaPDV
                End If
            Next


            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Compares two amounts with a tolerance of 0.01 per row of StavkeRacunaDTable, counting all
    ''' rows, not only visible ones. With 3 rows, 25.00 against 25.02 passes and 25.00 against 25.04
    ''' fails. With no rows, the rounded difference must be exactly 0.
    ''' </summary>
    Private Function IsNumberEqual(in_num1 As Double, in_num2 As Double) As Boolean
        Dim retVal As Boolean
        'Max difference is 0.01 per row - it depends on rounding 
        Dim diff As Double = System.Math.Abs(mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(in_num1 - in_num2, 2))
        If diff > (Me.StavkeRacunaDTable.Rows.Count * 0.01) Then
            retVal = False
        Else
            retVal = True
        End If
        Return retVal
    End Function
    ''' <summary>
    ''' Builds "RN_" + Fisk_ozn_pos_pros + "_" + Fisk_ozn_nap_uredaja + "_" + the 8-digit number. On
    ''' an exception it returns the exception message in place of a name.
    ''' </summary>
    Public Function Get_racun_FileName() As String
        Try

            Dim racun_nr_8digit As String

            'ozn_pos_pros ozn_nap_uredaja broj_racuna
            'RN_4_1_00009102
            racun_nr_8digit = Me.Racun_Broj.ToString
            ' Left-pads with zeros to at least 8 characters, so 9102 becomes 00009102 and -1
            ' becomes 000000-1. A number with more than 8 digits is kept whole.
            While racun_nr_8digit.Length < 8
                racun_nr_8digit = "0" + racun_nr_8digit

            End While
            Dim FileName As String = "RN_" + Me.Fisk_ozn_pos_pros + "_" + Me.Fisk_ozn_nap_uredaja + "_" + racun_nr_8digit
            Return FileName
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Returns a query-string link to a fixed base address. It carries the JIR, or the ZKI when
    ''' there is no JIR, plus the issue time and the amount, and it returns "" when both codes are
    ''' empty. A JIR left as Nothing by XML_DohvatiJIR compares equal to "" under VB string rules,
    ''' so the ZKI branch is taken.
    ''' </summary>
    Public Function Get_Racun_QR_Code_Link() As String
        Dim qr_string As String = ""
        Dim usCulture As New System.Globalization.CultureInfo("hr-HR", False)
        Dim myNumberFormatInfo As System.Globalization.NumberFormatInfo = usCulture.NumberFormat
        Dim strCur As String

        ' Sets a comma decimal separator and no group separator; the lines below strip separators
        ' anyway, leaving only digits and any sign.
        myNumberFormatInfo.NumberDecimalSeparator = ","
        myNumberFormatInfo.NumberGroupSeparator = ""
        myNumberFormatInfo.NumberDecimalDigits = 2
        qr_string = "https://porezna.gov.hr/rn?"
        If Me.Fisk_fis_jir <> "" Then
            qr_string = qr_string + "jir=" + Me.Fisk_fis_jir
        ElseIf Me.Fisk_zastitni_kod <> "" Then
            qr_string = qr_string + "zki=" + Me.Fisk_zastitni_kod
        Else
            Return ""
        End If

        ' Produces the amount in cents without separators: 37.50 formats as "37,50" and ends as
        ' "3750", and a storno total of -37.50 gives "-3750".
        strCur = Me.Total_Ukupno.ToString("0.00", myNumberFormatInfo)
        strCur = strCur.Replace(",", "")
        strCur = strCur.Replace(".", "")

        ' The time has minute precision; a receipt issued at 14:05 ends in _1405.
        qr_string = qr_string + "&datv=" + (Me.Nadnevak_Vrijeme.ToString("yyyyMMdd_HHmm"))
        qr_string = qr_string + "&izn=" + strCur
        Return qr_string
    End Function
    ''' <summary>
    ''' Zeroes every total, then sums rs_tot_pov_naknada, rs_iznos_bez_popusta, rs_pdv and rs_iznos
    ''' over the visible rows. rs_iznos is also split by gpdv_type into the NEOPOREZIVO (2, 3) and
    ''' PROLAZNA_STAVKA (4) bases. Base and Popust are derived afterwards, and everything is rounded
    ''' to 2 places. An exception is swallowed, leaving whatever partial sums had been reached.
    ''' </summary>
    Public Sub Recalculate_TOTALS_BY_ARTIKLI()
        Try
            Dim i As Integer
            Dim GpdvType As Integer
            Total_Povratna_Naknada = 0
            Total_Bez_Popusta = 0
            Total_PDV = 0
            Total_Osnovica = 0
            Total_Osnovica_NEOPOREZIVO = 0
            Total_Osnovica_PROLAZNA_STAVKA = 0
            Total_Ukupno = 0
            ' With no view, every total stays 0, and because Total_Bez_Popusta is then 0, Popust
            ' is set to 0.
            If Not Me.StavkeRacunaDView Is Nothing Then

                Dim rowcnt As Integer = Me.StavkeRacunaDView.Count
                For i = 0 To rowcnt - 1
                    Total_Povratna_Naknada += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_tot_pov_naknada"))
                    Total_Bez_Popusta += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_iznos_bez_popusta"))
                    Total_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_pdv"))
                    Total_Ukupno += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_iznos"))
                    GpdvType = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.StavkeRacunaDView.Item(i).Item("gpdv_type"))
                    If GpdvType = 2 Or GpdvType = 3 Then
                        Me.Total_Osnovica_NEOPOREZIVO += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_iznos"))
                    ElseIf GpdvType = 4 Then
                        Me.Total_Osnovica_PROLAZNA_STAVKA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_iznos"))
                    End If

                Next

            End If
            ' Example: Ukupno 130.00, fee 0.50, PDV 20.00, NEOPOREZIVO 9.50 and PROLAZNA 0 give
            ' Osnovica 100.00. It is computed from the unrounded sums and then rounded.
            Total_Osnovica = Total_Ukupno - Total_Povratna_Naknada - Total_PDV - Total_Osnovica_NEOPOREZIVO - Total_Osnovica_PROLAZNA_STAVKA

            Total_Osnovica = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Osnovica, 2)

            ' Popust uses the unrounded sums: Bez_Popusta 200.00 and Ukupno 180.00 give 100 - 90 =
            ' 10. The zero check avoids dividing by zero on an empty or zero-priced receipt.
            If Total_Bez_Popusta <> 0 Then
                Popust = 100 - ((100 * Total_Ukupno) / Total_Bez_Popusta)
            Else
                Popust = 0
            End If


            Total_Povratna_Naknada = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Povratna_Naknada, 2)
            Popust = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Popust, 2)
            Total_Bez_Popusta = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Bez_Popusta, 2)
            Total_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_PDV, 2)
            Total_Ukupno = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Ukupno, 2)
            Total_Osnovica = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Osnovica, 2)
            Total_Osnovica_NEOPOREZIVO = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Osnovica_NEOPOREZIVO, 2)
            Total_Osnovica_PROLAZNA_STAVKA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Osnovica_PROLAZNA_STAVKA, 2)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the PDV, NEOPOREZIVO and PROLAZNA_STAVKA totals from the recapitulation tables,
    ''' keeps Total_Ukupno and Total_Povratna_Naknada, then derives Osnovica. If
    ''' Recalculate_REKAPITULACIJA_POREZA has not run, the loop over the NEOPOREZIVO table throws
    ''' and the empty catch ends the method. Total_PDV is then already summed, the other two totals
    ''' are zero, and Total_Osnovica keeps its old value.
    ''' </summary>
    Public Sub Recalculate_TOTALS_POREZI_BY_POREZI_DTABLE()

        Try
            Dim drow As DataRow
            Total_PDV = 0
            Total_Osnovica_NEOPOREZIVO = 0
            Total_Osnovica_PROLAZNA_STAVKA = 0
            ' PDV_DTable holds every type, so type 2 to 4 groups add their own PDV here as well.
            For Each drow In Me.PDV_DTable.Rows
                Total_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(drow.Item("PDV"))
            Next

            For Each drow In Me.PDV_DTable_NEOPOREZIVO.Rows
                Total_Osnovica_NEOPOREZIVO += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(drow.Item("OSNOVICA"))
            Next

            For Each drow In Me.PDV_DTable_PROLAZNA_STAVKA.Rows
                Total_Osnovica_PROLAZNA_STAVKA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(drow.Item("OSNOVICA"))
            Next
            ' Osnovica is the remainder; for example, 37.50 - 7.40 - 0.50 - 0 - 0 = 29.60.
            Total_Osnovica = Total_Ukupno - Total_PDV - Total_Povratna_Naknada - Total_Osnovica_PROLAZNA_STAVKA - Total_Osnovica_NEOPOREZIVO
            Total_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_PDV, 2)
            Total_Osnovica_NEOPOREZIVO = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Osnovica_NEOPOREZIVO, 2)
            Total_Osnovica_PROLAZNA_STAVKA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Osnovica_PROLAZNA_STAVKA, 2)
            Total_Osnovica = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_Osnovica, 2)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Recomputes rs_iznos_bez_popusta, rs_iznos, rs_tot_pov_naknada, rs_pdv and rs_popust for each
    ''' visible row from its unit prices and quantity. Totals are not touched, so they match the
    ''' rows only after Recalculate_TOTALS_BY_ARTIKLI. An exception ends the loop silently, leaving
    ''' later rows with their old values.
    ''' </summary>
    Public Sub Recalculate_STAVKE()
        Try
            Dim i As Integer
            Dim rowcnt As Integer
            Dim gpdv_percent As Double
            Dim price_wodp As Double
            Dim price As Double
            Dim pov_naknada As Double
            Dim kolicina As Double
            Dim pdv_amount As Double
            Dim povNakUkup As Double
            Dim DisPer As Double
            Dim iznos As Double
            Dim iznos_wodp As Double

            rowcnt = StavkeRacunaDView.Count
            For i = 0 To rowcnt - 1
                ' A row with no tax group is treated as 0%, so its rs_pdv becomes 0.
                If Me.StavkeRacunaDView.Item(i).Item("rs_gpdv_id_fk") Is DBNull.Value Then
                    gpdv_percent = 0
                Else
                    gpdv_percent = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("gpdv_postotak"))
                End If
                gpdv_percent = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(gpdv_percent, 2)
                price_wodp = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_cijena_bez_popusta"))
                price = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_cijena"))
                pov_naknada = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_pov_naknada"))
                kolicina = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDView.Item(i).Item("rs_kolicina"))
                ' Quantity is rounded to 4 places before any product is taken, so 1.23456 becomes
                ' 1.2346.
                kolicina = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(kolicina, 4)
                povNakUkup = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pov_naknada * kolicina, 2)
                iznos_wodp = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(price_wodp * kolicina, 2)
                iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(price * kolicina, 2)
                ' PDV is taken out of the gross amount after removing the return fee. Price 12.50,
                ' quantity 2 and a fee of 0.25 each give iznos 25.00 and fee 0.50; at 25%, PDV is
                ' 24.50 × 25 / 125 = 4.90.
                pdv_amount = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((iznos - povNakUkup) * gpdv_percent / (100 + gpdv_percent)), 2)
                If price_wodp <> 0 Then
                    ' The line discount comes from the unit prices: 12.50 against 15.00 gives 100
                    ' - 83.33 = 16.67. A zero list price yields 0 instead of a division by zero.
                    DisPer = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(100 - ((100 * price) / price_wodp), 2)
                Else
                    DisPer = 0
                End If
                Me.StavkeRacunaDView.Item(i).Item("rs_iznos_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_wodp, 2)
                Me.StavkeRacunaDView.Item(i).Item("rs_iznos") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos, 2)
                Me.StavkeRacunaDView.Item(i).Item("rs_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pdv_amount, 2)
                Me.StavkeRacunaDView.Item(i).Item("rs_tot_pov_naknada") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(povNakUkup, 2)
                Me.StavkeRacunaDView.Item(i).Item("rs_popust") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(DisPer, 2)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replaces PDV_DTable with an empty table when it has rows. It then feeds every visible item
    ''' row to PDVDtable_AddOrUpdate_Item_POREZNA_STOPA, which accumulates into
    ''' PDV_DTable_POREZNA_STOPA rather than PDV_DTable.
    ''' </summary>
    Public Sub Recalculate_REKAPITULACIJA_POREZA_OLD()
        Dim i As Integer
        Dim rowcnt As Integer
        If Me.PDV_DTable.Rows.Count <> 0 Then
            Me.PDV_DTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RACUN_STAVKE_POREZI
        End If
        rowcnt = (StavkeRacunaDView.Count - 1)
        For i = 0 To rowcnt
            PDVDtable_AddOrUpdate_Item_POREZNA_STOPA(Me.StavkeRacunaDView.Item(i))
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds all four recapitulation tables from scratch on each call, so repeated calls never
    ''' double-count. Every visible row goes into PDV_DTable. Type 1 rows also go into
    ''' PDV_DTable_POREZNA_STOPA, types 2 and 3 into PDV_DTable_NEOPOREZIVO, and type 4 into
    ''' PDV_DTable_PROLAZNA_STAVKA; other types appear only in PDV_DTable. It copies rs_iznos,
    ''' rs_pdv and rs_tot_pov_naknada as they stand, so item amounts must already be final.
    ''' </summary>
    Public Sub Recalculate_REKAPITULACIJA_POREZA()
        Module8_MER.MAKNI_POSLIJE_POREZNE_STOPE()

        Text_Porezne_Obveze_NEOPOREZIVO = ""
        Text_Porezne_Obveze_PROLAZNA_STAVKA = ""
        Me.PDV_DTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RACUN_STAVKE_POREZI

        Me.PDV_DTable_POREZNA_STOPA = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RACUN_STAVKE_POREZI
        Me.PDV_DTable_NEOPOREZIVO = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RACUN_STAVKE_POREZI
        Me.PDV_DTable_PROLAZNA_STAVKA = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RACUN_STAVKE_POREZI

        Dim i As Integer
        Dim rowcnt As Integer = StavkeRacunaDView.Count - 1
        Dim GpdvType As Integer
        Dim Text_Porezne_Obveze As String
        For i = 0 To rowcnt
            GpdvType = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.StavkeRacunaDView.Item(i).Item("gpdv_type"))
            Text_Porezne_Obveze = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Me.StavkeRacunaDView.Item(i).Item("gpdv_text_porezne_obveze"))
            PDVDtable_AddOrUpdate_Item(Me.StavkeRacunaDView.Item(i))
            If GpdvType = 1 Then
                PDVDtable_AddOrUpdate_Item_POREZNA_STOPA(Me.StavkeRacunaDView.Item(i))

            ElseIf GpdvType = 2 Then
                PDVDtable_AddOrUpdate_Item_NEOPOREZIVO(Me.StavkeRacunaDView.Item(i))
                ' The text is appended only while the string is still empty, so only the first
                ' type 2 or 3 row's text is kept; texts A then B give "A".
                If Text_Porezne_Obveze_NEOPOREZIVO = "" Then
                    Text_Porezne_Obveze_NEOPOREZIVO = Text_Porezne_Obveze_NEOPOREZIVO + Text_Porezne_Obveze + vbCrLf
                End If
            ElseIf GpdvType = 3 Then
                PDVDtable_AddOrUpdate_Item_NEOPOREZIVO(Me.StavkeRacunaDView.Item(i))
                If Text_Porezne_Obveze_NEOPOREZIVO = "" Then
                    Text_Porezne_Obveze_NEOPOREZIVO = Text_Porezne_Obveze_NEOPOREZIVO + Text_Porezne_Obveze + vbCrLf
                End If
            ElseIf GpdvType = 4 Then
                PDVDtable_AddOrUpdate_Item_PROLAZNA_STAVKA(Me.StavkeRacunaDView.Item(i))
                If Text_Porezne_Obveze_PROLAZNA_STAVKA = "" Then
                    Text_Porezne_Obveze_PROLAZNA_STAVKA = Text_Porezne_Obveze_PROLAZNA_STAVKA + Text_Porezne_Obveze + vbCrLf
                End If
            End If
        Next
        ' Trim removes the trailing CrLf that the appended text carries.
        Text_Porezne_Obveze_NEOPOREZIVO = Text_Porezne_Obveze_NEOPOREZIVO.Trim
        Text_Porezne_Obveze_PROLAZNA_STAVKA = Text_Porezne_Obveze_PROLAZNA_STAVKA.Trim
    End Sub

    ''' <summary>
    ''' Adds one item row's amounts into PDV_DTable, keyed by rs_gpdv_id_fk. The base is rs_iznos -
    ''' rs_pdv - rs_tot_pov_naknada, rounded to 2 places. An existing row with the same id has its
    ''' TOTAL, OSNOVICA and PDV increased; otherwise a new row is appended. Example for one group:
    ''' items 25.00/4.90/0.50 and 12.50/2.50/0 give OSNOVICA 29.60, PDV 7.40 and TOTAL 37.50.
    ''' </summary>
    Private Sub PDVDtable_AddOrUpdate_Item(ByVal inRow As DataRowView)

        ' Rows whose tax id converts to -1 are not recapitulated at all.
        If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("rs_gpdv_id_fk")) = -1 Then Exit Sub

        Dim item_is_already_in_table As Boolean = False
        Dim i As Integer
        Dim iiRows As Integer = Me.PDV_DTable.Rows.Count
        Dim OsnovicaNum As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_iznos")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_pdv")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_tot_pov_naknada"))
        OsnovicaNum = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(OsnovicaNum, 2)
        ' Linear search that stops at the first match. Rows are added only when no match exists,
        ' so each id appears at most once.
        For i = 0 To iiRows - 1
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.PDV_DTable.Rows(i).Item("rs_gpdv_id_fk")) = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("rs_gpdv_id_fk")) Then
                item_is_already_in_table = True
                Me.PDV_DTable.Rows(i).Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("TOTAL")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_iznos")), 2)
                Me.PDV_DTable.Rows(i).Item("OSNOVICA") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("OSNOVICA")) + OsnovicaNum, 2)
                Me.PDV_DTable.Rows(i).Item("PDV") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("PDV")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_pdv")), 2)
                Exit For
            End If
        Next
        If Not item_is_already_in_table Then
            ' The values are positional, so this order must stay in step with the columns of the
            ' table from mod_datatables_empty_Get_RACUN_STAVKE_POREZI. A new row stores PDV and
            ' TOTAL exactly as read; only later additions are rounded.
            Me.PDV_DTable.Rows.Add(inRow.Item("rs_gpdv_id_fk"), inRow.Item("gpdv_type"), inRow.Item("gpdv_name"), inRow.Item("gpdv_text_porezne_obveze"), inRow.Item("gpdv_postotak"), OsnovicaNum, inRow.Item("rs_pdv"), inRow.Item("rs_iznos"))
        End If

    End Sub
    ''' <summary>
    ''' Same accumulation as PDVDtable_AddOrUpdate_Item, but into PDV_DTable_POREZNA_STOPA, which
    ''' must already exist; Recalculate_REKAPITULACIJA_POREZA calls it for type 1 rows.
    ''' </summary>
    Private Sub PDVDtable_AddOrUpdate_Item_POREZNA_STOPA(ByVal inRow As DataRowView)

        If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("rs_gpdv_id_fk")) = -1 Then Exit Sub
        Dim item_is_already_in_table As Boolean = False
        Dim i As Integer
        Dim iiRows As Integer = Me.PDV_DTable_POREZNA_STOPA.Rows.Count
        Dim OsnovicaNum As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_iznos")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_pdv")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_tot_pov_naknada"))
        OsnovicaNum = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(OsnovicaNum, 2)
        For i = 0 To iiRows - 1
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.PDV_DTable_POREZNA_STOPA.Rows(i).Item("rs_gpdv_id_fk")) = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("rs_gpdv_id_fk")) Then
                item_is_already_in_table = True
                Me.PDV_DTable_POREZNA_STOPA.Rows(i).Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_POREZNA_STOPA.Rows(i).Item("TOTAL")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_iznos")), 2)
                Me.PDV_DTable_POREZNA_STOPA.Rows(i).Item("OSNOVICA") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_POREZNA_STOPA.Rows(i).Item("OSNOVICA")) + OsnovicaNum, 2)
                Me.PDV_DTable_POREZNA_STOPA.Rows(i).Item("PDV") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_POREZNA_STOPA.Rows(i).Item("PDV")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_pdv")), 2)
                Exit For
            End If
        Next
        If Not item_is_already_in_table Then
            Me.PDV_DTable_POREZNA_STOPA.Rows.Add(inRow.Item("rs_gpdv_id_fk"), inRow.Item("gpdv_type"), inRow.Item("gpdv_name"), inRow.Item("gpdv_text_porezne_obveze"), inRow.Item("gpdv_postotak"), OsnovicaNum, inRow.Item("rs_pdv"), inRow.Item("rs_iznos"))
        End If

    End Sub
    ''' <summary>
    ''' Same accumulation into PDV_DTable_NEOPOREZIVO, used for both types 2 and 3. Rows are keyed
    ''' by tax id, so groups of those types with different ids stay separate.
    ''' </summary>
    Private Sub PDVDtable_AddOrUpdate_Item_NEOPOREZIVO(ByVal inRow As DataRowView)

        If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("rs_gpdv_id_fk")) = -1 Then Exit Sub

        Dim item_is_already_in_table As Boolean = False
        Dim i As Integer
        Dim iiRows As Integer = Me.PDV_DTable_NEOPOREZIVO.Rows.Count
        Dim OsnovicaNum As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_iznos")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_pdv")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_tot_pov_naknada"))
        OsnovicaNum = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(OsnovicaNum, 2)
        For i = 0 To iiRows - 1
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.PDV_DTable_NEOPOREZIVO.Rows(i).Item("rs_gpdv_id_fk")) = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("rs_gpdv_id_fk")) Then
                item_is_already_in_table = True
                Me.PDV_DTable_NEOPOREZIVO.Rows(i).Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_NEOPOREZIVO.Rows(i).Item("TOTAL")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_iznos")), 2)
                Me.PDV_DTable_NEOPOREZIVO.Rows(i).Item("OSNOVICA") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_NEOPOREZIVO.Rows(i).Item("OSNOVICA")) + OsnovicaNum, 2)
                Me.PDV_DTable_NEOPOREZIVO.Rows(i).Item("PDV") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_NEOPOREZIVO.Rows(i).Item("PDV")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_pdv")), 2)
                Exit For
            End If
        Next
        If Not item_is_already_in_table Then
            Me.PDV_DTable_NEOPOREZIVO.Rows.Add(inRow.Item("rs_gpdv_id_fk"), inRow.Item("gpdv_type"), inRow.Item("gpdv_name"), inRow.Item("gpdv_text_porezne_obveze"), inRow.Item("gpdv_postotak"), OsnovicaNum, inRow.Item("rs_pdv"), inRow.Item("rs_iznos"))
        End If

    End Sub
    ''' <summary>
    ''' Same accumulation into PDV_DTable_PROLAZNA_STAVKA, used for type 4 rows;
    ''' Recalculate_TOTALS_POREZI_BY_POREZI_DTABLE later sums its OSNOVICA column.
    ''' </summary>
    Private Sub PDVDtable_AddOrUpdate_Item_PROLAZNA_STAVKA(ByVal inRow As DataRowView)

        If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("rs_gpdv_id_fk")) = -1 Then Exit Sub

        Dim item_is_already_in_table As Boolean = False
        Dim i As Integer
        Dim iiRows As Integer = Me.PDV_DTable_PROLAZNA_STAVKA.Rows.Count
        Dim OsnovicaNum As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_iznos")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_pdv")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_tot_pov_naknada"))
        OsnovicaNum = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(OsnovicaNum, 2)
        For i = 0 To iiRows - 1
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.PDV_DTable_PROLAZNA_STAVKA.Rows(i).Item("rs_gpdv_id_fk")) = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("rs_gpdv_id_fk")) Then
                item_is_already_in_table = True
                Me.PDV_DTable_PROLAZNA_STAVKA.Rows(i).Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_PROLAZNA_STAVKA.Rows(i).Item("TOTAL")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_iznos")), 2)
                Me.PDV_DTable_PROLAZNA_STAVKA.Rows(i).Item("OSNOVICA") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_PROLAZNA_STAVKA.Rows(i).Item("OSNOVICA")) + OsnovicaNum, 2)
                Me.PDV_DTable_PROLAZNA_STAVKA.Rows(i).Item("PDV") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable_PROLAZNA_STAVKA.Rows(i).Item("PDV")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_pdv")), 2)
                Exit For
            End If
        Next
        If Not item_is_already_in_table Then
            Me.PDV_DTable_PROLAZNA_STAVKA.Rows.Add(inRow.Item("rs_gpdv_id_fk"), inRow.Item("gpdv_type"), inRow.Item("gpdv_name"), inRow.Item("gpdv_text_porezne_obveze"), inRow.Item("gpdv_postotak"), OsnovicaNum, inRow.Item("rs_pdv"), inRow.Item("rs_iznos"))
        End If
    End Sub

#End Region


#Region " FISKALIZACIJA "

    ''' <summary>
    ''' Builds the receipt fiscalization request by string concatenation followed by LoadXml. Field
    ''' values are inserted as they are, so they must not contain XML markup characters or LoadXml
    ''' throws. Fisk_uuid, Fisk_fis_vrijeme_slanja, the ZKI and PDV_DTable must be set first. Any
    ''' exception is rethrown as a new Exception whose text is fisk_msg_Error_XML followed by the
    ''' original message.
    ''' </summary>
    Public Function GetXML() As XmlDocument

        Dim i As Integer
        Dim count_PDV As Integer
        Dim f_postotak As Double
        Dim f_osnovica As Double
        Dim f_pdv As Double

        Dim xmlDOC As New XmlDocument
        Dim XML As String = ""
        Try
            'Zaglavlje
            XML = XML + "<tns:RacunZahtjev Id=""NR" & Me.Racun_ID & """ "
            XML = XML + "xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"" "
            XML = XML + "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" "
            XML = XML + "xsi:schemaLocation=""http://www.apis-it.hr/fin/2012/types/f73 ../schema/FiskalizacijaSchema.xsd"">"

            XML = XML + "<tns:Zaglavlje>"
            XML = XML + "<tns:IdPoruke>" + Me.Fisk_uuid + "</tns:IdPoruke>"
            ' Date strings come from mod_FISKALIZACIJA: the header carries the send time, and
            ' DatVrijeme in the body carries the receipt's issue time.
            XML = XML + "<tns:DatumVrijeme>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DATE_TIME(Me.Fisk_fis_vrijeme_slanja) + "</tns:DatumVrijeme>"
            XML = XML + "</tns:Zaglavlje>"

            ' Racun 
            XML = XML + "<tns:Racun>"

            ' The company OIB comes from licence configuration, not from a field of this class.
            XML = XML + "<tns:Oib>" + varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB + "</tns:Oib>"

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                XML = XML + "<tns:USustPdv>true</tns:USustPdv>"
            Else
                XML = XML + "<tns:USustPdv>false</tns:USustPdv>"
            End If
            XML = XML + "<tns:DatVrijeme>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DATE_TIME(Me.Nadnevak_Vrijeme) + "</tns:DatVrijeme>"
            ' OznSlijed is taken from configuration, not from the receipt.
            XML = XML + "<tns:OznSlijed>" + mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_Slijednost + "</tns:OznSlijed>"
            XML = XML + "<tns:BrRac>"

            XML = XML + "<tns:BrOznRac>" + Me.Racun_Broj.ToString + "</tns:BrOznRac>"
            XML = XML + "<tns:OznPosPr>" + Me.Fisk_ozn_pos_pros + "</tns:OznPosPr>"
            XML = XML + "<tns:OznNapUr>" + Me.Fisk_ozn_nap_uredaja + "</tns:OznNapUr>"

            XML = XML + "</tns:BrRac>"


            'PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                count_PDV = Me.PDV_DTable.Rows.Count
                If count_PDV <> 0 Then
                    XML = XML + "<tns:Pdv>"

                    For i = 0 To count_PDV - 1

                        f_postotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("gpdv_postotak"))
                        f_osnovica = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("OSNOVICA"))
                        f_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("PDV"))


                        XML = XML + "<tns:Porez>"

                        XML = XML + "<tns:Stopa>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(f_postotak) + "</tns:Stopa>"
                        XML = XML + "<tns:Osnovica>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(f_osnovica) + "</tns:Osnovica>"
                        XML = XML + "<tns:Iznos>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(f_pdv) + "</tns:Iznos>"

                        XML = XML + "</tns:Porez>"

                    Next

                    XML = XML + "</tns:Pdv>"
                End If
            End If

            'Povratna naknada
            If Me.Total_Povratna_Naknada <> 0 Then
                XML = XML + "<tns:Naknade>"
                XML = XML + "<tns:Naknada>"
                XML = XML + "<tns:NazivN>Povratna naknada</tns:NazivN>"
                XML = XML + "<tns:IznosN>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(Me.Total_Povratna_Naknada) + "</tns:IznosN> "
                XML = XML + "</tns:Naknada>"
                XML = XML + "</tns:Naknade>"
            End If


            ' Total_Ukupno is sent as stored; this method does not recompute it, so totals must be
            ' current before the call.
            XML = XML + "<tns:IznosUkupno>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(Me.Total_Ukupno) + "</tns:IznosUkupno>"

            XML = XML + "<tns:NacinPlac>" + Me.Fisk_fis_np + "</tns:NacinPlac>"
            XML = XML + "<tns:OibOper>" + Me.Djelatnik_OIB + "</tns:OibOper>"
            XML = XML + "<tns:ZastKod>" + Me.Fisk_zastitni_kod + "</tns:ZastKod>"

            If Me.Fisk_naknadna_dostava = True Then
                XML = XML + "<tns:NakDost>true</tns:NakDost>"
            Else
                XML = XML + "<tns:NakDost>false</tns:NakDost>"
            End If

            ' ParagonBrRac here, and OibPrimateljaRacuna below, are emitted only when their values
            ' are not empty.
            If Me.Fisk_fis_paragon_broj <> "" Then
                XML = XML + "<tns:ParagonBrRac>" + Me.Fisk_fis_paragon_broj + "</tns:ParagonBrRac>"
            End If

            If Me.Racun_Tvrtka_OIB <> "" Then
                XML = XML + "<tns:OibPrimateljaRacuna>" + Me.Racun_Tvrtka_OIB + "</tns:OibPrimateljaRacuna>"
            End If

            'Napomena ostalo

            XML = XML + "</tns:Racun>"
            XML = XML + "</tns:RacunZahtjev>"

            ' LoadXml is where malformed text surfaces, so a broken element is reported through
            ' the catch below.
            xmlDOC.LoadXml(XML)

            Return xmlDOC
        Catch ex As Exception
            Throw New Exception(mod_LANGUAGE.fisk_msg_Error_XML + ex.Message)
        End Try


    End Function
    ''' <summary>
    ''' Fills processing time, error text and JIR from XML_result, in that order. Each parser throws
    ''' on failure, so the first failure stops the rest and leaves later fields with their old
    ''' values. The exception is logged and not passed on.
    ''' </summary>
    Public Sub FillResultData()
        Try

            Me.Fisk_fis_vrijeme_obrade = XML_DohvatiVrijemeObrade()
            Me.Fisk_greska = XML_DohvatiGresku()
            Me.Fisk_fis_jir = XML_DohvatiJIR()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77090221" + vbCrLf + ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Returns "Greška: (C) - M" built from the first tns:SifraGreske and tns:PorukaGreske
    ''' elements, or "" when both are absent or empty. GetElementsByTagName matches the qualified
    ''' name, so these elements are found only under the tns prefix.
    ''' </summary>
    Private Function XML_DohvatiGresku() As String
        Try
            Dim SifraGreske As XmlNodeList = Me.XML_result.GetElementsByTagName("tns:SifraGreske")
            Dim PorukaGreske As XmlNodeList = Me.XML_result.GetElementsByTagName("tns:PorukaGreske")

            Dim var_oSifraGreske As String = ""
            Dim var_PorukaGreske As String = ""

            ' Each element is optional; a missing one leaves its part blank, giving for example
            ' "Greška: () - M".
            If SifraGreske.Count <> 0 Then
                var_oSifraGreske = SifraGreske(0).InnerText
            End If

            If PorukaGreske.Count <> 0 Then
                var_PorukaGreske = PorukaGreske(0).InnerText
            End If

            Dim retval As String

            If var_oSifraGreske = "" And var_PorukaGreske = "" Then
                retval = ""
            Else
                retval = "Greška: (" + var_oSifraGreske + ") - " + var_PorukaGreske
            End If

            Return retval

        Catch ex As Exception
            Throw New Exception(mod_LANGUAGE.fisk_msg_Error_GettingError + "  Greška: " + ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the parsed text of the first tns:DatumVrijeme element. When there is none it returns
    ''' Nothing, which for a DateTime is 1/1/0001.
    ''' </summary>
    Private Function XML_DohvatiVrijemeObrade() As DateTime 'Date, Time i DateTime
        Try
            Dim retVal As DateTime = Nothing

            Dim oDatumVrijeme As XmlNodeList = Me.XML_result.GetElementsByTagName("tns:DatumVrijeme")

            If oDatumVrijeme.Count <> 0 Then
                Dim var_oDatumVrijeme As String = oDatumVrijeme(0).InnerText
                retVal = mod_FISKALIZACIJA.mod_fiskalizacija_Get_DATE_From_XML(var_oDatumVrijeme)
            End If

            Return retVal

        Catch ex As Exception
            Throw New Exception(mod_LANGUAGE.fisk_msg_Error_GettingVrijemeObrade + "  Greška: " + ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Returns the first tns:Jir element's text, or Nothing rather than "" when the response has
    ''' none.
    ''' </summary>
    Private Function XML_DohvatiJIR() As String
        Try
            Dim retVal As String = Nothing

            Dim oJir As XmlNodeList = Me.XML_result.GetElementsByTagName("tns:Jir")

            If oJir.Count <> 0 Then
                Dim var_oJir As String = oJir(0).InnerText
                retVal = var_oJir
            End If

            Return retVal

        Catch ex As Exception
            Throw New Exception(mod_LANGUAGE.fisk_msg_Error_GettingJIR + "  Greška: " + ex.Message)
        End Try
    End Function

#End Region
#Region " Napojnice - Tips "
    ''' <summary>
    ''' Same pattern as XML_DohvatiGresku but for tns:SifraPoruke and tns:Poruka, with
    ''' fisk_msg_Error in front. Only Fiskalizacija_NAPOJNICE_Fill_Result calls it.
    ''' </summary>
    Private Function Fiskalizacija_XML_Napojnica_DohvatiPoruku() As String
        Try
            Dim SifraPoruke As XmlNodeList = Me.XML_result.GetElementsByTagName("tns:SifraPoruke")
            Dim PorukaXML As XmlNodeList = Me.XML_result.GetElementsByTagName("tns:Poruka")

            Dim var_SifraPoruke As String = ""
            Dim var_PorukaXML As String = ""

            If SifraPoruke.Count <> 0 Then
                var_SifraPoruke = SifraPoruke(0).InnerText
            End If

            If PorukaXML.Count <> 0 Then
                var_PorukaXML = PorukaXML(0).InnerText
            End If

            Dim retval As String

            If var_SifraPoruke = "" And var_PorukaXML = "" Then
                retval = ""
            Else
                retval = mod_LANGUAGE.fisk_msg_Error + " (" + var_SifraPoruke + ") - " + var_PorukaXML
            End If

            Return retval

        Catch ex As Exception
            Throw New Exception(mod_LANGUAGE.fisk_msg_Error_GettingError + " " + mod_LANGUAGE.fisk_msg_Error + " " + ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds the tip request. It has the same receipt body as GetXML, but under NapojnicaZahtjev,
    ''' with the tip's own uuid and send time in the header and no OibPrimateljaRacuna. A Napojnica
    ''' block carries Fisk_Nap_Iznos and Fisk_Nap_np. The receipt part reuses the receipt's number,
    ''' issue time, totals and ZKI. The same escaping rule and exception wrapping apply.
    ''' </summary>
    Public Function Fiskalizacija_NAPOJNICE_XML_Get() As XmlDocument

        Dim i As Integer
        Dim count_PDV As Integer
        Dim f_postotak As Double
        Dim f_osnovica As Double
        Dim f_pdv As Double

        Dim xmlDOC As New XmlDocument
        Dim XML As String = ""
        Try
            'Zaglavlje
            XML = XML + "<tns:NapojnicaZahtjev Id=""NR" & Me.Racun_ID & """ "
            XML = XML + "xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"" "
            XML = XML + "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" "
            XML = XML + "xsi:schemaLocation=""http://www.apis-it.hr/fin/2012/types/f73 ../schema/FiskalizacijaSchema.xsd"">"

            XML = XML + "<tns:Zaglavlje>"
            ' Fisk_Nap_uuid and Fisk_Nap_vrijeme_slanja must be set for this request; the
            ' receipt's own uuid and send time are not used.
            XML = XML + "<tns:IdPoruke>" + Me.Fisk_Nap_uuid + "</tns:IdPoruke>"
            XML = XML + "<tns:DatumVrijeme>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DATE_TIME(Me.Fisk_Nap_vrijeme_slanja) + "</tns:DatumVrijeme>"

            XML = XML + "</tns:Zaglavlje>"

            ' Racun 
            XML = XML + "<tns:Racun>"

            XML = XML + "<tns:Oib>" + varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB + "</tns:Oib>"

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                XML = XML + "<tns:USustPdv>true</tns:USustPdv>"
            Else
                XML = XML + "<tns:USustPdv>false</tns:USustPdv>"
            End If
            XML = XML + "<tns:DatVrijeme>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DATE_TIME(Me.Nadnevak_Vrijeme) + "</tns:DatVrijeme>"
            XML = XML + "<tns:OznSlijed>" + mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_Slijednost + "</tns:OznSlijed>"
            XML = XML + "<tns:BrRac>"

            XML = XML + "<tns:BrOznRac>" + Me.Racun_Broj.ToString + "</tns:BrOznRac>"
            XML = XML + "<tns:OznPosPr>" + Me.Fisk_ozn_pos_pros + "</tns:OznPosPr>"
            XML = XML + "<tns:OznNapUr>" + Me.Fisk_ozn_nap_uredaja + "</tns:OznNapUr>"

            XML = XML + "</tns:BrRac>"


            'PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                count_PDV = Me.PDV_DTable.Rows.Count
                If count_PDV <> 0 Then
                    XML = XML + "<tns:Pdv>"

                    For i = 0 To count_PDV - 1

                        f_postotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("gpdv_postotak"))
                        f_osnovica = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("OSNOVICA"))
                        f_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PDV_DTable.Rows(i).Item("PDV"))


                        XML = XML + "<tns:Porez>"

                        XML = XML + "<tns:Stopa>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(f_postotak) + "</tns:Stopa>"
                        XML = XML + "<tns:Osnovica>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(f_osnovica) + "</tns:Osnovica>"
                        XML = XML + "<tns:Iznos>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(f_pdv) + "</tns:Iznos>"

                        XML = XML + "</tns:Porez>"

                    Next

                    XML = XML + "</tns:Pdv>"
                End If
            End If

            'Povratna naknada
            If Me.Total_Povratna_Naknada <> 0 Then
                XML = XML + "<tns:Naknade>"
                XML = XML + "<tns:Naknada>"
                XML = XML + "<tns:NazivN>Povratna naknada</tns:NazivN>"
                XML = XML + "<tns:IznosN>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(Me.Total_Povratna_Naknada) + "</tns:IznosN> "
                XML = XML + "</tns:Naknada>"
                XML = XML + "</tns:Naknade>"
            End If


            XML = XML + "<tns:IznosUkupno>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(Me.Total_Ukupno) + "</tns:IznosUkupno>"

            XML = XML + "<tns:NacinPlac>" + Me.Fisk_fis_np + "</tns:NacinPlac>"
            XML = XML + "<tns:OibOper>" + Me.Djelatnik_OIB + "</tns:OibOper>"
            XML = XML + "<tns:ZastKod>" + Me.Fisk_zastitni_kod + "</tns:ZastKod>"

            If Me.Fisk_naknadna_dostava = True Then
                XML = XML + "<tns:NakDost>true</tns:NakDost>"
            Else
                XML = XML + "<tns:NakDost>false</tns:NakDost>"
            End If

            If Me.Fisk_fis_paragon_broj <> "" Then
                XML = XML + "<tns:ParagonBrRac>" + Me.Fisk_fis_paragon_broj + "</tns:ParagonBrRac>"
            End If

            'Ovaj dio je za Napojnice - jedina razlika
            XML = XML + "<tns:Napojnica>"
            XML = XML + "<tns:iznosNapojnice>" + mod_FISKALIZACIJA.mod_fiskalizacija_WebService_Get_String_FROM_DOUBLE(Me.Fisk_Nap_Iznos) + "</tns:iznosNapojnice>"
            XML = XML + "<tns:nacinPlacanjaNapojnice>" + Me.Fisk_Nap_np + "</tns:nacinPlacanjaNapojnice>"
            XML = XML + "</tns:Napojnica>"

            'Napomena ostalo

            XML = XML + "</tns:Racun>"
            XML = XML + "</tns:NapojnicaZahtjev>"

            xmlDOC.LoadXml(XML)

            Return xmlDOC
        Catch ex As Exception
            Throw New Exception(mod_LANGUAGE.fisk_msg_Error_XML + " " + ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Reads processing time, error text and message from XML_result and sets
    ''' Fisk_Nap_Fiskalizirano to True only when the error text is empty. If a parser throws, the
    ''' flag keeps its previous value and the exception is only logged.
    ''' </summary>
    Public Sub Fiskalizacija_NAPOJNICE_Fill_Result()
        Try


            Me.Fisk_Nap_vrijeme_obrade = XML_DohvatiVrijemeObrade()
            Me.Fisk_Nap_greska = XML_DohvatiGresku()
            Me.Fisk_Nap_Poruka = Fiskalizacija_XML_Napojnica_DohvatiPoruku()

            ' Success depends only on the absence of tns:SifraGreske and tns:PorukaGreske; the
            ' message read above does not affect the flag.
            If Me.Fisk_Nap_greska = "" Then
                Me.Fisk_Nap_Fiskalizirano = True
            Else
                Me.Fisk_Nap_Fiskalizirano = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7709657561" + vbCrLf + ex.ToString)
        End Try


    End Sub

#End Region

#Region " Set - Popust "


    ''' <summary>
    ''' Reprices every table row, visible or not, to one of three discount price levels of the
    ''' article looked up by ar_sifra. It then recalculates totals and sets payment slot 1 to the
    ''' new Total_Ukupno. An exception raised in the loop itself, such as from the article lookup,
    ''' skips the remaining rows and the total recalculation; it is logged, not rethrown.
    ''' </summary>
    Public Sub Set_Popust_POPUSTNE_CIJENE_ALL(ByVal inEnumPopustNivo As Enum_SISTEMSKI_POPUST_TYPE)

        Dim AR_SIFRA As Integer
        Dim NewPriceDBL As Double

        Dim CurrentPriceDBL As Double
        ' Reset price tags for specified items - by its AR_SIFRA

        Try
            For Each Row As DataRow In StavkeRacunaDTable.Rows
                AR_SIFRA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Row.Item("ar_sifra"))
                '****** GET Current price 
                Dim rowArtikal As DataRow = modDjelatnik_Get_ARTIKAL_BySifra_Row(AR_SIFRA)
                ' ar_cijena is used when the chosen discount price is unusable.
                CurrentPriceDBL = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowArtikal.Item("ar_cijena"))
                Select Case inEnumPopustNivo
                    Case Enum_SISTEMSKI_POPUST_TYPE.POPUSTNE_CIJENE
                        NewPriceDBL = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowArtikal.Item("ar_cijena_popust"))
                    Case Enum_SISTEMSKI_POPUST_TYPE.POPUSTNE_CIJENE_2
                        NewPriceDBL = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowArtikal.Item("ar_cijena_popust_2"))
                    Case Enum_SISTEMSKI_POPUST_TYPE.POPUSTNE_CIJENE_3
                        NewPriceDBL = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowArtikal.Item("ar_cijena_popust_3"))
                End Select
                ' A discount price of 0 or -1 is treated as unset and the regular price is kept,
                ' so ar_cijena 15.00 with ar_cijena_popust 0 stays at 15.00.
                If (NewPriceDBL = 0) Or (NewPriceDBL = -1) Then
                    NewPriceDBL = CurrentPriceDBL
                End If
                ' The row is changed in place; the helper also refreshes its rs_popust, rs_iznos
                ' and rs_pdv.
                Call Me.Set_Popust_STAVKA_CIJENA(Row, NewPriceDBL)
            Next

            ' Totals are recalculated before Total_Ukupno is copied into slot 1; slots 2 and 3
            ' keep their amounts.
            Me.Recalculate_TOTALS_BY_ARTIKLI()
            Me.Racun_Placanje_1_IZNOS = Me.Total_Ukupno
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("112100012" + vbCrLf + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the same percentage to every table row through Set_Popust_STAVKA_POSTOTAK, then
    ''' recalculates totals and sets payment slot 1 to the new total. A failing row is logged inside
    ''' the helper, and the remaining rows still run.
    ''' </summary>
    Public Sub Set_Popust_POSTOTAK_ALL(ByVal DisPer As Double)

        Try
            For Each Row As DataRow In StavkeRacunaDTable.Rows
                Call Me.Set_Popust_STAVKA_POSTOTAK(Row, DisPer)
            Next
            Me.Recalculate_TOTALS_BY_ARTIKLI()
            Me.Racun_Placanje_1_IZNOS = Me.Total_Ukupno
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("112100011" + vbCrLf + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets one row to a new unit price while keeping rs_cijena_bez_popusta as the reference, and
    ''' derives the discount from the two. Example: list price 15.00, new price 12.00, quantity 3,
    ''' 25% and no fee give popust 20, bez popusta 45.00, iznos 36.00 and PDV 7.20.
    ''' rs_tot_pov_naknada is read as stored, not recomputed from the unit fee.
    ''' </summary>
    Private Sub Set_Popust_STAVKA_CIJENA(ByRef in_Row As DataRow, NewPrice As Double)
        Try


            If in_Row.Item("rs_gpdv_id_fk") Is DBNull.Value Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row.Item("gpdv_postotak"))
            End If
            var_pdv_postotak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)
            var_cijena_artikla_bez_popusta = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row.Item("rs_cijena_bez_popusta"))
            var_cijena_artikla = NewPrice


            ' A zero list price gives 0% instead of a division by zero.
            If var_cijena_artikla_bez_popusta <> 0 Then
                var_popust = 100 - ((100 * NewPrice) / var_cijena_artikla_bez_popusta)

            Else
                var_popust = 0
            End If
            var_kolicina = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row.Item("rs_kolicina"))
            var_povratna_naknada_tot = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row.Item("rs_tot_pov_naknada"))

            var_iznos_bez_popusta = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_bez_popusta * var_kolicina, 2)
            var_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)
            ' PDV is taken out of the gross amount net of the row's total fee, the same formula
            ' Recalculate_STAVKE uses.
            var_pdv_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100 + var_pdv_postotak)), 2)
            in_Row.Item("rs_cijena") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(NewPrice, 2)
            in_Row.Item("rs_iznos_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            in_Row.Item("rs_iznos") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos, 2)
            in_Row.Item("rs_popust") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_popust, 2)
            in_Row.Item("rs_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("112100013" + vbCrLf + ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Applies a percentage to the row's current rs_cijena, which then becomes the new
    ''' rs_cijena_bez_popusta. Because the base is the current price, repeated calls compound: 10%
    ''' on 20.00 gives 18.00, and another 10% gives 16.20 on a base of 18.00. With quantity 2, 25%
    ''' and no fee, the first call gives bez popusta 40.00, iznos 36.00 and PDV 7.20. Unlike
    ''' Set_Popust_STAVKA_CIJENA, the rate is not rounded first.
    ''' </summary>
    Private Sub Set_Popust_STAVKA_POSTOTAK(ByRef in_Row As DataRow, DisPer As Double)
        Try


            If in_Row.Item("rs_gpdv_id_fk") Is DBNull.Value Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row.Item("gpdv_postotak"))
            End If
            var_cijena_artikla_bez_popusta = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row.Item("rs_cijena"))
            ' The new price is base × (100 - DisPer) / 100, rounded; 20.00 at 12.5% gives 17.50.
            var_cijena_artikla = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_bez_popusta * (100 - DisPer) / 100, 2)


            var_povratna_naknada_tot = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row.Item("rs_tot_pov_naknada"))
            var_kolicina = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row.Item("rs_kolicina"))

            var_iznos_bez_popusta = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_bez_popusta * var_kolicina, 2)
            var_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)
            var_pdv_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100 + var_pdv_postotak)), 2)
            in_Row.Item("rs_cijena_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_bez_popusta, 2)
            in_Row.Item("rs_cijena") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            in_Row.Item("rs_popust") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(DisPer, 2)
            in_Row.Item("rs_iznos_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            in_Row.Item("rs_iznos") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos, 2)
            in_Row.Item("rs_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("112100010" + vbCrLf + ex.ToString)
        End Try

    End Sub

#End Region

#Region "FOR FISKALIZACIJA - 2"
    ''' <summary>
    ''' Returns True as soon as one visible row has an empty ar_kpd_sifra; an empty view gives
    ''' False.
    ''' </summary>
    Public Function Artikal_Bez_KPD_Sifre_EXISTS() As Boolean
        Dim ret_val As Boolean = False
        Dim kpd_sifra As String
        For Each drv As DataRowView In StavkeRacunaDView
            kpd_sifra = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(drv.Item("ar_kpd_sifra"))
            If kpd_sifra = "" Then
                ret_val = True
                Exit For
            End If
        Next

        Return ret_val
    End Function

    ''' <summary>
    ''' Builds StavkeRacunaDTable_Fisk2 from a full table copy plus three VPC columns. It splits
    ''' each row's gross amount into PDV and the gpnp share and writes rs_pnp. The return fee is not
    ''' taken out here. An exception ends it silently.
    ''' </summary>
    Public Sub Recalculate_STAVKE_FOR_FISKALIZACIJA_2_OLD()
        Try
            Dim i As Integer
            Dim c_rows As Integer
            Dim gpdv_percent As Double
            Dim gpnp_percent As Double
            Dim price_wodp As Double
            Dim price As Double
            Dim kolicina As Double

            Dim pdv_amount As Double
            Dim nac_placanja_amount As Double
            Dim DisPer As Double
            Dim iznos As Double
            Dim iznos_wodp As Double
            Dim cijena_VPC As Double
            Dim iznos_VPC As Double
            Dim iznos_VPC_bez_popusta As Double

            ' Copy takes every row of the table, regardless of the view's filter.
            Me.StavkeRacunaDTable_Fisk2 = Me.StavkeRacunaDTable.Copy
            Me.StavkeRacunaDTable_Fisk2.Columns.Add("rs_cijena_VPC", System.Type.GetType("System.Double"))
            Me.StavkeRacunaDTable_Fisk2.Columns.Add("rs_iznos_VPC_bez_popusta", System.Type.GetType("System.Double"))
            Me.StavkeRacunaDTable_Fisk2.Columns.Add("rs_iznos_VPC", System.Type.GetType("System.Double"))

            c_rows = Me.StavkeRacunaDTable_Fisk2.Rows.Count
            For i = 0 To c_rows - 1
                If Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_gpdv_id_fk") Is DBNull.Value Then
                    gpdv_percent = 0
                Else
                    gpdv_percent = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("gpdv_postotak"))
                End If
                If Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_gpnp_id_fk") Is DBNull.Value Then
                    gpnp_percent = 0
                Else
                    gpnp_percent = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("gpnp_postotak"))
                End If

                DisPer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_popust"))
                price_wodp = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_cijena_bez_popusta"))
                price = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_cijena"))
                kolicina = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_kolicina"))
                kolicina = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(kolicina, 4)

                iznos_wodp = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(price_wodp * kolicina, 2)
                iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(price * kolicina, 2)
                ' Both shares use one divisor, iznos × rate / (100 + PDV rate + gpnp rate). For
                ' example, 113.00 at 10% and 3% gives PDV 10.00, pnp 3.00 and a net amount of
                ' 100.00.
                pdv_amount = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((iznos) * gpdv_percent / (100 + gpdv_percent + gpnp_percent)), 2)
                nac_placanja_amount = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((iznos) * gpnp_percent / (100 + gpdv_percent + gpnp_percent)), 2)
                iznos_VPC = iznos - pdv_amount - nac_placanja_amount
                If kolicina <> 0 Then
                    cijena_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_VPC / kolicina, 2)
                Else
                    cijena_VPC = 0
                End If
                ' An rs_popust of 0 keeps the net amount and 100 gives 0; any other value scales
                ' it by 100 / (100 - rs_popust), so 100.00 at 20% gives 125.00.
                If ((DisPer <> 0) And (DisPer <> 100)) Then
                    iznos_VPC_bez_popusta = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(100 * iznos_VPC / (100 - DisPer), 2)
                ElseIf DisPer = 0 Then
                    iznos_VPC_bez_popusta = iznos_VPC
                ElseIf DisPer = 100 Then
                    iznos_VPC_bez_popusta = 0
                End If

                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_iznos_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_wodp, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_iznos") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pdv_amount, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_pnp") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(nac_placanja_amount, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_cijena_VPC") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(cijena_VPC, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_iznos_VPC_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_VPC_bez_popusta, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_iznos_VPC") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_VPC, 2)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds StavkeRacunaDTable_Fisk2 as a snapshot of the visible rows with three added VPC
    ''' columns, filled with net values (iznos - PDV - return fee). The receipt's own rows are not
    ''' changed. Recalculate_STAVKE_FOR_FISKALIZACIJA_2_CHECK works on this snapshot afterwards. An
    ''' exception ends the method silently.
    ''' </summary>
    Public Sub Recalculate_STAVKE_FOR_FISKALIZACIJA_2()
        Try
            Dim i As Integer
            Dim c_rows As Integer
            Dim gpdv_percent As Double
            Dim price_wodp As Double
            Dim price As Double
            Dim pov_naknada As Double
            Dim kolicina As Double
            Dim pdv_amount As Double
            Dim povNakUkup As Double
            Dim DisPer As Double
            Dim iznos As Double
            Dim iznos_wodp As Double

            Dim cijena_VPC As Double
            Dim iznos_VPC As Double
            Dim iznos_VPC_bez_popusta As Double


            ' ToTable keeps the view's order and filter, so snapshot row i is view item i; the tax
            ' id test below reads the view and relies on this.
            Me.StavkeRacunaDTable_Fisk2 = Me.StavkeRacunaDView.ToTable
            Me.StavkeRacunaDTable_Fisk2.Columns.Add("rs_cijena_VPC", System.Type.GetType("System.Double"))
            Me.StavkeRacunaDTable_Fisk2.Columns.Add("rs_iznos_VPC_bez_popusta", System.Type.GetType("System.Double"))
            Me.StavkeRacunaDTable_Fisk2.Columns.Add("rs_iznos_VPC", System.Type.GetType("System.Double"))

            c_rows = Me.StavkeRacunaDTable_Fisk2.Rows.Count
            For i = 0 To c_rows - 1
                If Me.StavkeRacunaDView.Item(i).Item("rs_gpdv_id_fk") Is DBNull.Value Then
                    gpdv_percent = 0
                Else
                    gpdv_percent = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("gpdv_postotak"))
                End If
                gpdv_percent = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(gpdv_percent, 2)
                price_wodp = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_cijena_bez_popusta"))
                price = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_cijena"))
                pov_naknada = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_pov_naknada"))
                kolicina = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_kolicina"))
                kolicina = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(kolicina, 4)
                DisPer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_popust"))
                povNakUkup = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pov_naknada * kolicina, 2)
                iznos_wodp = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(price_wodp * kolicina, 2)
                iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(price * kolicina, 2)
                ' Example: price 12.50, quantity 2, fee 0.25 each and 25% give iznos 25.00, fee
                ' 0.50, PDV 4.90, a net amount of 19.60 and a net unit price of 9.80.
                pdv_amount = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((iznos - povNakUkup) * gpdv_percent / (100 + gpdv_percent)), 2)
                iznos_VPC = iznos - pdv_amount - povNakUkup
                If kolicina <> 0 Then
                    cijena_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_VPC / kolicina, 2)
                Else
                    cijena_VPC = 0
                End If
                ' The undiscounted net amount backs out rs_popust, so 19.60 at 20% gives 24.50. A
                ' value of 0 keeps the net amount, and 100 gives 0, which also avoids a division
                ' by zero.
                If ((DisPer <> 0) And (DisPer <> 100)) Then
                    iznos_VPC_bez_popusta = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(100 * iznos_VPC / (100 - DisPer), 2)
                ElseIf DisPer = 0 Then
                    iznos_VPC_bez_popusta = iznos_VPC
                ElseIf DisPer = 100 Then
                    iznos_VPC_bez_popusta = 0
                End If

                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_iznos_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_wodp, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_iznos") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pdv_amount, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_tot_pov_naknada") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(povNakUkup, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_cijena_VPC") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(cijena_VPC, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_iznos_VPC_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_VPC_bez_popusta, 2)
                Me.StavkeRacunaDTable_Fisk2.Rows(i).Item("rs_iznos_VPC") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(iznos_VPC, 2)
            Next


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Needs StavkeRacunaDTable_Fisk2 from Recalculate_STAVKE_FOR_FISKALIZACIJA_2 and a current
    ''' Total_Osnovica. Only gpdv_type 1 net amounts are summed, and any difference from
    ''' Total_Osnovica is moved onto a single row. An exception ends it silently.
    ''' </summary>
    Public Sub Recalculate_STAVKE_FOR_FISKALIZACIJA_2_CHECK()
        Try
            Dim osnova_NEOPOREZIVO As Double
            Dim osnova_POREZNA_STOPA As Double

            Dim price_VPC As Double
            Dim amount_VPC As Double
            Dim quant_VPC As Double
            Dim cijena_VPC As Double
            Dim gpdv_type As Integer

            Dim diff As Double
            Dim max_amount As Double
            Dim row_max As DataRow

            'ZBRAJANJE OSNOVICA PO GRUPAMA

            osnova_NEOPOREZIVO = 0
            osnova_POREZNA_STOPA = 0
            price_VPC = 0
            amount_VPC = 0
            quant_VPC = 0
            cijena_VPC = 0

            For Each r As DataRow In Me.StavkeRacunaDTable_Fisk2.Rows
                gpdv_type = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(r.Item("gpdv_type"))
                'POREZNA STOPA
                If gpdv_type = 1 Then
                    ' Types 2 to 4 are left out because Total_Osnovica, as the total methods
                    ' derive it, already excludes their bases.
                    osnova_POREZNA_STOPA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(r.Item("rs_iznos_VPC"))
                End If
            Next

            ' Math.Round rounds midpoints to even by default, while the rest of the class rounds
            ' through mod_public_ROUND_DOUBLE.
            diff = Math.Round((Me.Total_Osnovica - osnova_POREZNA_STOPA), 2)

            max_amount = 0
            row_max = Nothing

            If diff <> 0 Then

                ' The whole gap goes to the gpdv_type 1 row with the largest rs_iznos_VPC. Only
                ' a positive amount can be chosen, so when every such row is zero or negative,
                ' as on a cancellation, no row is adjusted and the gap stays.
                For Each r As DataRow In Me.StavkeRacunaDTable_Fisk2.Rows
                    price_VPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(r.Item("rs_iznos_VPC"))
                    If price_VPC > max_amount AndAlso mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(r.Item("gpdv_type")) = 1 Then
                        row_max = r
                        max_amount = price_VPC
                    End If
                Next
            End If

            ' When diff is 0 the search is skipped and row_max stays Nothing, so nothing changes.
            If Not row_max Is Nothing Then
                quant_VPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row_max.Item("rs_kolicina"))
                price_VPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row_max.Item("rs_iznos_VPC"))
                ' Example: Total_Osnovica 29.60 against a sum of 29.59 gives a diff of 0.01. The
                ' largest row, 19.60 with quantity 4, becomes 19.61, and 19.61 / 4 = 4.9025 gives
                ' a net unit price of 4.90.
                amount_VPC = Math.Round(price_VPC + diff, 2)
                If quant_VPC <> 0 Then
                    cijena_VPC = Math.Round(amount_VPC / quant_VPC, 2)
                Else
                    cijena_VPC = 0
                End If

                ' Only the net unit price and net amount change; rs_iznos_VPC_bez_popusta keeps
                ' the value it had before the adjustment.
                row_max.Item("rs_cijena_VPC") = cijena_VPC
                row_max.Item("rs_iznos_VPC") = amount_VPC

            End If
        Catch ex As Exception

        End Try
    End Sub


#End Region


End Class
