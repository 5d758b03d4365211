' Designer half of a partial Windows Forms dialog class. It declares the form's labels and
' Infragistics buttons as WithEvents fields, holds public fields that expose an item object, a
' dialog mode and an exit message to other code, and keeps private PDV-group and article-list
' state. It also releases the designer's component container when the form is disposed.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_vars_Connection
Imports BluePOSM.mod_procedures
Imports BluePOSM.mod_TOOLs
Imports BluePOSM.mod_TOOLs_SQL
Imports BluePOSM.mod_TOOLs_Dokumenti
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes these controls reachable anywhere in the assembly and lets methods
    ''' declared with Handles receive their events. Assigning a new control to a field moves those
    ''' handler bindings to it.
    ''' </summary>
    Friend WithEvents lbl_storno_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_20 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_21 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_22 As System.Windows.Forms.Label
    Friend WithEvents lbl_count_zaduzenje_MPC As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_25 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_24 As System.Windows.Forms.Label
    Friend WithEvents lbl_count_zaduzenje_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_23 As System.Windows.Forms.Label
    Friend WithEvents lbl_count_zaduzenje_VPC As System.Windows.Forms.Label
    Friend WithEvents lbl_ZPC_dokument As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_26 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_27 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Pov_Naknada As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Redoslijed As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tisak_Naljepnica As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_28 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_29 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_MARZA As System.Windows.Forms.Label

    ''' <summary>
    ''' Nothing in this part initialises these fields. Until assigned, the object stays Nothing and
    ''' each enum holds its zero value.
    ''' </summary>
    Public Current_Obj As cls_sklad_PRIMKA_Item
    Public enum_FormMode As Enum_DialogMode
    Public enum_ExitPoruka As Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA

    ''' <summary>
    ''' Neither field has an initialiser here, so both remain Nothing until other code in the class
    ''' assigns them.
    ''' </summary>
    Private GRUPE_PDV_dtable As System.Data.DataTable
    Private ARTIKLIlist As cls_osn_ARTIKAL_List

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose (disposing True). The Nothing check
        ' covers a form whose designer never created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the Form still releases its own handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
