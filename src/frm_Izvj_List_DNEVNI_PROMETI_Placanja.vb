' Declares the designer-side fields and disposal logic of a Windows Forms window that combines
' labels, panels, a split container, an Infragistics chart and Infragistics buttons. The controls
' are Friend WithEvents fields, so any part of this partial class can attach handlers to them with
' Handles clauses. Alongside the controls, the form holds a public reference to a
' cls_izvj_List_DNEVNI_PROMETI_Placanja object and two private enum fields that record a list view
' and a chart view state. The Dispose override releases the designer's component container before
' the base form releases itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when Dispose is called from code (disposing is True) and
        ' the container exists; calling Dispose on a missing container would throw a
        ' NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs whatever the outcome of the check above, so the base Form still frees its
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind events on this and the following controls, and rebinds
    ''' them whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents lbl_POVRATNA_NAKNADA As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_10 As System.Windows.Forms.Label
    Friend WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraChart_Main As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents lbl_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_period As Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_7 As Windows.Forms.Label
    Friend WithEvents lbl_stat_6 As Windows.Forms.Label
    Friend WithEvents lab_F_options_2 As Windows.Forms.Label
    Friend WithEvents lab_F_options_1 As Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As Windows.Forms.Panel
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tisak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_PrikazZaglavlja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf_Text As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_CurItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf_RightAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf_Minus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf_LeftAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Minus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf_Left As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf_Right As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf_Plus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Plus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Graf_All As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_3 As System.Windows.Forms.Label

    ''' <summary>
    ''' This field is Public, so code outside the form can set or replace it; it stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Public var_CurrentObj As cls_izvj_List_DNEVNI_PROMETI_Placanja

    ''' <summary>
    ''' Until they are assigned, both enum fields hold the enum member whose value is 0.
    ''' </summary>
    Private enum_FrmListView As mod_CONSTANTS.Enum_FormListView
    Private enum_ChartDisplay As mod_CONSTANTS.Enum_ChartView

End Class
