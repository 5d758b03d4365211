''' <summary>
''' Radni prostor posrednika ePoslovanje: korisnički račun i lista eRačuna (računi za tvrtke) u
''' razdoblju s ID-om i posrednikom preko kojeg su poslani. Slanje kroz ePoslovanje ovaj program nema,
''' pa prostor služi za pregled.
''' </summary>
Public Class Frm_Eracun_Eposlovanje_MAIN

    ''' <summary>
    ''' The default period runs from 30 days before today through today, fixed when the form is
    ''' constructed. StartOption_RAZDOBLJE replaces both dates.
    ''' </summary>
    Private Var_Day_START As Date = Today.AddDays(-30)
    Private Var_Day_END As Date = Today
    ''' <summary>
    ''' Holds the result of the latest Refresh_LIST. The grid is bound to its ListaRacuna_DView, and
    ''' each reload replaces it with a new object.
    ''' </summary>
    Private Var_CurrentList As cls_preg_Racuni_FISK2

    Public Sub New()
        ' Controls are created, styled and given their texts in this order. A failure here is only
        ' logged.
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4450001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The list loads on Load, after construction, so the default period is already set. A
        ' database error here is only logged, and the grid stays empty.
        Try
            Refresh_LIST()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4450002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F2 and the Razdoblje button both open the period choice. Escape closes the form
            ' through DialogResult Cancel.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F2
                    StartOption_RAZDOBLJE()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("4450003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Me.Text = "EPOSLOVANJE"
        lbl_main.Text = "EPOSLOVANJE"
        lbl_description.Text = "eRačuni (računi za tvrtke) i njihov status kod posrednika."
        lbl_stat_korisnik.Text = "Korisnik / OIB:"
        lbl_stat_period.Text = "Razdoblje:"
        ' Shows the user name from the ePoslovanje settings with the company OIB. It is set once
        ' and not refreshed while the form is open.
        lbl_korisnik.Text = varConfig_EXT_SUSTAVI_E_POSLOVANJE.v_Korisnicko_Ime & " / " & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB
        lbl_F_options.Text = "F2 - Razdoblje    ESC - Izlaz"
        UltraButton_Razdoblje.Text = "Razdoblje"
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            For Each lbl As Label In New Label() {lbl_stat_korisnik, lbl_stat_period}
                SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In New Label() {lbl_korisnik, lbl_period}
                SET_GUI_FORMS_LABEL_MAIN(lbl)
            Next
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            ' On the PC program type the buttons are hidden, the F-key legend is shown and the
            ' grid fills the form. On other types it is the reverse.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {UltraButton_Razdoblje, UltraButton_Cancel, UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = Not IsPC
            Next
            lbl_F_options.Visible = IsPC
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_log_ErrorFileWrite("4450004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Razdoblje.Click, UltraButton_Cancel.Click
        Try
            ' Buttons are matched by Name, so a renamed button falls through every case.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Razdoblje"
                    StartOption_RAZDOBLJE()
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("4450005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("4450006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on whichever row becomes active.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("4450007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Seven columns are shown in positions 0 to 6, including rz_fis2_posrednik. The keys
            ' must match the columns of ListaRacuna_DView.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_broj_full", "Račun", "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_vrijeme", "Vrijeme", "dd.MM.yyyy HH:mm", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_ime", "Tvrtka", "", 150, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_iznos", "Iznos", "####,##0.00", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis2_id", "ID eRačuna", "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis2_posrednik", "Posrednik", "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis2_status_bpos", "Status", "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 6)
        Catch ex As Exception
            mod_log_ErrorFileWrite("4450008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Svi eRačuni (računi za tvrtke) u razdoblju.
    ''' </summary>
    Public Sub Refresh_LIST()
        ' Refresh_LIST has no Try, so its exceptions reach the caller: Form_Load only logs them,
        ' and StartOption_RAZDOBLJE also shows them. The label is set before the query, so it
        ' shows the new period even if the load fails.
        lbl_period.Text = Var_Day_START.ToString("dd.MM.yyyy") & " - " & Var_Day_END.ToString("dd.MM.yyyy")
        Dim qList As New cls_preg_Racuni_FISK2
        ' The start moves to 00:00:00 and the end to 23:59:59 of their days, so both end days are
        ' covered whole. Choosing the same day twice covers that one day from midnight to
        ' 23:59:59.
        qList.Query_Day_START = New DateTime(Var_Day_START.Year, Var_Day_START.Month, Var_Day_START.Day, 0, 0, 0)
        qList.Query_Day_END = New DateTime(Var_Day_END.Year, Var_Day_END.Month, Var_Day_END.Day, 23, 59, 59)
        ' Query_STATUS stays 0 on every load. The period is the only filter this form changes.
        qList.Query_STATUS = 0
        Var_CurrentList = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_FISK_2(qList)
        UltraGrid_Main.DataSource = Var_CurrentList.ListaRacuna_DView
        ' The grid caption shows the row count of the loaded view, for example "Broj eRačuna: 12"
        ' for twelve rows.
        UltraGrid_Main.Text = "Broj eRačuna: " & Var_CurrentList.ListaRacuna_DView.Count
    End Sub

    Public Sub StartOption_RAZDOBLJE()
        Try
            ' The period dialog is a shared instance. Any result other than OK leaves the current
            ' period and list unchanged.
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult <> Windows.Forms.DialogResult.OK Then Return
            Var_Day_START = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Var_Day_END = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
            Refresh_LIST()
        Catch ex As Exception
            Dim frm_Err As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Err.ShowDialog()
            mod_log_ErrorFileWrite("4450009" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
