''' <summary>
''' Unos paragon brojeva: lista racuna razdoblja, F9 upisuje broj paragon racuna (broj racuna iz paragon
''' bloka / oznaka bloka) na racun aktivnog retka i sprema ga s ostalim fiskalnim podacima racuna
''' (Djelatnik_Update_RACUN_FISKAL). Prazan unos brise broj. Broj paragona se salje pri naknadnoj dostavi.
''' </summary>
Public Class frm_Manag_RACUN_Paragon_Broj

    ''' <summary>
    ''' Set by SetData and replaced on every reload. StartOption_PARAGON_BROJ reads its start and
    ''' end days to reload the list, so SetData must run before a paragon number is entered.
    ''' </summary>
    Private CurObj As cls_preg_Racuni_PERIOD

    Public Sub New()
        Try
            InitializeComponent()
            mod_manag_racun_SET_GUI(Me, UltraGrid_Main, lbl_main, lbl_description, lbl_Stat_1, lbl_TOTAL, {lab_F_options_1, lab_F_options_2}, Panel_Buttons_UpDown, Panel_Bottom_Buttons)
            Me.Text = str_UC_Admin_tool_man_FISK_UNOS_PARAGON_BROJEVA
            lbl_main.Text = str_UC_Admin_tool_man_FISK_UNOS_PARAGON_BROJEVA.ToUpper
            lbl_Stat_1.Text = str_PT_UKUPNO
            UltraButton_Pretraga.Text = str_Btn_PRETRAGA
            UltraButton_Detalji.Text = str_Btn_DETALJI_RACUNA
            UltraButton_Paragon.Text = str_GridHeader_PARAGON_BROJ
            lab_F_options_1.Text = "F1 - Pretraga    F9 - Broj paragona"
            lab_F_options_2.Text = "ENTER - Detalji računa    ESC - Izlaz"
        Catch ex As Exception
            ' Any exception while building the form is only written to the error log under this
            ' code. The form is still created and no message is shown.
            mod_log_ErrorFileWrite("47070000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Manag_RACUN_Paragon_Broj_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                mod_manag_racun_PRETRAGA(UltraGrid_Main)
            Case Keys.F9
                ' The key is marked as handled so it is not processed any further after this
                ' handler. Enter is treated the same way below.
                e.Handled = True
                StartOption_PARAGON_BROJ()
            Case Keys.Enter
                e.Handled = True
                mod_manag_racun_DETALJI(UltraGrid_Main)
            Case Keys.Escape
                ' On a form shown with ShowDialog, setting DialogResult closes it, and the caller
                ' receives Cancel.
                Me.DialogResult = DialogResult.Cancel
        End Select
    End Sub

    ''' <summary>
    ''' Binds the table's DefaultView to the grid, sorted ascending by rz_vrijeme, and stores that
    ''' view back into CurObj. The total is formatted with "####,##0.00", so 98765 shows as
    ''' 98,765.00 with the current culture's separators. The description shows the period as
    ''' dd.MM.yyyy and the number of rows in the view. It is called again after each save with a
    ''' freshly loaded object.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_preg_Racuni_PERIOD)
        Try
            CurObj = inObj
            CurObj.ListaRacuna_DView = CurObj.ListaRacuna_DTable.DefaultView
            CurObj.ListaRacuna_DView.Sort = "rz_vrijeme"
            UltraGrid_Main.DataSource = CurObj.ListaRacuna_DView
            lbl_TOTAL.Text = CurObj.TOT_Total_RACUNI.ToString("####,##0.00")
            lbl_description.Text = str_ZA_PERIOD & " " & CurObj.Selected_Day_START.ToString("dd.MM.yyyy") & " - " & CurObj.Selected_Day_END.ToString("dd.MM.yyyy") &
                                   "    " & frmPregledi_GridCaption & ": " & CStr(CurObj.ListaRacuna_DView.Count)
            mod_ultra_grid_SelectRow_First(UltraGrid_Main)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47070001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the invoice of the active grid row and returns silently when there is none. It prompts
    ''' with the current paragon number as the starting text and 50 as the length argument. On
    ''' confirmation it stores the trimmed text, updates the database, writes an activity entry,
    ''' then reloads the whole period and reactivates the same invoice.
    ''' </summary>
    Public Sub StartOption_PARAGON_BROJ()
        Try
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub

            Dim tmp_Paragon As String = mod_Input_INSERT_TEXT(RacunObj.Fisk_fis_paragon_broj, 50, "Unesite broj paragon računa (broj računa/oznaka bloka) za račun " & RacunObj.Racun_Full_Nr & ".")
            ' Cancel is recognised by comparing the returned text with str_SYS_KEYBOARD_CANCELED.
            ' In that case nothing is changed, saved or logged.
            If tmp_Paragon = str_SYS_KEYBOARD_CANCELED Then Exit Sub
            ' Surrounding spaces are removed, so " 12/A " is stored as "12/A", and input made only
            ' of spaces is stored as an empty string.
            RacunObj.Fisk_fis_paragon_broj = tmp_Paragon.Trim

            var_DatabaseObject.DBase_Djelatnik_Update_RACUN_FISKAL(RacunObj)
            ' The activity entry is the invoice number, four spaces, then the new paragon number.
            mod_activity_INSERT_ACTIVITY(str_UC_Admin_tool_man_FISK_UNOS_PARAGON_BROJEVA, RacunObj.Racun_Full_Nr & "    " & RacunObj.Fisk_fis_paragon_broj)

            ' The list is reloaded from the database for the same dates instead of editing the row
            ' in place, so the grid shows what was actually stored. SetData moves the selection to
            ' the first row, which is why the next line is needed.
            SetData(var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_PERIOD(CurObj.Selected_Day_START, CurObj.Selected_Day_END))
            ' Finds the edited invoice again by its primary key column rz_id_pk, so the user stays
            ' on the same row after the reload.
            mod_ultra_grid_SelectRow(UltraGrid_Main, "rz_id_pk", RacunObj.Racun_ID)
        Catch ex As Exception
            ' The update runs before the activity log and the reload. An exception in those later
            ' steps still leaves the new number saved, even though an error message is shown.
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()
            mod_log_ErrorFileWrite("47070002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every column is first hidden and made read-only. Only the eight named columns are then
    ''' shown, each with its header, format, width, alignments and position 0 to 7. Any other column
    ''' in the source stays hidden.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_broj_full", str_GridHeader_BROJ, "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' The custom format shows the date with a 24-hour time, for example 05.03.2024 17:40.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_vrijeme", str_GridHeader_VRIJEME, "dd.MM.yyyy HH:mm", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_name", str_GridHeader_PLACANJE, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            ' "N2" shows two decimals with group separators, for example 1234.5 as 1,234.50.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_iznos", str_GridHeader_IZNOS, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_jir", str_GridHeader_JIR_RACUNA, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_paragon_broj", str_GridHeader_PARAGON_BROJ, "", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_naknadna_dostava_str", str_GridHeader_NAKN_DOSTAVA, "", 50, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 7)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47070003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' When ActiveRow is Nothing this line throws, and the empty Catch ignores it.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        mod_manag_racun_RESIZE_BUTTONS(Panel_Buttons_UpDown, {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}, True)
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        mod_manag_racun_RESIZE_BUTTONS(Panel_Bottom_Buttons, {UltraButton_Pretraga, UltraButton_Detalji, UltraButton_Paragon, UltraButton_Cancel}, False)
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        ' The helper receives the clicked button's Name, so the direction it takes depends on the
        ' control names.
        mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Pretraga.Click, UltraButton_Detalji.Click, UltraButton_Paragon.Click, UltraButton_Cancel.Click
        ' Buttons are matched by control Name and run the same actions as F1, Enter, F9 and ESC.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "UltraButton_Pretraga" : mod_manag_racun_PRETRAGA(UltraGrid_Main)
            Case "UltraButton_Detalji" : mod_manag_racun_DETALJI(UltraGrid_Main)
            Case "UltraButton_Paragon" : StartOption_PARAGON_BROJ()
            Case "UltraButton_Cancel" : Me.DialogResult = DialogResult.Cancel
        End Select
    End Sub

End Class
