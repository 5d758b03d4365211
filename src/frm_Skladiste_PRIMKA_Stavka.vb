' A Windows Forms dialog made of text boxes and labels for a receipt line's calculated prices
' (kalk), old prices and charges (zaduzenje), two of them grouped in group boxes. It also holds
' public state: a PDV group DataTable, the line object being edited, and the dialog mode.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Skladiste_PRIMKA_Stavka
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer's component container is released only on an explicit Dispose, and only if
        ' it was created, since it can be Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, including finalization with disposing False, so the
        ' form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses elsewhere in the class can
    ''' bind to their events.
    ''' </summary>
    Friend WithEvents lblStat_4_4 As System.Windows.Forms.Label
    Friend WithEvents txt_kalk_MPC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_kalk_MPC As System.Windows.Forms.Label
    Friend WithEvents lblStat_4_3 As System.Windows.Forms.Label
    Friend WithEvents lblStat_4_2 As System.Windows.Forms.Label
    Friend WithEvents txt_kalk_VPC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_kalk_marza As System.Windows.Forms.Label
    Friend WithEvents lbl_kalk_VPC As System.Windows.Forms.Label
    Friend WithEvents lblStat_5_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_old_MPC As System.Windows.Forms.Label
    Friend WithEvents lblStat_5_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_old_VPC As System.Windows.Forms.Label
    Friend WithEvents lbl_kalk_pdv_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_kalk_pdv_postotak As System.Windows.Forms.Label
    Friend WithEvents lbl_old_pdv_postotak As System.Windows.Forms.Label
    Friend WithEvents lbl_old_pdv_ID As System.Windows.Forms.Label
    Friend WithEvents lblStat_5_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_old_pdv_grupa As System.Windows.Forms.Label
    Friend WithEvents GroupBox_OldPrices As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_Zaduzenja As System.Windows.Forms.GroupBox
    Friend WithEvents lblStat_6_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_zaduzenje_MPC As System.Windows.Forms.Label
    Friend WithEvents lblStat_6_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_zaduzenje_PDV As System.Windows.Forms.Label
    Friend WithEvents lblStat_6_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_zaduzenje_VPC As System.Windows.Forms.Label
    Friend WithEvents lblStat_4_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_kalk_pov_naknada As System.Windows.Forms.Label
    Friend WithEvents lblStat_5_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_old_pov_naknada As System.Windows.Forms.Label
    Friend WithEvents lblStat_6_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_zaduzenje_pov_naknada As System.Windows.Forms.Label
    Friend WithEvents txt_nab_osnovna_VPC As System.Windows.Forms.TextBox
    Friend WithEvents lblStat_4_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_kalk_marza_po_jmj As System.Windows.Forms.Label
    Friend WithEvents lblStat_4_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_kalk_marza_percent As System.Windows.Forms.Label
    Friend WithEvents txt_kalk_marza_postotak As System.Windows.Forms.TextBox

    Dim curVal As String
    ''' <summary>
    ''' These three fields are public, so any code holding the form can read or replace them; none
    ''' is assigned here, and they keep their default values until something sets them.
    ''' </summary>
    Public GRUPE_PDV_dtable As DataTable
    Public CurrentObject As cls_sklad_PRIMKA_Stavka
    Public enum_FormMode As mod_CONSTANTS.Enum_DialogMode

    ''' <summary>
    ''' Being a form-level field, it starts at 0 and keeps its value across method calls for the
    ''' form's lifetime.
    ''' </summary>
    Dim ValidationDbl As Double

End Class
