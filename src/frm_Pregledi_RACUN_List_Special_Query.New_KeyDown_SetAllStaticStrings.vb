' Sets up a filter dialog. The constructor builds the designer controls, sets a date range that
' starts now and ends seven days later, then calls Display_GUI, clears the filter text boxes and
' their ID labels, and fills every caption from mod_LANGUAGE. KeyDown maps Escape to cancel, F10
' and F11 to shared modal dialogs held in mod_STARTUP, and F9 to the OK button's click path. Each
' method catches its own exceptions and logs them with a distinct numeric prefix instead of
' rethrowing.
Partial Public Class frm_Pregledi_RACUN_List_Special_Query
    Inherits System.Windows.Forms.Form

    Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.

            'inicijalno vremensko podrucje
            UltraCalCombo_Datum_START.Value = Now
            ' Seven days after the start, so the default window spans one week.
            UltraCalCombo_Datum_END.Value = Now.AddDays(7)

            ' These calls come after InitializeComponent because the controls they touch exist
            ' only once it has run.
            Display_GUI()
            ResetAllLabelaAndTextBoxes()
            SetAllStaticStrings()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("338455000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_adminPreg_FilterSelect_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Escape cancels only when neither calendar dropdown is open.
                If UltraCalCombo_Datum_START.DroppedDown = False And UltraCalCombo_Datum_END.DroppedDown = False Then
                    ' Setting DialogResult on a form shown with ShowDialog closes it and returns
                    ' Cancel to the caller.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If

            ElseIf e.KeyCode = Keys.F10 Then
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.F9 Then
                ' The OK handler gets Nothing for both sender and event args, so it must not rely
                ' on either.
                UltraButton_OK_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("338455003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub ResetAllLabelaAndTextBoxes()
        Try
            ' Each text box is paired with a label holding its ID, and both are cleared so no
            ' earlier selection remains.
            txt_djelatnik.Text = ""
            lbl_djelatnik_ID.Text = ""
            txt_placanje.Text = ""
            lbl_nacin_placanja_ID.Text = ""
            txt_tvrtka.Text = ""
            lbl_tvrtka_ID.Text = ""
            txt_osoba.Text = ""
            lbl_narucitelj_ID.Text = ""
            txt_kasa.Text = ""
            lbl_kasa_ID.Text = ""
            'FRM2
            txt_artikal.Text = ""
            lbl_artikal_ID.Text = ""
            txt_grupa_artikala.Text = ""
            lbl_grupa_artikala_ID.Text = ""
            txt_popust.Text = ""
            lbl_popust_ID.Text = ""
            txt_napojnica.Text = ""
            lbl_napojnica_ID.Text = ""
            txt_fiskalizacija.Text = ""
            lbl_fiskalizacija_ID.Text = ""

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("338455004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub SetAllStaticStrings()
        Try
            'FORM
            Me.Text = mod_LANGUAGE.frmPregFilter_Caption
            lbl_description.Text = mod_LANGUAGE.frmPregFilter_Description
            'FRM1
            lbl_stat2_time.Text = mod_LANGUAGE.str_PT_POCETNI_DAN
            lbl_stat3_time.Text = mod_LANGUAGE.str_PT_ZAVRSNI_DAN
            lbl_stat1_djelatnik.Text = mod_LANGUAGE.str_PT_DJELATNIK
            lbl_stat1_nacin_placanja.Text = mod_LANGUAGE.str_PT_PLACANJE
            lbl_stat1_tvrtka.Text = mod_LANGUAGE.str_PT_TVRTKA
            lbl_stat1_narucitelj.Text = mod_LANGUAGE.str_PT_OSOBA
            lbl_stat1_kasa.Text = mod_LANGUAGE.str_PT_KASA
            'FRM2
            lbl_stat1_artikal.Text = mod_LANGUAGE.str_PT_ARTIKAL
            lbl_stat1_grupa_artikala.Text = mod_LANGUAGE.str_PT_GRUPA_ARTIKALA
            lbl_stat1_popust.Text = mod_LANGUAGE.str_PT_POPUST
            lbl_stat1_napojnica.Text = mod_LANGUAGE.str_PT_NAPOJNICA
            lbl_stat1_fiskalizacija.Text = str_PT_FISKALIZACIJA

            'FUNCTION KEYS
            lab_F_options_1.Text = mod_LANGUAGE.frmPregFilter_F_Option_CalendarText_1
            lab_F_options_2.Text = mod_LANGUAGE.frmPregFilter_F_Option_CalendarText_2

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("338455005" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
