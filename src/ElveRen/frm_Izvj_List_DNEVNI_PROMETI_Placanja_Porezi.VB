Option Explicit On
Option Strict On
Imports BluePOSM
Imports System.Drawing.Printing

Imports ElveRen.mod_STARTUP
Imports ElveRen.mod_LANGUAGES

Imports ElveRen.RtlHistoryAction_PROMET
Imports ElveRen.RtlHistoryAction_KNJIGA_ULAZNA_IZLAZNA
Imports ElveRen.RtlHistoryAction_POREZI


Namespace Global.ElveRen
Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja_Porezi
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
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
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lbl_stat_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents lbl_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_period As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_6 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_3 As System.Windows.Forms.Label

    Sub New()

        ' This call is required by the designer.
        Try

            InitializeComponent()

            'MAIN
            Display_GUI()
            Call SetAllStaticStrings()
            Call DisplayGraphAndList()

            'FORM BORDER FIXED !
            If varConfig_RAD_OSNOVNO.varConfig_ZALNONOR_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600400" & vbCrLf & ex.ToString)
        End Try
    End Sub


    Private Sub frm_adminReport_DnevniPromet_List_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try

            If e.KeyCode = Keys.F1 Then
                Call StartOption_Graf()

            ElseIf e.KeyCode = Keys.F5 Then
                Call StartOption_Graf_TEXT()

            ElseIf e.KeyCode = Keys.F6 Then
                Call StartOption_Graf_ALL()

            ElseIf e.KeyCode = Keys.Oemplus Then
                Call StartOption_Graf_PLUS()

            ElseIf e.KeyCode = Keys.OemMinus Then
                Call StartOption_Graf_MINUS()

            ElseIf e.KeyCode = Keys.Left Then
                Call StartOption_Graf_LEFT()
                e.Handled = True

            ElseIf e.KeyCode = Keys.Right Then
                Call StartOption_Graf_RIGHT()
                e.Handled = True

            ElseIf e.KeyCode = Keys.F8 Then
                Call StartOption_Graf_LEFT_ALL()

            ElseIf e.KeyCode = Keys.F9 Then
                Call StartOption_Graf_RIGHT_ALL()

            ElseIf e.KeyCode = Keys.F7 Then
                Call StartOption_TISAK()

            ElseIf e.KeyCode = Keys.A Then
                Call StartOption_EXPAND_ALL()

            ElseIf e.KeyCode = Keys.N Then
                Call StartOption_COLLAPSE_ALL()

            ElseIf e.KeyCode = Keys.Enter Then
                Call StartOption_ENTER()

            ElseIf e.KeyCode = Keys.F4 Then
                Call StartOption_SHOW_HEADERS()

            ElseIf e.KeyCode = Keys.F10 Then
                Call mod_STARTUP.memFrm_Calculator.ShowDialog()

            ElseIf e.KeyCode = Keys.F11 Then
                Call mod_STARTUP.memFrm_Calendar.ShowDialog()

            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600401" & vbCrLf & ex.ToString)
        End Try
    End Sub


End Class
End Namespace
