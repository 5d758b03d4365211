Imports Infragistics.Win
''' <summary>
''' Izvještaji za knjigovođu: odabir izvještaja koji se izrađuju (spremaju se u postavke) i slanje.
''' F5: odabir razdoblja, izrada odabranih izvještaja u PDF i slanje jednim e-mailom
''' (frm_Service_Pod_ExtKnj_KNJIG_IZVJESTAJI_WAIT) preko pošiljatelja iz postavki e-maila.
''' </summary>
Public Class frm_Service_Pod_ExtKnj_KNJIG_IZVJESTAJI_MAIN
    ''' <summary>
    ''' Holds the settings rows shown in the grid. New creates it empty. FillSettingsValues adds one
    ''' row per report, and the grid binds to its DefaultView, so this table has to exist before
    ''' DisplayCurrentConfig runs.
    ''' </summary>
    Private Settings_DTable As System.Data.DataTable
    Private Settings_DView As System.Data.DataView
    ''' <summary>
    ''' This flag is set only when a row edit in StartOption_IZMJENA reports success.
    ''' StartOption_SLANJE clears it after saving, so closing the form does not write the same
    ''' selection a second time.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' Receives the global report selection in DisplayCurrentConfig. It is used only as the source
    ''' for filling the grid rows and is not written back.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_ext_sust_knjig_izvjestaji

    ''' <summary>
    ''' Styling, static texts and the empty settings table are set up in one Try. If an earlier step
    ''' throws, the later steps are skipped and the error is only logged.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The table starts with no rows. DisplayCurrentConfig must fill and bind it before the
            ' grid shows anything or any ID lookup can find a row.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The save is tied to FormClosing, so ESC, the Cancel button and any other close all pass
        ' through here.
        Try
            ' Izmjene se spremaju kod svakog zatvaranja (i ESC), ali samo ako ih je bilo.
            If Flag_Is_Changed Then SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Enter edits the active row and F5 starts the send. ESC only sets DialogResult, and
            ' that closes the modal form.
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Setting DialogResult on a form shown with ShowDialog closes it, which raises
                    ' FormClosing where pending changes are saved.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_IZMJENA()
                Case Keys.F5
                    StartOption_SLANJE()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "IZVJEŠTAJI ZA KNJIGOVODSTVO"
            lbl_main.Text = "IZVJEŠTAJI ZA KNJIGOVODSTVO"
            lbl_description.Text = "Odabrani izvještaji za razdoblje izrađuju se kao PDF i šalju e-mailom knjigovođi."
            lbl_F_options.Text = "ENTER - Izmjena    F5 - Slanje izvještaja    ESC - Izlaz"
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Slanje.Text = "Slanje izvještaja"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The global selection is copied, turned into grid rows and then bound. Rows are appended to
    ''' the existing table and never cleared here, so a second call would add every row again.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            Var_CurrentObj = varConfig_IZVJESCA_KNJIGOVODJA
            FillSettingsValues(Var_CurrentObj)
            ' The grid binds to the table's DefaultView rather than to the table itself. Edits
            ' committed by UpdateData therefore land in Settings_DTable.
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_ext_sust_knjig_izvjestaji)
        Try
            ' Each row is built from an ID, the constant 4, a label, an empty string and the flag
            ' converted for the grid. The IDs run from 62200 to 62221, twenty-two rows in all, and
            ' each must match the ID that GetNewConfigParams reads back into the same property.
            Settings_DTable.Rows.Add(62200, 4, str_IzvjKnjig_Opt_IZVJ_FIN_OSNOVNO, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_OSNOVNO))
            Settings_DTable.Rows.Add(62201, 4, str_IzvjKnjig_Opt_IZVJ_FIN_DJELATNICI, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_DJELATNICI))
            Settings_DTable.Rows.Add(62202, 4, str_IzvjKnjig_Opt_IZVJ_FIN_DJELATNICI_PLACANJA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_DJELATNICI_PLACANJA))
            ' This row uses the property UseReport_IZVJ_FIN_VRSTE_PLACANJA1. GetNewConfigParams
            ' writes ID 62203 back into that same property, so both places must change together.
            Settings_DTable.Rows.Add(62203, 4, str_IzvjKnjig_Opt_IZVJ_FIN_VRSTE_PLACANJA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_VRSTE_PLACANJA1))
            Settings_DTable.Rows.Add(62204, 4, str_IzvjKnjig_Opt_IZVJ_FIN_VRSTE_PLACANJA_POREZI, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_VRSTE_PLACANJA_POREZI))
            Settings_DTable.Rows.Add(62205, 4, str_IzvjKnjig_Opt_IZVJ_FIN_GRUPAMA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_GRUPAMA))
            Settings_DTable.Rows.Add(62206, 4, str_IzvjKnjig_Opt_IZVJ_FIN_KATEG_ARTIKALA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_KATEG_ARTIKALA))
            Settings_DTable.Rows.Add(62207, 4, str_IzvjKnjig_Opt_IZVJ_FIN_NAPOJNICE, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_NAPOJNICE))
            Settings_DTable.Rows.Add(62208, 4, str_IzvjKnjig_Opt_IZVJ_FIN_PROMET_I_NAPOJNICE, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_FIN_PROMET_I_NAPOJNICE))
            Settings_DTable.Rows.Add(62209, 4, str_IzvjKnjig_Opt_IZVJ_MAT_PRODANI_ARTIKLI, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_MAT_PRODANI_ARTIKLI))
            Settings_DTable.Rows.Add(62210, 4, str_IzvjKnjig_Opt_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA))
            Settings_DTable.Rows.Add(62211, 4, str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA))
            Settings_DTable.Rows.Add(62212, 4, str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA))
            Settings_DTable.Rows.Add(62213, 4, str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA))
            Settings_DTable.Rows.Add(62214, 4, str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA))
            Settings_DTable.Rows.Add(62215, 4, str_IzvjKnjig_Opt_SKLAD_LISTA_PRIMKI, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_SKLAD_LISTA_PRIMKI))
            Settings_DTable.Rows.Add(62216, 4, str_IzvjKnjig_Opt_SKLAD_LISTA_INVENTURA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_SKLAD_LISTA_INVENTURA))
            Settings_DTable.Rows.Add(62217, 4, str_IzvjKnjig_Opt_SKLAD_LISTA_IZDATNICA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_SKLAD_LISTA_IZDATNICA))
            Settings_DTable.Rows.Add(62218, 4, str_IzvjKnjig_Opt_SKLAD_STANJE, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_SKLAD_STANJE))
            Settings_DTable.Rows.Add(62219, 4, str_IzvjKnjig_Opt_SKLAD_KNJIGA_POPISA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_SKLAD_KNJIGA_POPISA))
            Settings_DTable.Rows.Add(62220, 4, str_IzvjKnjig_Opt_RACUNI_LISTA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_RACUNI_LISTA))
            ' The last row, ID 62221, closes the range that GetNewConfigParams reads. A report
            ' added here needs a new ID and a matching read line there.
            Settings_DTable.Rows.Add(62221, 4, str_IzvjKnjig_Opt_RACUNI_LISTA_SA_STAVKAMA, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.UseReport_RACUNI_LISTA_SA_STAVKAMA))
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new selection object from the current grid values, looked up by row ID rather than
    ''' by position, so sorting the grid does not affect the result. If any lookup throws, the
    ''' object is returned with the properties read so far and defaults for the rest.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_ext_sust_knjig_izvjestaji
        Dim varReturn As New cls_settings_ext_sust_knjig_izvjestaji
        Try
            ' The grid IDs 62200 to 62221 correspond one-to-one to the IDs used in
            ' FillSettingsValues. A mismatch would silently store one report's flag under another
            ' report.
            varReturn.UseReport_IZVJ_FIN_OSNOVNO = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62200)
            varReturn.UseReport_IZVJ_FIN_DJELATNICI = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62201)
            varReturn.UseReport_IZVJ_FIN_DJELATNICI_PLACANJA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62202)
            varReturn.UseReport_IZVJ_FIN_VRSTE_PLACANJA1 = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62203)
            varReturn.UseReport_IZVJ_FIN_VRSTE_PLACANJA_POREZI = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62204)
            varReturn.UseReport_IZVJ_FIN_GRUPAMA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62205)
            varReturn.UseReport_IZVJ_FIN_KATEG_ARTIKALA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62206)
            varReturn.UseReport_IZVJ_FIN_NAPOJNICE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62207)
            varReturn.UseReport_IZVJ_FIN_PROMET_I_NAPOJNICE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62208)
            varReturn.UseReport_IZVJ_MAT_PRODANI_ARTIKLI = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62209)
            varReturn.UseReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62210)
            varReturn.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62211)
            varReturn.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62212)
            varReturn.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62213)
            varReturn.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62214)
            varReturn.UseReport_SKLAD_LISTA_PRIMKI = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62215)
            varReturn.UseReport_SKLAD_LISTA_INVENTURA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62216)
            varReturn.UseReport_SKLAD_LISTA_IZDATNICA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62217)
            varReturn.UseReport_SKLAD_STANJE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62218)
            varReturn.UseReport_SKLAD_KNJIGA_POPISA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62219)
            varReturn.UseReport_RACUNI_LISTA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62220)
            varReturn.UseReport_RACUNI_LISTA_SA_STAVKAMA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 62221)
            Return varReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220007" & vbNewLine & ex.ToString)
            ' The partly filled object is still returned, so callers such as SaveNewConfigParams
            ' will save it as if it were complete.
            Return varReturn
        End Try
    End Function

    ''' <summary>
    ''' The global selection is replaced first and then serialized to the config file. If the write
    ''' fails, the new values stay in memory for this session but are not on disk.
    ''' </summary>
    Public Sub SaveNewConfigParams()
        Try
            Dim varNewConfig As cls_settings_ext_sust_knjig_izvjestaji = GetNewConfigParams()
            varConfig_IZVJESCA_KNJIGOVODJA = varNewConfig
            ' The file path is the application directory joined with the fixed config file name
            ' using a backslash.
            modFile_SaveObject_Serialized(varConfig_IZVJESCA_KNJIGOVODJA, app_directory & "\" & str_CONFIG_FILE_NAME_IzvjescaKnjigovodja)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing happens when no row is active. The change flag is set only when the edit helper
    ''' returns True.
    ''' </summary>
    Public Sub StartOption_IZMJENA()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Return
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                ' UpdateData commits the grid's pending edit to the bound view. GetNewConfigParams
                ' then sees the new value whether it reads the grid or the table.
                Me.UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared skin to the form, labels, grid and all seven buttons before the layout
    ''' switch below decides which of them stay visible.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Slanje)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' PC: tipke i opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' On PC builds the on-screen buttons are hidden and the key legend is shown. Other
            ' program types get the buttons and no legend.
            UltraButton_Izmjena.Visible = Not IsPC
            UltraButton_Slanje.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            UltraButton_page_up.Visible = Not IsPC
            UltraButton_up.Visible = Not IsPC
            UltraButton_down.Visible = Not IsPC
            UltraButton_page_down.Visible = Not IsPC
            lbl_F_options.Visible = IsPC
            ' Only on PC does the grid fill the form, taking the space left by the hidden buttons.
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Izrada odabranih izvještaja za razdoblje i slanje e-mailom. Prije toga spremaju se izmjene odabira.
    ''' </summary>
    Public Sub StartOption_SLANJE()
        ' The steps run in a fixed order: save pending changes, check that at least one report is
        ' selected, get the sender and the recipient, pick the period, then run the wait form. Any
        ' check that fails returns before the next step.
        Try
            ' The selection is saved before sending so the stored configuration matches what is
            ' sent. The flag is cleared so FormClosing does not save it again.
            If Flag_Is_Changed Then
                SaveNewConfigParams()
                Flag_Is_Changed = False
            End If
            Dim CurSettings As cls_settings_ext_sust_knjig_izvjestaji = GetNewConfigParams()
            ' With no report selected, an error is shown and the sender and period are never
            ' requested.
            If CurSettings.GetNumberOfIncludedReports() = 0 Then
                Dim frm_Err As New frm_Pub_MESSAGEBOX("Nije odabran niti jedan izvještaj!", Enum_MessageBox.MSG_ERROR)
                frm_Err.ShowDialog()
                Return
            End If

            Dim Sender As cls_settings_email_senders_prilagodeni
            ' Errors from getting the sender are caught here and their message is shown to the
            ' user. Without this catch, the outer catch would only log them.
            Try
                Sender = mod_print_email_Get_SENDER()
            Catch exSender As Exception
                Dim frm_Err As New frm_Pub_MESSAGEBOX(exSender.Message, Enum_MessageBox.MSG_ERROR)
                frm_Err.ShowDialog()
                Return
            End Try
            Dim ToAddress As String = mod_print_email_Get_RECIPIENT()
            ' An empty recipient ends the send without any message from this method.
            If ToAddress = "" Then Return

            ' The period form is a shared instance. Any result other than OK, including closing
            ' it, cancels the send.
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult <> Windows.Forms.DialogResult.OK Then Return
            Dim d1 As Date = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Dim d2 As Date = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

            Dim frmWait As New frm_Service_Pod_ExtKnj_KNJIG_IZVJESTAJI_WAIT
            frmWait.CurIzvj_Settings_Obj = CurSettings
            ' Only the date part of the chosen days is kept. The range runs from midnight of the
            ' first day to 23:59:59 of the last day, so picking the 3rd to the 5th covers the 3rd
            ' at 00:00:00 through the 5th at 23:59:59.
            frmWait.selDay_START = New DateTime(d1.Year, d1.Month, d1.Day, 0, 0, 0)
            frmWait.selDay_END = New DateTime(d2.Year, d2.Month, d2.Day, 23, 59, 59)
            frmWait.IsEmailSending = True
            frmWait.v_ToAddress = ToAddress
            ' The subject and body come from the shared e-mail text settings, not from anything on
            ' this form.
            frmWait.v_Email_Subject = varConfig_EMAIL_TEXT.Naslov
            frmWait.v_Email_Message = varConfig_EMAIL_TEXT.GetMailSadrzaj()
            frmWait.v_SMTP_server = Sender.SMTP_Server
            frmWait.v_Sender_Address = Sender.Email_Address
            frmWait.v_Sender_UserName = Sender.UserName
            frmWait.v_Sender_Password = Sender.Password
            ' SSL and port are passed as strings through ToString, so the SSL flag arrives as
            ' "True" or "False".
            frmWait.v_SMTP_enable_SSL = Sender.Use_SSL.ToString
            frmWait.v_SMTP_port = Sender.Port.ToString
            ' The wait form runs modally, and this method continues only after it closes.
            frmWait.ShowDialog()

            ' Success is judged only by the wait form's error text: any non-empty text counts as
            ' failure, and an empty one counts as sent.
            If frmWait.m_bw_ErrMess <> "" Then
                Dim frm_Err As New frm_Pub_MESSAGEBOX(frmWait.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
                frm_Err.ShowDialog()
            Else
                Dim frm_Ok As New frm_Pub_MESSAGEBOX("Izvještaji su poslani na adresu " & ToAddress & ".", Enum_MessageBox.MSG_INFO)
                frm_Ok.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220900" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Buttons"
    ''' <summary>
    ''' All four navigation buttons share this handler. The button's Name is passed to the grid
    ''' helper, which decides the movement from it.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The dispatch compares the button's Name with literal strings, so renaming a button in the
    ''' designer stops its case from matching.
    ''' </summary>
    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Slanje.Click, UltraButton_Cancel.Click
        Try
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()
                Case "UltraButton_Slanje"
                    StartOption_SLANJE()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220012" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the row that has just become active keeps the highlight on the same row as
            ' keyboard and button navigation.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is first hidden and made read-only. Only the name and value columns set
            ' up below become visible.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Rows size themselves to their content up to six lines, so long report names wrap
            ' instead of being cut off.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            ' Both visible columns allow multi-line text, which the automatic row sizing above
            ' needs in order to grow a row.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6220014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
