''' <summary>
''' Calendar for looking up dates (F11 from the program's forms): today's date and a month view.
''' ESC, ENTER or ZATVORI close it. The form is kept in memory (memFrm_Calendar); Display_GUI is
''' called by its owner.
''' </summary>
Public Class frm_Service_Info_KALENDAR

    Public Sub New()
        Try
            InitializeComponent()
            Me.Text = str_frmUserTools_Option_Kalendar
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332600" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Info_KALENDAR_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Forma ostaje u memoriji, pa se danasnji datum osvjezava pri svakom prikazu.
        If Me.Visible Then lbl_today.Text = Today.ToString("dddd, dd.MM.yyyy.", New Globalization.CultureInfo("hr-HR")).ToUpper
    End Sub

    Private Sub frm_Service_Info_KALENDAR_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_Close_Click(sender As Object, e As EventArgs) Handles UltraButton_Close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_today)
            SET_GUI_FORMS_ULTRA_MONTH_MULTI(UltraMonthViewMulti_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Close)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332601" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
