Option Explicit On
Option Strict On
Imports BluePOSM
Imports System.Drawing.Printing

Imports BluePOSM.mod_STARTUP
Imports BluePOSM.mod_LANGUAGE

Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja_Porezi
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the daily turnover report form. After designer setup it applies the GUI settings and
    ''' static strings, then lays out the list and chart. Last, it picks a fixed or borderless frame
    ''' from a toolbar config flag. KeyDown maps function keys, plus and minus, arrows, A, N and
    ''' Enter to the same StartOption routines the toolbar buttons call, so keyboard and mouse
    ''' behave alike. Each method logs exceptions under its own code instead of rethrowing them.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Try

            InitializeComponent()

            'MAIN
            Display_GUI()
            Call SetAllStaticStrings()
            ' Lays out the list and chart for the current enum_FrmListView value; StartOption_Graf
            ' calls this again each time it cycles that value.
            Call DisplayGraphAndList()

            'FORM BORDER FIXED !
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' The exception is only logged, so the form can still be shown after a partial setup.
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
                ' Only the arrow keys are marked handled; every other key is left to default
                ' processing.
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
                ' Calculator and calendar are shared form instances held in mod_STARTUP, opened
                ' modally over this form.
                Call mod_STARTUP.memFrm_Calculator.ShowDialog()

            ElseIf e.KeyCode = Keys.F11 Then
                Call mod_STARTUP.memFrm_Calendar.ShowDialog()

            ElseIf e.KeyCode = Keys.Escape Then
                ' Escape has the same effect as the Cancel button.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600401" & vbCrLf & ex.ToString)
        End Try
    End Sub


End Class
