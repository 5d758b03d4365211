''' <summary>
''' Zamjena artikla u skladisnim dokumentima: trenutni artikal se u odabranim vrstama dokumenata
''' zamjenjuje novim (DBase_Skladiste_Set_ZAMJENA_ARTIKLA_SKLAD_DOKUMENTI). Kolicine sa skladisne
''' kartice trenutnog artikla sluze samo za prikaz prije potvrde.
''' </summary>
Public Class cls_ser_ZAMJENA_ARTIKLA
    Public Obj_Artikal_CURRENT As cls_osn_ARTIKAL_Item
    Public Obj_Artikal_NEW As cls_osn_ARTIKAL_Item

    Public var_kolicina_primke As Double
    Public var_kolicina_izdatnice As Double
    Public var_kolicina_ZPC As Double
    Public var_kolicina_inventure As Double

    ''' <summary>
    ''' Vrste dokumenata u kojima se radi zamjena; sve su ukljucene dok ih korisnik ne iskljuci.
    ''' </summary>
    Public var_Include_primke As Boolean = True
    Public var_Include_izdatnice As Boolean = True
    Public var_Include_ZPC As Boolean = True
    Public var_Include_inventure As Boolean = True
End Class
