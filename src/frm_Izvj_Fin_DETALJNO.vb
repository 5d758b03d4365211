Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Infragistics.Win


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles receive these controls' events. Assigning a
    ''' different control to one of these fields moves those handlers to the new control and
    ''' detaches them from the old one.
    ''' </summary>
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tisak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents rtxt As System.Windows.Forms.RichTextBox
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents btn_graf_labels As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_graf_type As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_period As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_stanje_gotovine As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_dnevni_polog As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ukupno As System.Windows.Forms.Label
    Friend WithEvents lbl_pov_nak As System.Windows.Forms.Label
    Friend WithEvents lbl_pdv As System.Windows.Forms.Label
    Friend WithEvents lbl_osnovica As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_zavrsni_racun As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_pocetni_racun As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_broj_racuna As System.Windows.Forms.Label

    ''' <summary>
    ''' These two arrays are declared without a size and hold nothing until they are assigned
    ''' elsewhere in the class.
    ''' </summary>
    Private pos_StartColor_Position() As Integer
    Private pos_StartColor_Length() As Integer

    'Enum ce odreditii koji od 6 tipova grafova ce se prikazati kod svih pogleda
    Private enum_ChartTypeDisplay As Enum_ChartType
    'Enum ce odredititi sta prikazujemo u graf: promet ili broj racuna
    Private enum_FinRepData As Enum_FinReport_Data


    '0=size tacno...1do10=povecanje labela

#Region "Variables - CONST object in global VAR"

    ''' <summary>
    ''' Var which holds object of class cls_izvj_Fin_GRUPE_ARTIKALA
    ''' </summary>
    Public varCurrentObj_Fin_Po_Grupama_Artikala As cls_izvj_Fin_GRUPE_ARTIKALA

    ''' <summary>
    ''' Var which holds object of class cls_izvj_Fin_KASE
    ''' </summary>
    Public varCurrentObj_Fin_Po_Kasama As cls_izvj_Fin_KASE

    ''' <summary>
    ''' Var which holds object of class cls_izvj_Fin_DJELATNICI
    ''' </summary>
    Public varCurrentObj_Fin_Po_Djelatnicima As cls_izvj_Fin_DJELATNICI

    ''' <summary>
    ''' Var which holds object of class cls_izvj_Fin_VRSTE_PLACANJA
    ''' </summary>
    Public varCurrentObj_Fin_Po_Vrstama_Placanja As cls_izvj_Fin_VRSTE_PLACANJA

    ''' <summary>
    ''' Var which holds object of class cls_izvj_Fin_VRSTE_PLACANJA_POREZI
    ''' </summary>
    Public varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi As cls_izvj_Fin_VRSTE_PLACANJA_POREZI

    ''' <summary>
    ''' Var which holds object of class cls_izvj_Fin_KATEGORIJE_POREZI
    ''' </summary>
    Public varCurrentObj_Fin_Po_Kategorijama_Porezi As cls_izvj_Fin_KATEGORIJE_POREZI

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, i.e. when called from
        ' Dispose rather than from the finalizer, where other managed objects may already be gone.
        ' The components container may be Nothing if the designer created nothing that needs it,
        ' hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call sits outside the If so it runs in both the disposing and finalizer paths,
        ' releasing the form's own window handle and resources either way.
        MyBase.Dispose(disposing)
    End Sub

End Class
