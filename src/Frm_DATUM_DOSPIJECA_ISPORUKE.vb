''' <summary>
''' Modal dialog holding an invoice's delivery and due dates; the caller reads
''' Current_NADNEVAK_ISPORUKE and Current_NADNEVAK_DOSPIJECA after it closes with OK.
''' </summary>
Public Class Frm_DATUM_DOSPIJECA_ISPORUKE
    Public Current_NADNEVAK_ISPORUKE As Date
    Public Current_NADNEVAK_DOSPIJECA As Date
    '
    Public Btn_NADNEVAK_ISPORUKE As String = "Nadnevak isporuke"
    Public Btn_NADNEVAK_DOSPIJECA As String = "Nadnevak dospijeća"
    '

    Public frmMan_Nadn_IsporukeDospjeca_Caption As String = "NADNEVCI RAČUNA"
    Public frmMan_Nadn_IsporukeDospjeca_Foptions_1 As String = "F2 - Nadnevak isporuke    F4 - Nadnevak dospijeća"
    Public frmMan_Nadn_IsporukeDospjeca_Foptions_2 As String = "F9 - Nastavak    ESC - Odustani"

    '
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55834000" + vbNewLine + ex.ToString)
        End Try
    End Sub
    '
    Private Sub frm_Option_InsertDayMoneyValue_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Texts are applied on Load rather than in the constructor, so a caller can change the
            ' public caption and hint strings between New and ShowDialog. This also replaces the
            ' designer placeholder texts.
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55834001" + vbNewLine + ex.ToString)
        End Try
    End Sub
    '
    Private Sub frm_Option_GetCash_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' The click handlers are called with Nothing for sender and e, so they must never
                ' read either argument. KeyPreview on the form routes these keys here even while a
                ' child control has focus.
                UltraButton_Cancel_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.F9 Then
                UltraButton_OK_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.F2 Then
                UltraButton_NADNEVAK_ISPORUKE_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.F4 Then
                UltraButton_NADNEVAK_DOSPIJECA_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55834003" + vbNewLine + ex.ToString)
        End Try
    End Sub
    '
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frmMan_Nadn_IsporukeDospjeca_Caption
            lbl_headline.Text = frmMan_Nadn_IsporukeDospjeca_Caption
            '
            UltraButton_NADNEVAK_ISPORUKE.Text = Btn_NADNEVAK_ISPORUKE
            UltraButton_NADNEVAK_DOSPIJECA.Text = Btn_NADNEVAK_DOSPIJECA
            lbl_stat_1.Text = str_PT_NADNEVAK_ISPORUKE
            lbl_stat_2.Text = str_PT_NADNEVAK_DOSPIJECA
            lab_F_options_1.Text = frmMan_Nadn_IsporukeDospjeca_Foptions_1
            lab_F_options_2.Text = frmMan_Nadn_IsporukeDospjeca_Foptions_2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55834004" + vbNewLine + ex.ToString)
        End Try
    End Sub
    '
    Public Sub SetData(ByVal in_nadnevak_isporuke As Date, ByVal in_nadnevak_dospijeca As Date)
        Try
            ' Call this before showing the dialog. Otherwise both dates keep the Date default
            ' value and the labels keep their designer placeholders.
            Current_NADNEVAK_ISPORUKE = in_nadnevak_isporuke
            Current_NADNEVAK_DOSPIJECA = in_nadnevak_dospijeca
            '
            lbl_nadnevak_isporuke.Text = Current_NADNEVAK_ISPORUKE.ToString("dd.MM.yyyy")
            lbl_nadnevak_dospijeca.Text = Current_NADNEVAK_DOSPIJECA.ToString("dd.MM.yyyy")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55834005" + vbNewLine + ex.ToString)
        End Try
    End Sub
    '
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'Labels
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_headline)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nadnevak_isporuke)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nadnevak_dospijeca)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)
            '
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_NADNEVAK_ISPORUKE)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_NADNEVAK_DOSPIJECA)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            '
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_NADNEVAK_ISPORUKE.Visible = False
                Me.UltraButton_NADNEVAK_DOSPIJECA.Visible = False
                '
                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else
                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_NADNEVAK_ISPORUKE.Visible = True
                Me.UltraButton_NADNEVAK_DOSPIJECA.Visible = True
                '
                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55834006" + vbNewLine + ex.ToString)
        End Try
    End Sub
    '
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            ' Setting DialogResult on a modal form closes it.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim messageString As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim memFrm_Display_Error As New frm_Pub_MESSAGEBOX(messageString, Enum_MessageBox.MSG_ERROR)
            memFrm_Display_Error.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55834018" + vbNewLine + ex.ToString)
        End Try
    End Sub
    '
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55834019" + vbNewLine + ex.ToString)
        End Try
    End Sub
    '
    Private Sub UltraButton_NADNEVAK_ISPORUKE_Click(sender As Object, e As EventArgs) Handles UltraButton_NADNEVAK_ISPORUKE.Click
        Try
            ' The same picker instance serves both dates; if it closes with anything other than
            ' OK, the previous date and its label stay as they were.
            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Rebuilding from year, month and day drops any time-of-day the picker returns, so
                ' the stored value is always midnight of the chosen day.
                Current_NADNEVAK_ISPORUKE = New Date(memFrm_Izvj_SelectDay.var_SelectedDay.Year, memFrm_Izvj_SelectDay.var_SelectedDay.Month, memFrm_Izvj_SelectDay.var_SelectedDay.Day)
                '
                lbl_nadnevak_isporuke.Text = Current_NADNEVAK_ISPORUKE.ToString("dd.MM.yyyy")
            End If
        Catch ex As Exception
        End Try
    End Sub
    '
    Private Sub UltraButton_NADNEVAK_DOSPIJECA_Click(sender As Object, e As EventArgs) Handles UltraButton_NADNEVAK_DOSPIJECA.Click
        Try
            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then
                Current_NADNEVAK_DOSPIJECA = New Date(memFrm_Izvj_SelectDay.var_SelectedDay.Year, memFrm_Izvj_SelectDay.var_SelectedDay.Month, memFrm_Izvj_SelectDay.var_SelectedDay.Day)
                lbl_nadnevak_dospijeca.Text = Current_NADNEVAK_DOSPIJECA.ToString("dd.MM.yyyy")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
