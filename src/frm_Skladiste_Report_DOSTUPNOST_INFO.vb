''' <summary>
''' Dostupnost artikala trenutnog računa na skladištu: tražena količina s računa (zbrojena po
''' artiklu) i stanje skladišta. Artikal je nedostupan kad je tražena količina veća od nule i veća
''' od stanja; takvi retci su označeni bojom greške.
''' </summary>
Public Class frm_Skladiste_Report_DOSTUPNOST_INFO
    Public CurObj As cls_sklad_REPORT_Dostupnost_Info

    ' broj decimala u prikazu količina
    Private var_BrojDecimala As Integer = 2

    Public Sub New(ByVal in_BrojDecimala As Integer)
        Try
            InitializeComponent()
            ' The value must be in place before SetData binds the grid, because the grid's
            ' InitializeLayout handler builds the quantity column format from it when the data
            ' source is set.
            var_BrojDecimala = in_BrojDecimala
            Call Display_GUI()
            Call SetAllStaticStrings()

            ' The toolbar setting decides whether the window keeps a fixed single border or has
            ' none, the same rule the item card form uses.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            ' Errors are logged with a fixed code and not rethrown, so the form is still created
            ' even if setup failed partway.
            Call mod_log_ErrorFileWrite("40674200" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Escape does the same as the Cancel button: setting DialogResult closes the form when it was
    ''' shown with ShowDialog.
    ''' </summary>
    Private Sub frm_Skladiste_Report_DOSTUPNOST_INFO_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674201" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_frmUserTools_Option_Skladiste_Dostupnost
            Me.lbl_main.Text = str_frmUserTools_Option_Skladiste_Dostupnost.ToUpper
            Me.lbl_description.Text = "Stanje skladišta za artikle na računu. Nedostupni artikli su označeni crvenom bojom."
            Me.lbl_stat_1.Text = "Dostupni artikli:"
            Me.lbl_stat_2.Text = "Nedostupni artikli:"
            Me.lab_F_options.Text = "ESC - Izlaz"
            Me.UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674202" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The counters come from the report object as they are and are not recounted from the grid
    ''' rows. Row colouring has to run after DataSource is set, because the grid rows only exist
    ''' once the view is bound.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_REPORT_Dostupnost_Info)
        Try
            CurObj = InObj

            Me.lbl_nr.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & CStr(CurObj.Broj_Artikala)
            Me.lbl_dostupni.Text = CStr(CurObj.Broj_DostupniArtikli)
            Me.lbl_nedostupni.Text = CStr(CurObj.Broj_NedostupniArtikli)
            Me.UltraGrid_Main.DataSource = CurObj.Artikli_DTable_NEW.DefaultView

            ' isto pravilo kao u provjeri dostupnosti (frm_Pub_WAIT_BW_MAIN)
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In Me.UltraGrid_Main.Rows
                ' Both cells go through the conversion helper, so the comparison is done on Double
                ' values whatever the column type is.
                Dim kol_trazenja As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Cells("rs_kolicina").Value)
                Dim kol_stanje As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Cells("STANJE_SKLADISTA").Value)
                ' Example: requested 5 with stock 3 is shown in the error colour. Requested 2 with
                ' stock 2 is normal. Requested 0 with stock -2 is also normal, because the
                ' requested amount must be above zero.
                If kol_trazenja > kol_stanje And kol_trazenja > 0 Then
                    row.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Else
                    row.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
                End If
            Next
            ' Row 0 is selected after colouring, so the list opens on its first item.
            Call mod_ultra_grid_SelectRow(Me.UltraGrid_Main, 0)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674203" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)
            Call SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_nr)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_dostupni)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nedostupni)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' PC installations hide the up/down and bottom button panels and widen the grid over
            ' the freed area. All other types keep the buttons and hide the ESC hint.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Width = Me.Panel_Main.Width
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                Me.lab_F_options.Visible = True
            Else
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True
                Me.lab_F_options.Visible = False
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674204" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The grid raises this event when it is bound. Every column is hidden first, then only the
    ''' name, requested quantity and stock columns are shown, at positions 0, 1 and 2.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' The standard numeric format uses the stored decimal count. With 3 decimals this
            ' gives "N3", so 1.5 is shown as 1.500 with the culture's group separators.
            Dim KolFormat As String = "N" & CStr(var_BrojDecimala)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 400, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "rs_kolicina", str_GridHeader_KOLICINA, KolFormat, 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "STANJE_SKLADISTA", str_GridHeader_STANJE_NA_SKLADISTU_1 & " " & str_GridHeader_STANJE_NA_SKLADISTU_2, KolFormat, 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674205" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Marking the active row as selected keeps the highlight on the row reached through
            ' the navigation buttons or the keyboard.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674206" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' Four buttons share the panel height with three gaps between them. With a height of
            ' 400 and a gap of 4, each button is 97 high. The tops are 0, 101, 202 and 303, and
            ' the last button takes the remaining 97.
            Dim H_Button As Integer = CInt((Me.Panel_Buttons_UpDown.Height - 3 * var_RazmakIzmedjuBotuna) / 4)
            Me.UltraButton_page_up.SetBounds(Me.UltraButton_page_up.Left, 0, Me.UltraButton_page_up.Width, H_Button)
            Me.UltraButton_up.SetBounds(Me.UltraButton_up.Left, H_Button + var_RazmakIzmedjuBotuna, Me.UltraButton_up.Width, H_Button)
            Me.UltraButton_down.SetBounds(Me.UltraButton_down.Left, 2 * (H_Button + var_RazmakIzmedjuBotuna), Me.UltraButton_down.Width, H_Button)
            ' The last button's height is the rest of the panel, so a rounding difference from
            ' CInt never leaves an empty strip at the bottom.
            Me.UltraButton_page_down.SetBounds(Me.UltraButton_page_down.Left, 3 * (H_Button + var_RazmakIzmedjuBotuna), Me.UltraButton_page_down.Width, Me.Panel_Buttons_UpDown.Height - 3 * (H_Button + var_RazmakIzmedjuBotuna))
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674207" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            ' One handler serves all four navigation buttons. The sender's Name tells the helper
            ' which move to make, so renaming a button changes its behaviour.
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674208" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Setting DialogResult closes the form when it was shown with ShowDialog, the same as
            ' pressing Escape.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40674209" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
