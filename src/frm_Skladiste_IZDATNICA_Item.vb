' Holds the designer-managed declarations for a Windows Forms dialog: the component container and
' how it is disposed, the labels, panels, Infragistics grid and buttons, and a few fields for the
' current object, the dialog mode, a dirty flag, an exit-message value and lookup data. The fields
' are all declared without initializers, so each starts as Nothing, False or the enum's zero value
' until it is assigned.
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Skladiste_IZDATNICA_Item
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components are released only when disposing is True, which is the path from an
        ' explicit Dispose call and not from finalization. The Nothing check covers a form whose
        ' container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources and child controls are
        ' still released when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Friend exposes them to the whole
    ''' assembly, not only to this class.
    ''' </summary>
    Friend WithEvents PanelLine As System.Windows.Forms.Panel
    Friend WithEvents lbl_F_opt_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_mjesto_otpreme_id As System.Windows.Forms.Label
    Friend WithEvents lbl_F_opt_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_datum As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_mjesto_otpreme As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid is the only UltraGrid declared here. The Imports of Infragistics.Win.UltraWinGrid
    ''' lets its types be written unqualified.
    ''' </summary>
    Friend WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lbl_Stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_opis As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_napomena As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents PanelMain2 As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_UpisStavke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_IzmjenaZaglavlja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_IzmjenaStavke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tisak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_PonistiIzdatnicu As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_KnjizenjeIzdatnice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_BrisanjeStavke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel_GridMain As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_DetaljiStavke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents lbl_Count_Zaduzenje_UKUPNO As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Zaduzenje_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Zaduzenje_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_pov_naknada As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Redoslijed As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_Count_Nabava_UKUPNO As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_13 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Nabava_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Nabava_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_15 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_14 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_UpisKaloOtpisa As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Current_Obj is Public, so code outside the form can set it before showing the dialog or read
    ''' it afterwards.
    ''' </summary>
    Public Current_Obj As cls_sklad_IZDATNICA_Item

    ''' <summary>
    ''' enum_FormMode is Public and starts at the first member with value zero of Enum_DialogMode
    ''' until it is assigned.
    ''' </summary>
    Public enum_FormMode As mod_CONSTANTS.Enum_DialogMode

    ''' <summary>
    ''' IsFormDirty starts as False on every new instance, and nothing in this class sets it.
    ''' </summary>
    Private IsFormDirty As Boolean

    ''' <summary>
    ''' enum_ExitPoruka is Public, so a caller can read it after the dialog closes.
    ''' </summary>
    Public enum_ExitPoruka As mod_CONSTANTS.Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA

    ''' <summary>
    ''' ARTIKLIlist and GRUPE_PDV_dtable stay Nothing until assigned, so any use before then raises
    ''' NullReferenceException.
    ''' </summary>
    Private ARTIKLIlist As cls_osn_ARTIKAL_List
    Private GRUPE_PDV_dtable As DataTable

    ''' <summary>
    ''' MJESTA_OTPREMElist is likewise Nothing until assigned.
    ''' </summary>
    Private MJESTA_OTPREMElist As cls_osn_MJESTO_OTPREME_List

End Class
