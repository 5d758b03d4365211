''' <summary>
''' Shows the receipt-layout print settings as rows of a grid, lets the user edit them one row at a
''' time, and saves them when the form closes. The constructor styles the form and creates an empty
''' settings table. DisplayCurrentConfig then fills that table from the global
''' mod_CONFIGURATION.varConfig_IZGLED_RACUNA object and binds it to UltraGrid_Main. Each row
''' carries a fixed numeric ID, and GetNewConfigParams uses those same IDs to read every value back
''' into a new settings object. Edits made with Enter or the Izmjena button set Flag_Is_Changed, and
''' FormClosing uses that flag to decide whether SaveNewConfigParams replaces the global object and
''' serializes it to a file.
''' </summary>
Public Class frm_Service_Pod_Izgled_RACUN

    ''' <summary>
    ''' Refers to the settings object last stored by SaveNewConfigParams, and stays Nothing until
    ''' the first save.
    ''' </summary>
    Private CurrentObj As cls_settings_print_izgled_racuna
    ''' <summary>
    ''' Backing table for the grid. It is created empty in the constructor and filled by
    ''' FillSettingsValues, with one row per setting holding ID, group, name, description and value.
    ''' </summary>
    Private Settings_DTable As DataTable
    ''' <summary>
    ''' Default view of Settings_DTable; the grid is bound to this view rather than to the table.
    ''' </summary>
    Private Settings_DView As DataView
    ''' <summary>
    ''' Becomes True only after a row edit returns True. FormClosing saves only when it is set, so
    ''' closing without such an edit writes nothing.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    ''' <summary>
    ''' Styling and captions are applied before the table exists. The table is created here but left
    ''' empty, and the grid gets no data source until DisplayCurrentConfig is called.
    ''' </summary>
    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The empty table's columns come from mod_SETTINGS; the rows are added later by
            ' FillSettingsValues.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            ' Every catch in this form logs its own code (53233000 through 53233016) followed by
            ' the exception text, so a log entry shows which method failed. The exception is not
            ' rethrown.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, including Escape and the Cancel button, so edits flagged earlier are
    ''' saved even when the dialog result is Cancel.
    ''' </summary>
    Private Sub frm_Service_Podesavanje_OsnovnePostavke_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'ako se promjenilo nesto onda snima
            If Flag_Is_Changed Then Call SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard counterpart of the on-screen buttons. Escape closes with Cancel, and Enter edits
    ''' the active row in the same way as UltraButton_Izmjena_Click.
    ''' </summary>
    Private Sub frm_Service_Podesavanje_IzgledRacuna_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Setting DialogResult on a modal form closes it, which raises FormClosing and a
                ' possible save.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                ' When no row is active, for example before the grid has data, Enter does nothing.
                If UltraGrid_Main.ActiveRow IsNot Nothing Then
                    ' A True result from the editing helper marks the form as changed. A False
                    ' result leaves Flag_Is_Changed as it was, so an earlier change is still
                    ' saved.
                    If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                        'ako se promjenilo nesto onda refresh grid
                        Flag_Is_Changed = True
                        ' UpdateData commits pending cell edits to the bound view, so the grid and
                        ' Settings_DTable hold the same value.
                        UltraGrid_Main.UpdateData()
                    End If
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233003" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "DISPLAY"

    ''' <summary>
    ''' Public, so captions can be reapplied later; the constructor calls it once, after styling.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_Podes_IzgRac_Caption
            lbl_description.Text = mod_LANGUAGE.str_Podes_IzgRac_MainDescription
            lbl_F_options.Text = mod_LANGUAGE.str_Podes_IzgRac_Foptions

            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Must be called after construction for the grid to show anything. It appends the current
    ''' global settings as rows and then binds the grid through the table's default view. The table
    ''' is not cleared here, so a second call appends another set of rows with the same IDs.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            ' Reads the in-memory global settings object rather than the file on disk.
            FillSettingsValues(mod_CONFIGURATION.varConfig_IZGLED_RACUNA)
            Settings_DView = Settings_DTable.DefaultView
            ' Assigning DataSource raises the grid's InitializeLayout, which hides the columns and
            ' then styles the name, description and value columns.
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each row's ID is the key that GetNewConfigParams uses to read the value back, so a new
    ''' setting needs both a row here and a read there under the same ID. Rows appear in the grid in
    ''' insertion order, not ID order; for example, 3039 follows 3020, and 3042 comes before 3041.
    ''' </summary>
    Public Sub FillSettingsValues(ByVal inObj As cls_settings_print_izgled_racuna)
        Try
            'FORMAT Settings_DTable.rows.add(int_ID, int_GROUP_ID, str_NAME, str_DESCRIPTION, str_VALUE)
            Settings_DTable.Rows.Add(3000, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_CENTERED_HEADER_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_CENTERED_HEADER_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_CENTERED_HEADER))
            ' Group 4 is used for every flag row. Each boolean passes through
            ' mod_settings_Get_Value_ForGrid_BOOLEAN before it enters the value column, and
            ' GetNewConfigParams reads it back with the BOOLEAN-by-ID reader.
            Settings_DTable.Rows.Add(3001, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_CENTERED_BOTTOM_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_CENTERED_BOTTOM_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_CENTERED_BOTTOM))
            Settings_DTable.Rows.Add(3002, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_HEADER_BOLD_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_HEADER_BOLD_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_HEADER_BOLD))

            Settings_DTable.Rows.Add(3010, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_HEADER_SHOW_COMPANY_VLASNIK_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_HEADER_SHOW_COMPANY_VLASNIK_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_HEADER_SHOW_COMPANY_VLASNIK))
            Settings_DTable.Rows.Add(3011, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_HEADER_SHOW_COMPANY_TEL_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_HEADER_SHOW_COMPANY_TEL_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_HEADER_SHOW_COMPANY_TEL))
            Settings_DTable.Rows.Add(3012, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_HEADER_SHOW_COMPANY_FAX_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_HEADER_SHOW_COMPANY_FAX_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_HEADER_SHOW_COMPANY_FAX))

            Settings_DTable.Rows.Add(3014, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_DJELATNIK_NAME_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_DJELATNIK_NAME_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_DJELATNIK_NAME))
            Settings_DTable.Rows.Add(3017, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_KASA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_KASA_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_KASA))
            Settings_DTable.Rows.Add(3019, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_OSOBA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_OSOBA_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_OSOBA))
            Settings_DTable.Rows.Add(3020, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_NAPOMENA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_NAPOMENA_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_NAPOMENA))
            Settings_DTable.Rows.Add(3039, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_POPUST_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_POPUST_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_POPUST))
            Settings_DTable.Rows.Add(3022, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_OPIS_STAVKE_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_OPIS_STAVKE_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_OPIS_STAVKE))
            Settings_DTable.Rows.Add(3024, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_KOPIJA_RACUNA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_KOPIJA_RACUNA_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_KOPIJA_RACUNA))

            ' 3042 is added before 3041 here, while GetNewConfigParams reads 3041 first. The order
            ' affects only the grid, not the saved values.
            Settings_DTable.Rows.Add(3042, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_STAVKE_EURO_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_STAVKE_EURO_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_STAVKE_EURO))
            Settings_DTable.Rows.Add(3041, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TOTAL_EURO_BOLD_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TOTAL_EURO_BOLD_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_TOTAL_EURO_BOLD))
            Settings_DTable.Rows.Add(3027, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_PLAVO_INFO_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_PLAVO_INFO_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_PLAVO_INFO))
            Settings_DTable.Rows.Add(3028, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_ARTIKLI_RACUNA_2_LINIJE_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_ARTIKLI_RACUNA_2_LINIJE_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_ARTIKLI_RACUNA_2_LINIJE))

            Settings_DTable.Rows.Add(3030, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_PRINT_RACUN_DUPLO_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_PRINT_RACUN_DUPLO_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_PRINT_RACUN_DUPLO))
            Settings_DTable.Rows.Add(3031, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_AUTO_LADICA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_AUTO_LADICA_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_AUTO_LADICA))

            Settings_DTable.Rows.Add(3032, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_PRINT_OPTIONS_ZA_RACUN_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_PRINT_OPTIONS_ZA_RACUN_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_PRINT_OPTIONS_ZA_RACUN))
            Settings_DTable.Rows.Add(3033, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_PRINT_AUTO_A4_RACUN_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_PRINT_AUTO_A4_RACUN_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_PRINT_AUTO_A4_RACUN))

            Settings_DTable.Rows.Add(3034, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_IMAGE_LOGO_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_IMAGE_LOGO_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_IMAGE_LOGO))
            Settings_DTable.Rows.Add(3035, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_IMAGE_BARCODE_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_IMAGE_BARCODE_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_IMAGE_BARCODE))
            Settings_DTable.Rows.Add(3040, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_GRUPIRANJE_STAVKI_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_GRUPIRANJE_STAVKI_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_GRUPIRANJE_STAVKI))

            ' 3029 sits apart from the other flag rows, yet it is still group 4 and is read back
            ' as a boolean.
            Settings_DTable.Rows.Add(3029, 4, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_ZKI_JIR_2_LINIJE_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_ZKI_JIR_2_LINIJE_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_FISKALIZACIJA_ZKI_JIR_2_LINIJE))

            ' Group 2 rows store the integer properties without conversion. GetNewConfigParams
            ' reads them with the INTEGER-by-ID reader, and that includes 3206 and 3208 further
            ' down.
            Settings_DTable.Rows.Add(3209, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_FISKALIZACIJA_QR_KOD_VELICINA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_FISKALIZACIJA_QR_KOD_VELICINA_desc, inObj.var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_VELICINA)
            Settings_DTable.Rows.Add(3210, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_FISKALIZACIJA_QR_KOD_POZICIJA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_FISKALIZACIJA_QR_KOD_POZICIJA_desc, inObj.var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_POZICIJA)

            Settings_DTable.Rows.Add(3200, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_LOGO_WIDTH_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LOGO_WIDTH_desc, inObj.var_CONFIG_Printer_LOGO_WIDTH)
            Settings_DTable.Rows.Add(3201, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_LOGO_HEIGHT_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LOGO_HEIGHT_desc, inObj.var_CONFIG_Printer_LOGO_HEIGHT)
            Settings_DTable.Rows.Add(3202, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_BARCODE_WIDTH_main, mod_LANGUAGE.str_Podes_IzgledRacuna_BARCODE_WIDTH_desc, inObj.var_CONFIG_Printer_BARCODE_WIDTH)
            Settings_DTable.Rows.Add(3203, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_BARCODE_HEIGHT_main, mod_LANGUAGE.str_Podes_IzgledRacuna_BARCODE_HEIGHT_desc, inObj.var_CONFIG_Printer_BARCODE_HEIGHT)
            Settings_DTable.Rows.Add(3204, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_QRCODE_WIDTH_main, mod_LANGUAGE.str_Podes_IzgledRacuna_QRCODE_WIDTH_desc, inObj.var_CONFIG_Printer_QRCODE_WIDTH)
            Settings_DTable.Rows.Add(3205, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_QRCODE_HEIGHT_main, mod_LANGUAGE.str_Podes_IzgledRacuna_QRCODE_HEIGHT_desc, inObj.var_CONFIG_Printer_QRCODE_HEIGHT)

            Settings_DTable.Rows.Add(3208, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_ARTIKAL_ADD_INFO_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_ARTIKAL_ADD_INFO_desc, inObj.var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO)

            ' Group 1 rows hold text values as they are. Their IDs run from 3601 to 3609, with
            ' 3609 added first.
            Settings_DTable.Rows.Add(3609, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_KUPAC_1_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_KUPAC_1_desc, inObj.var_CONFIG_Printer_TEXT_KUPAC)
            Settings_DTable.Rows.Add(3601, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_ZAVRSNI_1_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_ZAVRSNI_1_desc, inObj.var_CONFIG_Printer_TEXT_ZAVRSNI_1)
            Settings_DTable.Rows.Add(3602, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_ZAVRSNI_2_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_ZAVRSNI_2_desc, inObj.var_CONFIG_Printer_TEXT_ZAVRSNI_2)
            Settings_DTable.Rows.Add(3603, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_ZAVRSNI_3_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_ZAVRSNI_3_desc, inObj.var_CONFIG_Printer_TEXT_ZAVRSNI_3)
            Settings_DTable.Rows.Add(3604, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_FOOTER_A4_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_FOOTER_A4_desc, inObj.var_CONFIG_Printer_TEXT_FOOTER_A4)
            Settings_DTable.Rows.Add(3605, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_VIRMAN_R1_IBAN_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_VIRMAN_R1_IBAN_desc, inObj.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN)
            Settings_DTable.Rows.Add(3606, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_VIRMAN_R1_TEXT_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_VIRMAN_R1_TEXT_desc, inObj.var_CONFIG_Printer_TEXT_VIRMAN_R1_TEXT)

            ' 3206 is an integer row (group 2) placed among the text rows, so in the grid it sits
            ' next to text row 3607.
            Settings_DTable.Rows.Add(3206, 2, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_VALJANOST_RACUNA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_SHOW_VALJANOST_RACUNA_desc, inObj.var_CONFIG_Printer_SHOW_VALJANOST_RACUNA)
            Settings_DTable.Rows.Add(3607, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_VALJANOST_RACUNA_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_TEXT_VALJANOST_RACUNA_desc, inObj.var_CONFIG_Printer_TEXT_VALJANOST_RACUNA)

            ' 3608
            Settings_DTable.Rows.Add(3608, 1, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_DEFAULT_A4_PRINTER_main, mod_LANGUAGE.str_Podes_IzgledRacuna_LblStat_DEFAULT_A4_PRINTER_desc, inObj.var_CONFIG_Printer_DEFAULT_A4_PRINTER)


        Catch ex As Exception
            ' If an exception is thrown part way through, the rows added before it stay in the
            ' table.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233006" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "CONFIG"

    ''' <summary>
    ''' Builds a fresh settings object from the grid's current values, looking up each value by row
    ''' ID with a typed reader. A property not read here keeps whatever value a new
    ''' cls_settings_print_izgled_racuna has; it is not copied from the existing configuration.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_print_izgled_racuna
        Dim OUT_Obj As New cls_settings_print_izgled_racuna
        Try

            ' The row added with ID 3000 from var_CONFIG_Printer_CENTERED_HEADER comes back here
            ' into the same property. Display and save stay matched only while both sides use the
            ' same ID.
            OUT_Obj.var_CONFIG_Printer_CENTERED_HEADER = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3000)
            OUT_Obj.var_CONFIG_Printer_CENTERED_BOTTOM = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3001)
            OUT_Obj.var_CONFIG_Printer_HEADER_BOLD = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3002)

            OUT_Obj.var_CONFIG_Printer_HEADER_SHOW_COMPANY_VLASNIK = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3010)
            OUT_Obj.var_CONFIG_Printer_HEADER_SHOW_COMPANY_TEL = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3011)
            OUT_Obj.var_CONFIG_Printer_HEADER_SHOW_COMPANY_FAX = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3012)

            OUT_Obj.var_CONFIG_Printer_SHOW_DJELATNIK_NAME = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3014)
            OUT_Obj.var_CONFIG_Printer_SHOW_KASA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3017)
            OUT_Obj.var_CONFIG_Printer_SHOW_OSOBA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3019)
            OUT_Obj.var_CONFIG_Printer_SHOW_NAPOMENA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3020)
            OUT_Obj.var_CONFIG_Printer_SHOW_POPUST = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3039)
            OUT_Obj.var_CONFIG_Printer_SHOW_OPIS_STAVKE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3022)
            OUT_Obj.var_CONFIG_Printer_SHOW_KOPIJA_RACUNA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3024)

            OUT_Obj.var_CONFIG_Printer_TOTAL_EURO_BOLD = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3041)
            OUT_Obj.var_CONFIG_Printer_STAVKE_EURO = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3042)
            OUT_Obj.var_CONFIG_Printer_SHOW_PLAVO_INFO = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3027)
            OUT_Obj.var_CONFIG_Printer_ARTIKLI_RACUNA_2_LINIJE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3028)

            OUT_Obj.var_CONFIG_Printer_FISKALIZACIJA_ZKI_JIR_2_LINIJE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3029)

            OUT_Obj.var_CONFIG_Printer_PRINT_RACUN_DUPLO = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3030)
            OUT_Obj.var_CONFIG_Printer_AUTO_LADICA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3031)

            OUT_Obj.var_CONFIG_Printer_PRINT_OPTIONS_ZA_RACUN = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3032)
            OUT_Obj.var_CONFIG_Printer_PRINT_AUTO_A4_RACUN = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3033)

            OUT_Obj.var_CONFIG_Printer_SHOW_IMAGE_LOGO = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3034)
            OUT_Obj.var_CONFIG_Printer_SHOW_IMAGE_BARCODE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3035)
            OUT_Obj.var_CONFIG_Printer_GRUPIRANJE_STAVKI = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3040)

            ' The integer reader is used for exactly the IDs that FillSettingsValues adds with
            ' group 2.
            OUT_Obj.var_CONFIG_Printer_LOGO_WIDTH = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3200)
            OUT_Obj.var_CONFIG_Printer_LOGO_HEIGHT = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3201)
            OUT_Obj.var_CONFIG_Printer_BARCODE_WIDTH = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3202)
            OUT_Obj.var_CONFIG_Printer_BARCODE_HEIGHT = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3203)
            OUT_Obj.var_CONFIG_Printer_QRCODE_WIDTH = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3204)
            OUT_Obj.var_CONFIG_Printer_QRCODE_HEIGHT = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3205)

            ' 3206 and 3208 are read as integers, matching their group 2 rows, even though their
            ' property names begin with SHOW.
            OUT_Obj.var_CONFIG_Printer_SHOW_VALJANOST_RACUNA = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3206)
            OUT_Obj.var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3208)

            ' QR code size (3209) and position (3210) are also integer rows.
            OUT_Obj.var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_VELICINA = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3209)
            OUT_Obj.var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_POZICIJA = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 3210)

            ' The text reader covers the group 1 IDs, 3601 to 3609.
            OUT_Obj.var_CONFIG_Printer_TEXT_KUPAC = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3609)

            OUT_Obj.var_CONFIG_Printer_TEXT_ZAVRSNI_1 = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3601)
            OUT_Obj.var_CONFIG_Printer_TEXT_ZAVRSNI_2 = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3602)
            OUT_Obj.var_CONFIG_Printer_TEXT_ZAVRSNI_3 = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3603)
            OUT_Obj.var_CONFIG_Printer_TEXT_FOOTER_A4 = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3604)
            OUT_Obj.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3605)
            OUT_Obj.var_CONFIG_Printer_TEXT_VIRMAN_R1_TEXT = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3606)
            OUT_Obj.var_CONFIG_Printer_TEXT_VALJANOST_RACUNA = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3607)

            ' 3608, the default A4 printer, is read as text like the other group 1 rows.
            OUT_Obj.var_CONFIG_Printer_DEFAULT_A4_PRINTER = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 3608)

            Return OUT_Obj
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233007" & vbCrLf & ex.ToString)
            ' On an exception, the object is returned as filled so far, and the properties after
            ' the failing read keep their defaults. SaveNewConfigParams stores whatever it
            ' receives.
            Return OUT_Obj
        End Try
    End Function

    ''' <summary>
    ''' Called from FormClosing when Flag_Is_Changed is set. It reads the grid, replaces the global
    ''' configuration object and writes that object to disk.
    ''' </summary>
    Public Sub SaveNewConfigParams()
        Try
            'ucitaj vrijednosti iz grida
            Dim NewCfg As cls_settings_print_izgled_racuna = GetNewConfigParams()

            'snimi objekt u konfiguraciju
            mod_CONFIGURATION.varConfig_IZGLED_RACUNA = NewCfg

            ' After this line, CurrentObj and the global configuration refer to the same object.
            CurrentObj = mod_CONFIGURATION.varConfig_IZGLED_RACUNA
            ' Serializes the object to the configured file name inside mod_STARTUP.app_directory.
            ' If the write fails, the error is logged, but the in-memory global object has already
            ' been replaced.
            mod_FILESYSTEM.modFile_SaveObject_Serialized(mod_CONFIGURATION.varConfig_IZGLED_RACUNA, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_IzgledRacuna)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233008" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region


    '##### Some basic on form functions etc...
    Private Sub Display_GUI()
        Try
            ' Applies the shared skin and the mod_GUI_MAIN control styles; this runs before any
            ' captions are set.
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            'Description label
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            'F options label        
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

            'red u gridu
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            'BUTTONS
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' The four navigation buttons are styled in both layouts, even though the PC layout
            ' hides them below.
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (compact ili obicna verzija) se krece u aplikaciji
            If mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = mod_CONSTANTS.Enum_PROGRAM_TYPE.PC Then
                '# OBICNA PC VERZIJA
                UltraButton_Izmjena.Visible = False
                UltraButton_Cancel.Visible = False
                lbl_F_options.Visible = True
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False
                ' In the PC layout the on-screen buttons are hidden, so the grid is docked to fill
                ' the form. Editing then relies on the keyboard handler and the F-options label.
                UltraGrid_Main.Dock = DockStyle.Fill
            Else
                '# COMPACT PC VERZIJA
                UltraButton_Izmjena.Visible = True
                ' The compact layout shows the edit, cancel and four navigation buttons and hides
                ' the F-options label. The grid's Dock is left as set in the designer.
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                lbl_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '##### NAVIGATION BUTTONS CLICK
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' One handler serves all four navigation buttons. The helper learns which button was
            ' pressed from its Name, so renaming a button changes what the helper receives.
            Dim IN_Ultra_Button As Infragistics.Win.Misc.UltraButton = sender
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, IN_Ultra_Button.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '##### BUTTON CANCEL CLICK
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Same effect as pressing Escape: the form closes with Cancel, but FormClosing still
            ' saves flagged edits.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233013" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '##### BUTTON IZMJENI CLICK
    Private Sub UltraButton_Izmjena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Izmjena.Click
        Try
            ' Same edit path as the Enter key in the KeyDown handler.
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                    'ako se promjenilo nesto onda refresh grid
                    Flag_Is_Changed = True
                    ' Commits the edited cell to the bound view, so the values read when the form
                    ' closes include this edit.
                    UltraGrid_Main.UpdateData()
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233014" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "ULTRA GRID MAIN"

    '##### ULTRA GRIDS MAIN - after row activate
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        ' Keeps the selection highlight on whichever row has just become active.
        Try
            'selectiraj aktivni red
            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233015" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '**************************************************************************
    '###### ULTRA GRID MAIN init layout
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' Hides every column and disables editing first, then sets up only the name, description
        ' and value columns. The ID and group columns get no further setup here.
        Try
            'sakrij sve kolone
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            'Hide the band header, show the column headers.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            'allow wrap text
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            'allow row sizing
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            'setting num of lines fror multiline
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            'setting bigger font
            UltraGrid_Main.DisplayLayout.Override.RowAppearance.FontData.SizeInPoints = 10

            'enable multiline text
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            ' Multiline cells, together with AutoFree row sizing capped at 6 lines, let long names
            ' and descriptions wrap and grow a row up to six lines tall.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            ' These column keys must match the table created by
            ' mod_settings_Get_Settings_DTable_Empty. A missing key throws, the exception is
            ' logged, and the rest of this layout setup is skipped.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            '******** Setup Each Column ****************
            'NAME
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", mod_LANGUAGE.str_GridHeader_NAZIV_POSTAVKE, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            'Description
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Description", mod_LANGUAGE.str_GridHeader_OPIS, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            'Value
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)

            'Font za NAME kolonu
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellAppearance.FontData.SizeInPoints = 11
            ' The name and value columns use 11 point bold and the description column 8 point
            ' bold, on top of the 10 point default for rows.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            'Font za DESCRIPTION kolonu
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellAppearance.FontData.SizeInPoints = 8
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            'Font za VALUE kolonu
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            'vertically center cell text
            UltraGrid_Main.DisplayLayout.Override.CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle

        Catch ex As Exception
            ' A failure stops the styling at that step, and the settings applied before it remain
            ' in effect.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("53233016" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
