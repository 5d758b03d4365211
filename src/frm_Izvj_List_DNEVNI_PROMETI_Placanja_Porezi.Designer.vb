<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Izvj_List_DNEVNI_PROMETI_Placanja_Porezi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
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
    Friend WithEvents lab_F_options_2 As Label
    Friend WithEvents lab_F_options_1 As Label
    Friend WithEvents lbl_POVRATNA_NAKNADA As Label
    Friend WithEvents lbl_stat_10 As Label
    Friend WithEvents SplitContainerMain As SplitContainer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents UltraChart_Main As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PanelGrid As Panel
    Friend WithEvents Panel_Buttons_UpDown As Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat_9 As Label
    Friend WithEvents lbl_total As Label
    Friend WithEvents lbl_OSNOVICA As Label
    Friend WithEvents lbl_period As Label
    Friend WithEvents lbl_main As Label
    Friend WithEvents lbl_PDV As Label
    Friend WithEvents lbl_stat_7 As Label
    Friend WithEvents lbl_stat_6 As Label
    Friend WithEvents lab_F_options_3 As Label

    Public var_CurrentObj As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi
    Private enum_FrmListView As mod_CONSTANTS.Enum_FormListView
    Private enum_ChartDisplay As mod_CONSTANTS.Enum_ChartView
End Class
