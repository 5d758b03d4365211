' Builds a report form, sizes its border from a configuration flag, and maps keyboard keys to the
' form's action routines. The constructor runs designer set-up, GUI display, static strings and
' graph/list display in that order, then picks the border style. Afterwards the KeyDown handler
' starts the matching routine for each recognised key.
Option Strict Off

Imports Newtonsoft.Json
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Data


Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Porezi
    Inherits System.Windows.Forms.Form

    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid

    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            DisplayGraphAndList()

            ' When the toolbar flag is True the form keeps a fixed single border; otherwise it has
            ' none, so no title bar is drawn.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = FormBorderStyle.None
            End If

        Catch ex As Exception
            ' Any exception from the set-up steps is logged here with its own code and not
            ' rethrown, so construction still completes.
            Call mod_log_ErrorFileWrite("33366500" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' At most one branch runs per keypress, and unrecognised keys pass through untouched.
    ''' </summary>
    Private Sub frm_adminReport_DnevniPromet_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F1 Then
                Call StartOption_Graf()
            ElseIf e.KeyCode = Keys.F5 Then
                Call StartOption_Graf_TEXT()
            ElseIf e.KeyCode = Keys.F6 Then
                Call StartOption_Graf_ALL()
                '--------------------------------
            ElseIf e.KeyCode = Keys.Oemplus Then
                Call StartOption_Graf_PLUS()
            ElseIf e.KeyCode = Keys.OemMinus Then
                Call StartOption_Graf_MINUS()
            ElseIf e.KeyCode = Keys.Left Then
                Call StartOption_Graf_LEFT()
                ' Only the arrow keys are marked handled, so default arrow processing does not
                ' also act on them.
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
            ElseIf e.KeyCode = Keys.F10 Then  '' kalkulator
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then  '' kalendar
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.Escape Then
                ' On a form shown with ShowDialog, setting DialogResult closes it and returns
                ' Cancel to the caller.
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("33366501" & vbCrLf & ex.ToString)
        End Try
    End Sub

 
End Class
