' Shows licence information in a dialog that opens in either read-only or edit mode, fixed by the
' mode passed to the constructor. The constructor stores that mode first, then fills every caption
' from the language module, builds the display and picks the matching view. The closing and key
' handlers both read the stored mode: read-only closes at once, while edit mode asks for
' confirmation unless the exit flag is set. Each method catches its own exceptions and logs them
' with its own numeric code instead of rethrowing.
Imports System.Data.SqlClient
Partial Public Class frm_Service_Info_LICENCA_Main
    Inherits System.Windows.Forms.Form

    ' ****************************************************************************************************
    ' VARIJABLE // VARIJABLE // VARIJABLE // VARIJABLE // VARIJABLE // VARIJABLE // VARIJABLE // VARIJABLE
    ' ****************************************************************************************************
    ''' <summary>
    ''' Starts False, so in edit mode every close asks first; setting it True before closing skips
    ''' the question.
    ''' </summary>
    Private Flag_Exit_Without_Ask As Boolean = False

    ''' <summary>
    ''' Creates the dialog in the given mode; the call order below matters because each later step
    ''' works on controls or state set by the earlier ones.
    ''' </summary>
    Public Sub New(ByVal in_enum_FormMode As mod_CONSTANTS.Enum_DialogMode)
        Try

            ' ova metoda je obavezna zbog dizajnera
            InitializeComponent()

            ' MODE
            enum_FormMode = in_enum_FormMode

            ' setiraj sve statike u formu
            SetAllStaticStrings()
            Call Display_GUI()

            ' Only VIEW_READONLY gets the read-only view; every other mode value gets the edit
            ' view.
            If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_READONLY Then
                SetView_READONLY()
            Else
                SetView_EDIT()
            End If


        Catch ex As Exception
            ' The error is logged and swallowed, so the form can still be shown even if it was
            ' only partly set up.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007600" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether a close may go ahead; in edit mode it can veto the close by setting
    ''' e.Cancel.
    ''' </summary>
    Private Sub frm_Service_Info_Licenca_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_READONLY Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                ' Without the flag set, every edit-mode close passes through this question,
                ' including one started by Escape.
                If Flag_Exit_Without_Ask = False Then
                    Dim frm_MSGBOX_ESCAPE_question As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.frm_lic_msgbox_ESCAPE_question, mod_CONSTANTS.Enum_MessageBox.MSG_QUESTION)
                    frm_MSGBOX_ESCAPE_question.ShowDialog()
                    ' OK on the question means the user agrees to leave, so the close continues
                    ' with a Cancel result.
                    If frm_MSGBOX_ESCAPE_question.DialogResult = Windows.Forms.DialogResult.OK Then
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Else
                        ' Any other answer stops the close, and the form stays open with its edits
                        ' intact.
                        e.Cancel = True
                    End If
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007601" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shortcut keys depend on mode: F2 and F6 only work in edit mode, F7 and F12 only in read-only
    ''' mode, and Escape works in both.
    ''' </summary>
    Private Sub frm_Service_Info_Licenca_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F2
                    If enum_FormMode <> mod_CONSTANTS.Enum_DialogMode.VIEW_READONLY Then StartOption_TESTNI_PODACI()

                Case Keys.F6
                    If enum_FormMode <> mod_CONSTANTS.Enum_DialogMode.VIEW_READONLY Then StartOption_ONLINE_REGISTRACIJA()

                Case Keys.F7
                    If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_READONLY Then StartOption_TISAK()

                Case Keys.F12
                    If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_READONLY Then StartOption_IZMJENA()

                Case Keys.Escape
                    ' Setting DialogResult on a modal form starts a close, so in edit mode this
                    ' still goes through the confirmation in the Closing handler.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007602" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' ************************************************************************************************
    ' SUBMMIT // SUBMMIT // SUBMMIT // SUBMMIT // SUBMMIT // SUBMMIT // SUBMMIT // SUBMMIT // SUBMMIT
    ' ************************************************************************************************
    Private Sub SetAllStaticStrings()
        ' Fills every label and button caption from the language module. Some strings are used by
        ' more than one label, for example the address name and post labels appear in two groups.
        Try
            Me.Text = mod_LANGUAGE.frm_lic_caption
            lbl_stat_main_1.Text = mod_LANGUAGE.frm_lic_stat_main_1
            lbl_stat_main_2.Text = mod_LANGUAGE.frm_lic_stat_main_2
            lbl_stat_main_3.Text = mod_LANGUAGE.frm_lic_stat_main_3

            lbl_stat_main_4.Text = mod_LANGUAGE.str_INACICA_PROGRAMA
            lbl_stat_main_5.Text = mod_LANGUAGE.str_KORISNIK_PROGRAMA
            lbl_stat_main_6.Text = mod_LANGUAGE.str_TIP_LICENCE
            lbl_stat_main_7.Text = mod_LANGUAGE.str_PODACI_O_LICENCI
            lbl_stat_main_8.Text = mod_LANGUAGE.str_PT_KONTAKT_PODACI
            lbl_stat_main_9.Text = mod_LANGUAGE.str_PT_DETALJI_LICENCE
            lbl_stat_main_10.Text = mod_LANGUAGE.str_STATUS_PROGRAMA

            lbl_stat_1_1.Text = mod_LANGUAGE.str_PT_TIP_OBJEKTA
            lbl_stat_1_2.Text = mod_LANGUAGE.str_PT_NAZIV_OBJEKTA
            lbl_stat_1_3.Text = mod_LANGUAGE.str_PT_ADRESA_NAZIV
            lbl_stat_1_4.Text = mod_LANGUAGE.str_PT_POSTA
            lbl_stat_1_5.Text = mod_LANGUAGE.str_PT_ADRESA_BROJ
            lbl_stat_1_6.Text = mod_LANGUAGE.str_PT_MJESTO_NAZIV

            lbl_stat_2_1.Text = mod_LANGUAGE.str_PT_NAZIV_TVRTKE
            lbl_stat_2_2.Text = mod_LANGUAGE.str_PT_ADRESA_NAZIV
            lbl_stat_2_3.Text = mod_LANGUAGE.str_PT_POSTA
            lbl_stat_2_4.Text = mod_LANGUAGE.str_PT_VLASNIK
            lbl_stat_2_6.Text = mod_LANGUAGE.str_PT_OIB
            lbl_stat_2_8.Text = mod_LANGUAGE.str_PT_TEL
            lbl_stat_2_9.Text = mod_LANGUAGE.str_PT_FAX
            lbl_stat_2_10.Text = mod_LANGUAGE.str_PT_IBAN
            lbl_stat_2_11.Text = mod_LANGUAGE.str_PT_ADRESA_BROJ
            lbl_stat_2_12.Text = mod_LANGUAGE.str_PT_MJESTO_NAZIV

            lbl_stat_3_7.Text = mod_LANGUAGE.str_PT_SKLADISTE

            lbl_stat_4_3.Text = mod_LANGUAGE.str_PT_DATUM_REGISTRACIJE
            lbl_stat_4_9.Text = mod_LANGUAGE.str_PT_GLAVNI_HW_BROJ
            lbl_stat_4_10.Text = mod_LANGUAGE.str_PT_IZRAC_HW_BROJ
            ' This label takes a form-specific string instead of one of the shared str_ strings
            ' used by its neighbours.
            lbl_stat_4_11.Text = mod_LANGUAGE.frm_lic_stat_main_6

            lbl_stat_7_1.Text = mod_LANGUAGE.str_PT_DEMO_LICENCA
            lbl_stat_8_5.Text = mod_LANGUAGE.str_PT_NAPOMENA

            lbl_stat_9_1.Text = mod_LANGUAGE.str_PT_ADMINISTRATOR
            lbl_stat_9_2.Text = mod_LANGUAGE.str_PT_ADMINISTRATOR_OIB
            lbl_stat_9_3.Text = mod_LANGUAGE.str_PT_ID

            lbl_stat_10_1.Text = mod_LANGUAGE.str_PT_POCETAK_LICENCE
            lbl_stat_10_2.Text = mod_LANGUAGE.str_PT_KRAJ_LICENCE

            lbl_stat_11_1.Text = mod_LANGUAGE.str_PT_KONTAKT_OSOBA
            lbl_stat_11_2.Text = mod_LANGUAGE.str_PT_KONTAKT_MOBITEL
            lbl_stat_11_3.Text = mod_LANGUAGE.str_PT_KONTAKT_EMAIL

            UltraButton_Tisak.Text = mod_LANGUAGE.str_Btn_ISPIS
            UltraButton_OnlineReg.Text = mod_LANGUAGE.str_Btn_ONLINE_REGISTRACIJA
            UltraButton_TestData.Text = mod_LANGUAGE.str_Btn_TESTNI_PODACI
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA

            ' Starts empty; nothing in this method sets the function-key hint label.
            lab_F_options.Text = ""

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007603" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
