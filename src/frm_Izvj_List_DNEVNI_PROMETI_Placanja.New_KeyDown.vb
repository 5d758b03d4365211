' Builds a report form of payments from daily turnover that shows a chart and a list, and lets the
' user drive both from the keyboard. The constructor sets up the controls, texts, chart and list,
' then picks the border style from configuration. The key handler sends each supported key to its
' own chart, list, print or tool action. Any exception in either place is logged with its own
' numeric code and not rethrown.
Imports BluePOSM
    Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja
        Inherits System.Windows.Forms.Form


        Public Sub New()
            Try
                ' This call is required by the designer.
                InitializeComponent()


                ' Controls made by the designer exist only after InitializeComponent, so the
                ' display, text and chart setup must follow it.
                Display_GUI()


                SetAllStaticStrings()
                'GRAFIKON
                DisplayGraphAndList()


                ' When the configuration turns the toolbar on for forms, the form gets a fixed
                ' single border; otherwise it has no border at all.
                If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                    Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Else
                    Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                End If


            Catch ex As Exception
                mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400400" & vbNewLine & ex.ToString)
            End Try
        End Sub
#Region "KEY_DOWN"

        ''' <summary>
        ''' Handles one key per press through the ElseIf chain; keys not listed here do nothing.
        ''' </summary>
        Private Sub frm_adminReport_DnevniPromet_List_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
            Try

                If e.KeyCode = Windows.Forms.Keys.F1 Then
                    StartOption_Graf()

                ElseIf e.KeyCode = Windows.Forms.Keys.F5 Then
                    StartOption_Graf_TEXT()
                ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
                    StartOption_Graf_ALL()

                ElseIf e.KeyCode = Windows.Forms.Keys.Oemplus Then
                    StartOption_Graf_PLUS()

                ElseIf e.KeyCode = Windows.Forms.Keys.OemMinus Then
                    StartOption_Graf_MINUS()

                ElseIf e.KeyCode = Windows.Forms.Keys.Left Then
                    StartOption_Graf_LEFT()
                    ' Only the arrow keys are marked handled, so they are not also passed on for
                    ' default arrow-key handling.
                    e.Handled = True
                ElseIf e.KeyCode = Windows.Forms.Keys.Right Then
                    StartOption_Graf_RIGHT()
                    e.Handled = True
                ElseIf e.KeyCode = Windows.Forms.Keys.F8 Then
                    StartOption_Graf_LEFT_ALL()

                ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
                    StartOption_Graf_RIGHT_ALL()

                ElseIf e.KeyCode = Windows.Forms.Keys.F7 Then
                    StartOption_TISAK()

                ElseIf e.KeyCode = Windows.Forms.Keys.A Then
                    StartOption_EXPAND_ALL()

                ElseIf e.KeyCode = Windows.Forms.Keys.N Then
                    StartOption_COLLAPSE_ALL()

                ElseIf e.KeyCode = Windows.Forms.Keys.Enter Then
                    StartOption_ENTER()

                ElseIf e.KeyCode = Windows.Forms.Keys.F4 Then
                    StartOption_SHOW_HEADERS()

                ElseIf e.KeyCode = Windows.Forms.Keys.F10 Then
                    ' ShowDialog blocks this handler until the calculator is closed.
                    memFrm_Calculator.ShowDialog()
                ElseIf e.KeyCode = Windows.Forms.Keys.F11 Then
                    memFrm_Calendar.ShowDialog()
                ElseIf e.KeyCode = Keys.Escape Then
                    ' When this form was opened with ShowDialog, setting DialogResult closes it
                    ' and returns Cancel to the caller.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                End If

            Catch ex As Exception
                mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400401" & vbNewLine & ex.ToString)
            End Try
        End Sub

#End Region

    End Class
