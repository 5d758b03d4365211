' Partial Windows form class holding the designer-managed component container, labelled result
' fields and public state for working with a single cls_sklad_INVENTURA_Item; the dialog mode and
' exit message fields are public so other code can read or set them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Skladiste_INVENTURA_Item
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_Razlika_Nabava_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_16 As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_Nabava_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_17 As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_Nabava_UKUPNO As System.Windows.Forms.Label

    Public Current_Obj As cls_sklad_INVENTURA_Item
    Public enum_FormMode As mod_CONSTANTS.Enum_DialogMode

    Public enum_ExitPoruka As mod_CONSTANTS.Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA

    Private ARTIKLIlist As cls_osn_ARTIKAL_List
    Private ARTIKLIlist_ToShow As cls_osn_ARTIKAL_List

End Class
