''' <summary>
''' Osnovne postavke rada (cnfg\bpos_pod_rada_osnovno.bps). Pozivatelj nakon zatvaranja primjenjuje
''' okvir glavnog prozora i automatski polog (StartOption_SERVIS_PODESAVANJE_RADA_OSNOVNO).
''' </summary>
Public Class frm_Service_Pod_Rada_OSNOVNO

    ''' <summary>
    ''' Set by DisplayCurrentConfig to the object held in mod_CONFIGURATION.varConfig_RAD_OSNOVNO,
    ''' and replaced by the newly built object after each save whose file write did not throw.
    ''' </summary>
    Private CurrentObj As cls_settings_rad_osnovno
    ''' <summary>
    ''' This table is the only store for the values shown: FillSettingsValues writes one row per
    ''' setting and GetNewConfigParams reads each value back through the grid by row ID.
    ''' </summary>
    Private Settings_DTable As DataTable
    Private Settings_DView As DataView
    ''' <summary>
    ''' Becomes True after the first edit the row editor reports as accepted and is never reset, so
    ''' closing writes the file only if at least one edit was accepted.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    ''' <summary>
    ''' Styling and captions are applied first. The table is created empty here and gets rows only
    ''' when DisplayCurrentConfig is called, so that call must come after construction and before
    ''' the form is used. If an earlier step throws, the table stays Nothing and the later fill
    ''' fails and is logged.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            ' Each handler logs its own fixed code followed by the full exception text and does
            ' not rethrow.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Promjene potvrdene u redovima spremaju se kod zatvaranja, bez obzira na nacin izlaza.
    ''' </summary>
    Private Sub frm_Service_Pod_Rada_OSNOVNO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With no accepted edit the file is left untouched. A failing save is caught and
            ' logged inside SaveNewConfigParams, so it never stops the form from closing.
            If Flag_Is_Changed Then Call SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Rada_OSNOVNO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Setting DialogResult on a modally shown form closes it, which runs FormClosing, so
            ' accepted edits are still saved and Escape does not discard them.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter takes the same path as the Izmjena button, so keyboard and touch edits
                ' behave alike.
                StartOption_IZMJENA()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101002" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "DISPLAY"

    ''' <summary>
    ''' The texts here are fixed; only the edit button caption comes from mod_LANGUAGE.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "OSNOVNE POSTAVKE RADA"
            lbl_main.Text = "OSNOVNE POSTAVKE RADA"
            lbl_description.Text = "Osnovne postavke programa, fiskalizacije, pologa i skladišta. Promjene se spremaju pri izlasku iz prozora."
            lbl_F_options.Text = "ENTER - izmjena odabrane postavke        ESC - izlaz"
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puni tablicu postavki iz mod_CONFIGURATION.varConfig_RAD_OSNOVNO i veze je na grid.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            ' The grid is filled from this object only once; later edits stay in the table until
            ' SaveNewConfigParams builds a new object from them.
            CurrentObj = mod_CONFIGURATION.varConfig_RAD_OSNOVNO
            ' Every call appends a full set of rows, so calling this method twice leaves two rows
            ' for each ID.
            FillSettingsValues(CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            ' Setting DataSource raises the grid's InitializeLayout, which sets up the columns of
            ' this table.
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rows appear in the order they are added, not by ID. In this list type 4 marks yes/no values
    ''' converted by the BOOLEAN helper, type 3 decimal numbers converted by the DOUBLE helper, and
    ''' types 2 (integers) and 1 (text) are stored as they are. IDs follow the same grouping: 1 to
    ''' 33 are type 4, 203 to 215 type 2, 400 to 402 type 3 and 601 to 603 type 1.
    ''' </summary>
    Public Sub FillSettingsValues(ByVal inObj As cls_settings_rad_osnovno)
        Try
            'FORMAT Settings_DTable.rows.add(int_ID, int_TYPE, str_NAME, str_DESCRIPTION, str_VALUE)
            Settings_DTable.Rows.Add(1, 4, "Prozor s naslovnom trakom", "DA - glavni prozor ima okvir i naslovnu traku, NE - prozor bez okvira.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_BLUEPOS_TOOLBAR_ON_FORMS))
            Settings_DTable.Rows.Add(2, 4, "Višestruko pokretanje", "Dopušta pokretanje više primjeraka programa na istom računalu.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_BLUEPOS_MULTI_START))
            Settings_DTable.Rows.Add(3, 4, "Pozadinska slika", "Prikaz pozadinske slike na ekranu za prijavu.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_BLUEPOS_POZADINSKA_SLIKA))
            ' Integer settings pass the raw property value; the allowed values given in the
            ' description (1, 2 or 3) are not checked here.
            Settings_DTable.Rows.Add(204, 2, "Vrsta bar koda", "Vrsta bar koda (1, 2 ili 3).", inObj.varConfig_BLUEPOS_BARCODE_TYPE)
            ' The -23 to 23 range appears only in the description text; nothing in this form
            ' enforces it.
            Settings_DTable.Rows.Add(203, 2, "Dodatni sati nadnevka", "Broj sati (od -23 do 23) za koji se radni dan pomiče u odnosu na kalendarski dan.", inObj.varConfig_BLUEPOS_DODATNI_SATI_NADNEVKA)
            Settings_DTable.Rows.Add(601, 1, "Naredba za izlaz", "Tekst naredbe kojom se izlazi iz programa.", inObj.varConfig_BLUEPOS_NAREDBA_IZLAZ)
            Settings_DTable.Rows.Add(602, 1, "Zadana jedinica mjere", "Jedinica mjere koja se upisuje kod unosa novog artikla.", inObj.varConfig_BLUEPOS_JMJ_AUTO)
            Settings_DTable.Rows.Add(10, 4, "Fiskalizacija kod pokretanja i izlaza", "Slanje nefiskaliziranih računa kod pokretanja i izlaza iz programa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_FISKALIZACIJA_ON_START_EXIT))
            Settings_DTable.Rows.Add(11, 4, "Provjera PDV grupa", "Provjera PDV grupa artikala za fiskalizaciju.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_FISKALIZACIJA_PROVJERA_PDV_GRUPA))
            Settings_DTable.Rows.Add(12, 4, "Fiskalizacija samo transakcijskih računa", "Fiskaliziraju se samo računi plaćeni transakcijskim računom.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI))
            Settings_DTable.Rows.Add(20, 4, "Automatska prijava djelatnika", "Djelatnik ostaje prijavljen nakon izdavanja računa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_DJELATNIK_AUTOLOGIN))
            Settings_DTable.Rows.Add(21, 4, "Provjera OIB-a tvrtke", "Provjera ispravnosti OIB-a kod unosa tvrtke.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_TVRTKE_PROVJERA_OIB))
            Settings_DTable.Rows.Add(22, 4, "Informacija o pologu kod pokretanja", "Prikaz dnevnog pologa kod pokretanja programa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_POLOG_INFO_NA_POKRETANJU))
            ' Decimal values go out through the DOUBLE formatter here and come back through the
            ' DOUBLE getter with the same ID (400) in GetNewConfigParams.
            Settings_DTable.Rows.Add(400, 3, "Automatski dnevni polog", "Iznos pologa koji se automatski upisuje za radni dan. Prazno - automatski polog isključen.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_DOUBLE(inObj.varConfig_POLOG_AUTOMATSKI))
            Settings_DTable.Rows.Add(213, 2, "Provjera skladišta kod izdavanja računa", "Način provjere stanja skladišta kod izdavanja računa (0, 1 ili 2).", inObj.varConfig_SKLADISTE_PROVJERA_PRI_IZDAVANJU_RACUNA)
            Settings_DTable.Rows.Add(214, 2, "Naziv primke", "Naziv dokumenta primke (0 ili 1).", inObj.varConfig_SKLADISTE_PRIMKA_NAZIV)
            Settings_DTable.Rows.Add(215, 2, "Izračun marže na primci", "0 - marža prema nabavnoj VPC, ostalo - prema nabavnoj MPC.", inObj.varConfig_SKLADISTE_PRIMKA_MARZA_IZRACUN)
            Settings_DTable.Rows.Add(30, 4, "Izmjena sistemskog broja primke", "Dopušta izmjenu sistemskog broja primke.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_SKLADISTE_PRIMKA_SISTEMSKI_BROJ_IZMJENA))
            Settings_DTable.Rows.Add(31, 4, "Učitavanje zadnjih vrijednosti stavke primke", "Kod unosa stavke primke predlažu se zadnje unesene vrijednosti artikla.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_SKLADISTE_PRIMKA_UCITAVANJE_ZADNJIH_VRIJEDNOSTI_STAVKE))
            Settings_DTable.Rows.Add(32, 4, "Inventura uvijek sa svim artiklima", "Unos inventure uvijek nudi sve artikle.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_SKLADISTE_INVENTURA_UNOS_UVIJEK_SVI_ARTIKLI))
            Settings_DTable.Rows.Add(33, 4, "Zapisnik o promjeni cijena (ZPC)", "Kod promjene cijene artikla kreira se ZPC dokument.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_SKLADISTE_ZPC))
            Settings_DTable.Rows.Add(401, 3, "Prag greške neusklađenih artikala", "Razlika ispod koje se artikal ne smatra neusklađenim.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_DOUBLE(inObj.varConfig_SKLADISTE_NEUSKLADENI_ARTIKLI_PRAG_GRESKE))
            Settings_DTable.Rows.Add(402, 3, "Prag greške kartice artikla", "Razlika ispod koje se saldo kartice artikla smatra ispravnim.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_DOUBLE(inObj.varConfig_SKLADISTE_KARTICA_ARTIKLA_PRAG_GRESKE))
            ' If any Add throws, the remaining rows are skipped and the rows already added stay in
            ' the table and in the grid.
            Settings_DTable.Rows.Add(603, 1, "Naziv izdatnice", "Naziv izdatnice na ispisu. Prazno - zadani naziv.", inObj.varConfig_SKLADISTE_IZDATNICA_NAZIV)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101005" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "CONFIG"

    ''' <summary>
    ''' Novi objekt iz vrijednosti grida, svaka po ID-u svog reda.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_rad_osnovno
        ' Created before the Try so that the Catch can still return it.
        Dim OUT_Obj As New cls_settings_rad_osnovno
        Try
            ' Each read looks its row up by ID, so the order of rows in the grid does not decide
            ' which value goes into which field.
            OUT_Obj.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 1)
            OUT_Obj.varConfig_BLUEPOS_MULTI_START = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 2)
            OUT_Obj.varConfig_BLUEPOS_POZADINSKA_SLIKA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 3)
            ' IDs 204 and 203 are read in the order they were added, not in numeric order; only
            ' the pairing of each ID with its field matters.
            OUT_Obj.varConfig_BLUEPOS_BARCODE_TYPE = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 204)
            OUT_Obj.varConfig_BLUEPOS_DODATNI_SATI_NADNEVKA = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 203)
            OUT_Obj.varConfig_BLUEPOS_NAREDBA_IZLAZ = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 601)
            OUT_Obj.varConfig_BLUEPOS_JMJ_AUTO = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 602)
            OUT_Obj.varConfig_FISKALIZACIJA_ON_START_EXIT = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 10)
            OUT_Obj.varConfig_FISKALIZACIJA_PROVJERA_PDV_GRUPA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 11)
            OUT_Obj.varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 12)
            OUT_Obj.varConfig_DJELATNIK_AUTOLOGIN = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 20)
            OUT_Obj.varConfig_TVRTKE_PROVJERA_OIB = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 21)
            OUT_Obj.varConfig_POLOG_INFO_NA_POKRETANJU = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 22)
            OUT_Obj.varConfig_POLOG_AUTOMATSKI = mod_SETTINGS.mod_settings_Get_GridValue_DOUBLE_By_ID(UltraGrid_Main, 400)
            OUT_Obj.varConfig_SKLADISTE_PROVJERA_PRI_IZDAVANJU_RACUNA = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 213)
            OUT_Obj.varConfig_SKLADISTE_PRIMKA_NAZIV = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 214)
            OUT_Obj.varConfig_SKLADISTE_PRIMKA_MARZA_IZRACUN = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 215)
            OUT_Obj.varConfig_SKLADISTE_PRIMKA_SISTEMSKI_BROJ_IZMJENA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 30)
            OUT_Obj.varConfig_SKLADISTE_PRIMKA_UCITAVANJE_ZADNJIH_VRIJEDNOSTI_STAVKE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 31)
            OUT_Obj.varConfig_SKLADISTE_INVENTURA_UNOS_UVIJEK_SVI_ARTIKLI = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 32)
            OUT_Obj.varConfig_SKLADISTE_ZPC = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 33)
            OUT_Obj.varConfig_SKLADISTE_NEUSKLADENI_ARTIKLI_PRAG_GRESKE = mod_SETTINGS.mod_settings_Get_GridValue_DOUBLE_By_ID(UltraGrid_Main, 401)
            OUT_Obj.varConfig_SKLADISTE_KARTICA_ARTIKLA_PRAG_GRESKE = mod_SETTINGS.mod_settings_Get_GridValue_DOUBLE_By_ID(UltraGrid_Main, 402)
            OUT_Obj.varConfig_SKLADISTE_IZDATNICA_NAZIV = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 603)
            ' Any field of the class not assigned above keeps the value a new object starts with,
            ' not the value from the current configuration.
            Return OUT_Obj
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101006" & vbCrLf & ex.ToString)
            ' After a failure the partly filled object is returned, and SaveNewConfigParams stores
            ' it just as it would a complete one.
            Return OUT_Obj
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            ' A new object is built rather than the global one being edited in place.
            Dim NewCfg As cls_settings_rad_osnovno = GetNewConfigParams()
            ' The in-memory configuration is replaced before the file is written. If the write
            ' fails, the running program already uses the new values while the file keeps the old
            ' ones.
            mod_CONFIGURATION.varConfig_RAD_OSNOVNO = NewCfg
            ' The path is the application directory joined to the configured file name with a
            ' single backslash. The object written is the global one assigned just above.
            mod_FILESYSTEM.modFile_SaveObject_Serialized(mod_CONFIGURATION.varConfig_RAD_OSNOVNO, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_Rad_Osnovno)
            ' Reached only when the write did not throw.
            CurrentObj = NewCfg
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101007" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Applies the skin's form colour and the shared label, grid and button styles. The constructor
    ''' calls it before the captions are set.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Any program type other than PC counts as touch. For touch the six buttons are shown
            ' and the keyboard hint is hidden; for PC the buttons are hidden and the hint is
            ' shown.
            UltraButton_Izmjena.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options.Visible = Not IsTouch
            ' Docking changes only for PC, where the grid fills the form; the touch layout keeps
            ' the designer placement around the buttons.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' All four navigation buttons share this handler.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            Dim IN_Ultra_Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The button's Name is passed on, so renaming one of these buttons changes what the
            ' grid helper receives.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, IN_Ultra_Button.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Izmjena.Click
        Try
            ' Dispatch is by the control's Name string; a renamed button matches no Case, and its
            ' click does nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uredivanje aktivnog reda (Enter ili gumb Izmjena); urednik bira mod_SETTINGS prema Settings_Type.
    ''' </summary>
    Public Sub StartOption_IZMJENA()
        Try
            ' With no active row (an empty grid, or no row activated yet) the key or button does
            ' nothing.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Only an edit the editor reports as accepted marks the form as changed; a cancelled
            ' edit leaves the flag as it was.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                ' UpdateData commits the grid's pending cell changes to the bound table, so that
                ' GetNewConfigParams reads the edited value.
                UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101011" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "ULTRA GRID MAIN"

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on the row that keyboard or button navigation has just
            ' activated.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden first. The three SetAppereanceOfColumn calls below then set
            ' up only the name, description and value columns, so nothing here prepares the ID and
            ' type columns for display.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' Rows grow with their wrapped text up to 6 lines, so long descriptions in the smaller
            ' 8-point font fit in the 190-wide column.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", mod_LANGUAGE.str_GridHeader_NAZIV_POSTAVKE, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Description", mod_LANGUAGE.str_GridHeader_OPIS, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellAppearance.FontData.SizeInPoints = 8
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Override.CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71101013" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
