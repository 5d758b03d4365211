''' <summary>
''' Naknadna dostava nepotpisanih racuna (racuni bez JIR-a) poreznoj upravi: lista nepotpisanih racuna
''' razdoblja, F9 dostavlja sve (frm_Pub_WAIT_FISKALIZACIJA_RACUNI, RACUN_LISTA: svaki racun se salje s
''' oznakom naknadne dostave, JIR se zapisuje u bazu), zatim se lista ponovo ucitava.
''' </summary>
Public Class frm_Manag_RACUN_Dostava_Nepotpisanih

    ''' <summary>
    ''' Holds the list last passed to SetData; StartOption_DOSTAVA reads its table and its period
    ''' from it, so SetData must run before delivery can be started.
    ''' </summary>
    Private CurObj As cls_preg_Racuni_FISK_NEPOTPISANI_List

    Public Sub New()
        Try
            InitializeComponent()
            ' The shared layout is applied first, so the form title, labels, button text and key
            ' hints set after it are the ones that stay.
            mod_manag_racun_SET_GUI(Me, UltraGrid_Main, lbl_main, lbl_description, lbl_Stat_1, lbl_TOTAL, {lab_F_options_1, lab_F_options_2}, Panel_Buttons_UpDown, Panel_Bottom_Buttons)
            Me.Text = str_UC_Admin_tool_man_FISK_DOSTAVA_NEPOTPISANIH_RACUNA
            lbl_main.Text = str_UC_Admin_tool_man_FISK_DOSTAVA_NEPOTPISANIH_RACUNA.ToUpper
            lbl_Stat_1.Text = str_PT_UKUPNO
            UltraButton_Detalji.Text = str_Btn_DETALJI_RACUNA
            lab_F_options_1.Text = "F9 - Dostava nepotpisanih računa"
            lab_F_options_2.Text = "ENTER - Detalji računa    ESC - Izlaz"
        Catch ex As Exception
            ' Each method of this form logs its own 4703 code ahead of the exception text; keep
            ' the codes unique when adding handlers.
            mod_log_ErrorFileWrite("47030000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Manag_RACUN_Dostava_Nepotpisanih_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F9 and Enter are marked handled so the key goes no further once acted on; Escape only
        ' sets DialogResult, which closes the form when it is shown modally.
        Select Case e.KeyCode
            Case Keys.F9
                e.Handled = True
                StartOption_DOSTAVA()
            Case Keys.Enter
                e.Handled = True
                mod_manag_racun_DETALJI(UltraGrid_Main)
            Case Keys.Escape
                Me.DialogResult = DialogResult.Cancel
        End Select
    End Sub

    Public Sub SetData(ByVal inObj As cls_preg_Racuni_FISK_NEPOTPISANI_List)
        Try
            CurObj = inObj
            ' The table's DefaultView is reused and sorted ascending by rz_vrijeme, so the oldest
            ' row is at the top of the grid.
            CurObj.ListaRacuna_DView = CurObj.ListaRacuna_DTable.DefaultView
            CurObj.ListaRacuna_DView.Sort = "rz_vrijeme"
            UltraGrid_Main.DataSource = CurObj.ListaRacuna_DView
            ' Separators follow the current culture; with a comma group separator and point
            ' decimal, 1234.5 shows as 1,234.50 and 0 as 0.00.
            lbl_TOTAL.Text = CurObj.TOT_Total.ToString("####,##0.00")
            lbl_description.Text = frmPregledi_GridCaption & ": " & CStr(CurObj.ListaRacuna_DView.Count)
            ' Selecting the first row after every bind means a row is active as soon as the list
            ' loads or reloads.
            mod_ultra_grid_SelectRow_First(UltraGrid_Main)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47030001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Dostavlja sve racune liste. Nakon dostave lista se ucitava za isto razdoblje, pa u njoj ostaju samo
    ''' racuni koji jos nemaju JIR.
    ''' </summary>
    Public Sub StartOption_DOSTAVA()
        Try
            ' An empty table ends here with a timed info message, before the permission check and
            ' before any delivery is attempted.
            If CurObj.ListaRacuna_DTable.Rows.Count = 0 Then
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER("Nema nepotpisanih računa.", Enum_MessageBox.MSG_INFO)
                frm_MSG.ShowDialog()
                Exit Sub
            End If
            ' When this check returns False, nothing is sent and the list is not reloaded.
            If mod_manag_racun_FISKALIZACIJA_DOZVOLJENA() = False Then Exit Sub

            ' The whole list object goes to the delivery call, and the success message appears
            ' only when the call returns True.
            If mod_manag_racun_FISKALIZACIJA_DOSTAVA(CurObj, Enum_WebService_Info.RACUN_LISTA) Then
                Dim frm_OK As New frm_Pub_MESSAGEBOX("Nepotpisani računi su dostavljeni.", Enum_MessageBox.MSG_INFO)
                frm_OK.ShowDialog()
            End If

            ' The reload runs whether or not the call returned True; it uses the period kept on
            ' the old list and replaces CurObj through SetData.
            SetData(var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI(CurObj.Selected_Day_START, CurObj.Selected_Day_END))
        Catch ex As Exception
            ' Errors from the delivery or the reload are shown through the database message helper
            ' and then logged.
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()
            mod_log_ErrorFileWrite("47030002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is hidden and made read-only first, so only the eight set below appear,
            ' placed by their last argument from 0 to 7.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_broj_full", str_GridHeader_BROJ, "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_vrijeme", str_GridHeader_VRIJEME, "dd.MM.yyyy HH:mm", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_name", str_GridHeader_PLACANJE, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_iznos", str_GridHeader_IZNOS, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_zastitni_kod", str_GridHeader_ZASTITNI_KOD, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_paragon_broj", str_GridHeader_PARAGON_BROJ, "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_np", str_GridHeader_NP, "", 40, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 7)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47030003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the active row highlighted as selected; any error here is ignored, so row
            ' activation carries on.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        ' This panel passes True and the bottom panel passes False, so the same helper lays out
        ' both button groups.
        mod_manag_racun_RESIZE_BUTTONS(Panel_Buttons_UpDown, {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}, True)
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        mod_manag_racun_RESIZE_BUTTONS(Panel_Bottom_Buttons, {UltraButton_Detalji, UltraButton_Dostava, UltraButton_Cancel}, False)
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        ' Only the button's Name reaches the helper, so the four navigation buttons must keep
        ' their designer names.
        mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Detalji.Click, UltraButton_Dostava.Click, UltraButton_Cancel.Click
        ' Dispatch is by the Name string: if a button is renamed in the designer, its click
        ' matches no case and does nothing, without an error.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "UltraButton_Detalji" : mod_manag_racun_DETALJI(UltraGrid_Main)
            Case "UltraButton_Dostava" : StartOption_DOSTAVA()
            Case "UltraButton_Cancel" : Me.DialogResult = DialogResult.Cancel
        End Select
    End Sub

End Class
