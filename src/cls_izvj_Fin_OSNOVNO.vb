Public Class cls_izvj_Fin_OSNOVNO

    'PODATCI koji se trebaju primiti pri kreiranju klase
    Public enum_PeriodType As mod_CONSTANTS.Enum_Period_Type
    Public SelectedDay As Date
    Public SelectedDay_Start As Date
    Public SelectedDay_End As Date


    'LIST TABLE - sadrzi osnovicu, pdv i total, te povratnu naknadu po svakom razlicitom PDV-u
    Public RekapitulacijaPoreza_DTable As DataTable


    'TOTAL vrijednosti
    Public tot_POVRATNA_NAKNADA As Double = 0
    Public tot_TOTAL As Double = 0
    Public tot_OSNOVICA As Double = 0
    Public tot_PDV As Double = 0
    Public DnevniPolog As Double = 0
    Public UkupnoUKasi As Double = 0
    Public UkupanBrojRacuna As Integer = 0
    Public PocetniRacun As Integer = 0
    ''' <summary>
    ''' Stays Nothing until assigned, unlike the numeric totals, which start at zero.
    ''' </summary>
    Public PocetniRacunFull As String
    Public ZavrsniRacun As Integer = 0
    Public ZavrsniRacunFull As String

End Class
