' Designer-generated half of a Windows Forms dialog: it declares the Infragistics buttons, labels
' and panels the form holds, three public fields that carry a data view, a grid row and a mode
' value, and disposal of the designer's component container.
Option Explicit On
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_IZMJENA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_BRISI As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_UPIS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_DETALJI As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_search As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_SearchBarCode As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' These public fields have no validation here, and they start as Nothing or the enum's default
    ''' until other code assigns them.
    ''' </summary>
    Public Var_Current_DView As DataView
    Public sel_Row As UltraGridRow

    Public enum_FormSelectMediumEditData As mod_CONSTANTS.Enum_SelectListMediumEdit

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is disposed only on an explicit Dispose call, not during
        ' finalization, and is skipped if the designer never created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases so the form's own resources are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
