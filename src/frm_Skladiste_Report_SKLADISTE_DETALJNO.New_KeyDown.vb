' Builds a detailed warehouse report form holding a grid and a chart. The constructor lays out the
' form, hides the advanced-search labels when that setting is off, then sets up the GUI, language
' strings, chart and list, and picks the border style from a toolbar setting. A form-level KeyDown
' handler sends function keys, plus/minus, arrows and Escape to chart, ordering, print, filter and
' helper-dialog actions. Each handler logs any exception under its own numeric code instead of
' letting it escape.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.UltraChart
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Data
Imports Infragistics.Win
Imports Infragistics.UltraChart.Core
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Shared
Imports Infragistics.UltraChart.Data.Series
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel

Partial Public Class frm_Skladiste_Report_SKLADISTE_DETALJNO
    Inherits System.Windows.Forms.Form

    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents UltraChart_Main As Infragistics.Win.UltraWinChart.UltraChart

    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' The search label starts empty, so nothing shows even when advanced search is on.
            Me.lbl_search.Text = ""
            If varConfig_ADVANCED_SEARCH = False Then
                Me.lbl_stat_5.Visible = False
                Me.lbl_search.Visible = False
            End If
            ' Add any initialization after the InitializeComponent() call.
            Call Display_GUI()
            'Postavljanje lang stringova
            Call Me.SetAllStaticStrings()

            ' Runs after the strings are set, so the chart and list are filled on a form that
            ' already has its layout and captions.
            Call Me.DisplayGraphAndList()

            ' With the toolbar enabled the form keeps a fixed, non-resizable border; otherwise it
            ' has no border at all.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            ' An error here is only logged, so the form may still open with parts of its setup not
            ' done.
            Call mod_log_ErrorFileWrite("43887000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_adminSklad_PrimkeDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.F1 Then
                Call StartOption_Graf()
            ElseIf e.KeyCode = Keys.F2 Then
                Call StartOption_REDOSLIJED()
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
                ' Marked handled so the arrow key only pans the chart and is not also used for
                ' default navigation.
                e.Handled = True
            ElseIf e.KeyCode = Keys.Right Then
                Call StartOption_Graf_RIGHT()
                e.Handled = True
            ElseIf e.KeyCode = Keys.F8 Then
                Call StartOption_Graf_LEFT_ALL()
            ElseIf e.KeyCode = Keys.F9 Then
                Call StartOption_Graf_RIGHT_ALL()
            ElseIf e.KeyCode = Keys.F7 Then
                Call StartOption_PRINT()
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.F12 Then
                Call StartOption_FILTER()
            ElseIf e.KeyCode = Keys.Escape Then
                ' Setting DialogResult closes the form when it is shown modally and reports Cancel
                ' to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43887001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        Try
            ' Shows a centered message in the skin's headline colour in place of a chart when the
            ' data cannot be plotted; best-fit may resize the 18-point font to fit.
            e.Text = frm_StanjeSklad_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43887035" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
