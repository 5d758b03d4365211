' Builds the sold-items-by-VAT-group report form, shows its graph and list, lays out its button
' panels and picks a border style from configuration. A KeyDown handler then maps function, letter
' and arrow keys to report actions, and any exception in either part is logged with a fixed code
' and swallowed.
Imports BluePOSM
Partial Public Class frm_Izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "
    Public Sub New()
        Try
            'FORM
            InitializeComponent()
            ' Runs only after InitializeComponent, whose designer code creates the form's
            ' controls.
            Display_GUI()
            SetAllStaticStrings()
            DisplayGraphAndList()
            'raspored gumba po panelima (nakon skaliranja forme u InitializeComponent)
            Panel_Buttons_UpDown_Resize(Nothing, Nothing)
            ' The resize handlers are called directly, with Nothing for sender and event
            ' arguments.
            Panel_Bottom_Buttons_Resize(Nothing, Nothing)
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else : Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            ' An exception skips the remaining setup steps but still lets construction finish.
            mod_log_ErrorFileWrite("34110001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub frm_adminReport_ResultList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1 : StartOption_Graf()
                Case Keys.F7 : StartOption_TISAK()
                Case Keys.F5 : StartOption_Graf_TEXT()
                Case Keys.F6 : StartOption_Graf_ALL()
                Case Keys.Oemplus : StartOption_Graf_PLUS()
                Case Keys.OemMinus : StartOption_Graf_MINUS()
                ' Handled stops the arrow key from reaching other controls after the graph moves.
                Case Keys.Left : StartOption_Graf_LEFT() : e.Handled = True
                Case Keys.Right : StartOption_Graf_RIGHT() : e.Handled = True
                Case Keys.F8 : StartOption_Graf_LEFT_ALL()
                Case Keys.F9 : StartOption_Graf_RIGHT_ALL()
                Case Keys.F4 : StartOption_SHOW_HEADERS()
                ' ShowDialog blocks until the user closes the calculator or calendar.
                Case Keys.F10 : memFrm_Calculator.ShowDialog()
                Case Keys.F11 : memFrm_Calendar.ShowDialog()

                Case Keys.A : StartOption_EXPAND_ALL()
                Case Keys.N : StartOption_COLLAPSE_ALL()
                Case Keys.Enter : StartOption_ENTER()

                ' On a form opened with ShowDialog, setting DialogResult closes it.
                Case Keys.Escape : Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("34110002" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
End Class
