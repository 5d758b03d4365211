' Partial Windows Forms class that declares the form's event-bound text boxes, labels,
' Infragistics buttons and grid, plus the lookup tables, lists, data views, mode and flag fields
' that the rest of the class shares.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Net.Http

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets handler methods elsewhere in this class attach to
    ''' their events with Handles clauses.
    ''' </summary>
    Friend WithEvents txt_kalo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_kalo As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Sifra_KPD_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Sifra_KPD_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_sifra_kpd As System.Windows.Forms.TextBox
    Friend WithEvents lbl_sifra_kpd As System.Windows.Forms.Label
    Friend WithEvents lbl_stat35 As System.Windows.Forms.Label
    Friend WithEvents lbl_PDV_type As System.Windows.Forms.Label
    Friend WithEvents lbl_stat36 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_BarCode_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_BarCode_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGrid_BarCode As Infragistics.Win.UltraWinGrid.UltraGrid

#Region "SetUp"

    ''' <summary>
    ''' Until something assigns it, this holds the enum's zero-valued member, as any unassigned enum
    ''' field does.
    ''' </summary>
    Dim enum_FormMode As mod_CONSTANTS.Enum_DialogMode

    ''' <summary>
    ''' Because this field is public, code outside the form can read or replace it directly.
    ''' </summary>
    Public varCurrentArticle As cls_osn_ARTIKAL_Item
    Dim ARTICLE_BUTTON_SIZE_dtable As DataTable
    Private GRUPE_PDV_dtable As DataTable
    Private KATEGORIJA_dtable As DataTable
    Private GRUPE_TOUCH_SCREEN_List As cls_osn__LIST
    Private JMJ_dtable As DataTable
    Private GRUPE_ARTIKALA_list As cls_osn_GRUPA_ARTIKALA_List
    Private DOBAVLJACI_List As cls_osn_DOBAVLJAC_List
    Public var_PNG_path As String
    Public var_JPG_path As String
    Dim curVal As String

    ''' <summary>
    ''' Each DataView filters and sorts rows of its underlying DataTable without copying them.
    ''' </summary>
    Public TScreenGroups_DView As DataView
    Public BARCODE_dview As DataView
    ''' <summary>
    ''' A Boolean field starts as False in each new form instance.
    ''' </summary>
    Dim Flag_TSgroup_Changed As Boolean

#End Region

End Class
