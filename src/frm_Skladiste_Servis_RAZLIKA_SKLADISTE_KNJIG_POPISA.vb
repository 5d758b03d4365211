''' <summary>
''' Usporedba stanja skladišta (po MPC) i salda knjige popisa za svaki dan odabranog razdoblja.
''' Dani s razlikom su označeni bojom greške.
''' </summary>
Public Class frm_Skladiste_Servis_RAZLIKA_SKLADISTE_KNJIG_POPISA
    ''' <summary>
    ''' Holds the comparison result given to SetData. The grid binds to its ResultList_DView, while
    ''' the error count reads its ResultList_Dtable.
    ''' </summary>
    Public CurObj As cls_sklad_SERVIS_Razlika_Skladiste_KnjPopisa

    Public Sub New()
        ' If any step throws, the error is logged and the steps after it are skipped.
        Try
            InitializeComponent()
            Call Display_GUI()
            Call SetAllStaticStrings()

            ' If the toolbar option is on, the form keeps a fixed single border; otherwise it is
            ' borderless.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            ' This form logs under codes 40673200 to 40673210, each code unique to one method,
            ' followed by the exception text.
            Call mod_log_ErrorFileWrite("40673200" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_Servis_RAZLIKA_SKLADISTE_KNJIG_POPISA_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the modal form with Cancel; F10 and F11 open the shared calculator and
            ' calendar dialogs modally.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673201" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_UC_Admin_tool_sklad_ALATI_ANALIZA_KNJIGA_POPISA_SKLADISTE
            Me.lbl_main.Text = str_UC_Admin_tool_sklad_ALATI_ANALIZA_KNJIGA_POPISA_SKLADISTE.ToUpper
            ' This label stays fixed, while lbl_broj_gresaka beside it receives the count computed
            ' in SetData.
            Me.lbl_stat_1.Text = "Broj dana s razlikom:"
            Me.lab_F_options.Text = "F10 - Kalkulator    F11 - Kalendar    ESC - Izlaz"
            Me.UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673202" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal InObj As cls_sklad_SERVIS_Razlika_Skladiste_KnjPopisa)
        Try
            CurObj = InObj

            ' In a custom .NET date format the dots are literal characters, so the period always
            ' shows as dd.MM.yyyy, for example 01.03.2024 - 31.03.2024, whatever the current
            ' culture.
            Me.lbl_description.Text = str_RAZDOBLJE & " " & CurObj.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & CurObj.SelectedDay_End.ToString("dd.MM.yyyy")
            ' The item count comes from the DataView, but the error count below walks the
            ' underlying DataTable. If the view filters rows, the two numbers can refer to
            ' different sets of days.
            Me.lbl_nr.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & CStr(CurObj.ResultList_DView.Count)
            Me.UltraGrid_Main.DataSource = CurObj.ResultList_DView

            ' Dan je ispravan kad se stanje skladišta i saldo knjige popisa poklapaju (razlika 0).
            Dim BrojGresaka As Integer = 0
            ' Any Saldo_Razlika that is not exactly 0 counts as a day with a difference, so a
            ' residue of 0.004 counts the same as 500. An empty table gives 0.
            For Each row As DataRow In CurObj.ResultList_Dtable.Rows
                If mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("Saldo_Razlika")) <> 0 Then BrojGresaka += 1
            Next
            Me.lbl_broj_gresaka.Text = CStr(BrojGresaka)

            ' Colouring works on grid rows, so it must run after DataSource is assigned, because
            ' only then do the grid rows exist.
            Call RedisplayGridForeColor()
            Call mod_ultra_grid_SelectRow(Me.UltraGrid_Main, 0)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673203" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Recolours every top-level grid row from its Saldo_Razlika cell. It is public so it can be
    ''' called again after the grid data changes.
    ''' </summary>
    Public Sub RedisplayGridForeColor()
        Try
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In Me.UltraGrid_Main.Rows
                ' This uses the same exact non-zero test as the error count, so the red rows
                ' always match lbl_broj_gresaka when the view shows every row of the table.
                If mod_convert_data_DB_To_APP_Get_DOUBLE(row.Cells("Saldo_Razlika").Value) <> 0 Then
                    row.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Else
                    ' Rows without a difference get the skin's selected-row fore colour, which
                    ' also resets a row that was red before.
                    row.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
                End If
            Next
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673204" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)
            Call SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_nr)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_broj_gresaka)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' On PC the grid is only widened to Panel_Main's width; it is not docked, so its
                ' height and position stay as designed.
                Me.UltraGrid_Main.Width = Me.Panel_Main.Width
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                Me.lab_F_options.Visible = True
            Else
                ' Any other program type shows the touch navigation and bottom buttons and hides
                ' the F-key hint.
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True
                Me.lab_F_options.Visible = False
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673205" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden and read-only first, so only the five keys below are shown,
            ' in the order set by the last argument 0 to 4.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Nadnevak", str_GridHeader_NADNEVAK, "dd.MM.yyyy", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Saldo_Skladiste", str_GridHeader_FIN_STANJE_PO_MPC_1 & " " & str_GridHeader_FIN_STANJE_PO_MPC_2, "N2", 160, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Saldo_KnjigaPopisa", str_GridHeader_SALDO & " - " & str_Report_Title_KNJIGA_POPISA, "N2", 160, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            ' The N2 format rounds only the display. A difference of 0.004 shows as 0.00, yet the
            ' row is still coloured as an error and counted, because both tests use the raw value.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Saldo_Razlika", str_GridHeader_RAZLIKA, "N2", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Saldo_Opis", str_GridHeader_STATUS, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673206" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' The active row is also selected, so the highlight follows keyboard and button
            ' navigation.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673207" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' Four buttons share the height: CInt((height − 3 × spacing) / 4). For example, height
            ' 300 and spacing 4 give 288/4 = 72, so the buttons start at 0, 76, 152 and 228, and
            ' the last one is 72 high.
            Dim H_Button As Integer = CInt((Me.Panel_Buttons_UpDown.Height - 3 * var_RazmakIzmedjuBotuna) / 4)
            Me.UltraButton_page_up.SetBounds(Me.UltraButton_page_up.Left, 0, Me.UltraButton_page_up.Width, H_Button)
            Me.UltraButton_up.SetBounds(Me.UltraButton_up.Left, H_Button + var_RazmakIzmedjuBotuna, Me.UltraButton_up.Width, H_Button)
            Me.UltraButton_down.SetBounds(Me.UltraButton_down.Left, 2 * (H_Button + var_RazmakIzmedjuBotuna), Me.UltraButton_down.Width, H_Button)
            ' The last button takes whatever height remains, so rounding in CInt can make it a few
            ' pixels taller or shorter than the other three.
            Me.UltraButton_page_down.SetBounds(Me.UltraButton_page_down.Left, 3 * (H_Button + var_RazmakIzmedjuBotuna), Me.UltraButton_page_down.Width, Me.Panel_Buttons_UpDown.Height - 3 * (H_Button + var_RazmakIzmedjuBotuna))
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673208" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            ' The helper chooses the navigation direction from the clicked button's Name, so the
            ' four designer names must stay as they are.
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673209" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' This closes the modal form with Cancel, the same as Escape.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40673210" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
