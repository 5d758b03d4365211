Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win


Partial Public Class frm_Manag_PONUDA_Item


    ''' <summary>
    ''' Public, so code outside this part of the class can read or replace the item object it holds.
    ''' </summary>
    Public Current_Obj As cls_man_PONUDA_Item

    ''' <summary>
    ''' Holds a value of mod_CONSTANTS.Enum_DialogMode; since it is private, only code inside this
    ''' class can set it.
    ''' </summary>
    Private enum_FormMode As mod_CONSTANTS.Enum_DialogMode

    ' for determining whether to save change before leaving a record
    Private ARTIKLI_List As cls_osn_ARTIKAL_List
    Private Frm_Artikli As frm_Djelatnik_LISTA_ARTIKLI

    ''' <summary>
    ''' This and the amount fields below are Double, so values carry binary floating-point rounding
    ''' rather than exact decimals.
    ''' </summary>
    Private var_pdv_postotak As Double

    Private var_artikal_naziv As String
    Private var_cijena_artikla_bez_popusta As Double
    Private var_cijena_artikla As Double
    Private var_popust As Double
    Private var_kolicina As Double
    Private var_iznos_bez_popusta As Double
    Private var_iznos As Double
    Private var_pdv_iznos As Double
    Private var_povratna_naknada As Double
    Private var_povratna_naknada_tot As Double
    Private var_cijena_artikla_MPC_1 As Double


End Class
