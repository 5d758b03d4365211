''' <summary>
''' Postavke rada s racunima (cnfg\bpos_pod_rada_racuni.bps). Serializable: imena i tipovi polja cine
''' spremljeni oblik, pa se ne mijenjaju.
''' </summary>
<Serializable()>
Public Class cls_settings_rad_racuni
    Public varConfig_OBAVEZAN_ODABIR_PLACANJA As Boolean
    Public varConfig_DECIMALNA_KOLICINA_ARTIKLA As Boolean
    Public varConfig_NEGATIVNA_KOLICINA_ARTIKLA As Boolean
    ''' <summary>
    ''' 0 = nova cijena kao cijena s popustom, ostalo = zamjena glavne cijene.
    ''' </summary>
    Public varConfig_AKCIJA_IZMJENE_CIJENE_ARTIKLA As Integer
    ''' <summary>
    ''' 1 = ucitana popustna cijena zamjenjuje glavnu cijenu, ostalo = cijena s popustom.
    ''' </summary>
    Public varConfig_AKCIJA_UCITAVANJE_POPUSTIH_CIJENA As Integer
    Public varConfig_OSTATAK_CALCULATOR As Boolean
    Public varConfig_POPUST_100_POSTO As Boolean
    ''' <summary>
    ''' Kolicina stavke mora biti manja od ove vrijednosti (blagajna usporeduje s vrijednoscu - 1).
    ''' </summary>
    Public varConfig_MAXIMALNA_KOLICINA_ARTIKLA As Integer
    Public varConfig_TRANSAKCIJSKI_RACUN_ODABIR_DATUMA_DOSTAVE_DOSPIJECA As Boolean
    Public varConfig_FISKALIZACIJA_SAVE_XML As Boolean
    Public varConfig_OTVORENI_RACUN As Boolean
End Class
