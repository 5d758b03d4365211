''' <summary>
''' Shows a list of documents from a cls_sklad_PRIMKA_List object in an UltraGrid, with totals, the
''' query period and an optional supplier filter in labels around it. A caller builds the form,
''' calls SetData to bind the object's PrimkeDView, and then shows it modally. Function keys and
''' touch buttons both lead to the same StartOption_* handlers. These handlers switch between two
''' column layouts, re-sort the shared view, search by number, open a document read-only, print or
''' export the whole list, or hand a document back for editing by closing with DialogResult.Retry.
''' Display_GUI chooses, from the program type, whether the touch buttons or the F-key hint labels
''' are visible. Each handler catches its own exceptions and logs them under a numeric code, so a
''' failure leaves the form open rather than closing it.
''' </summary>
Public Class frm_Skladiste_PRIMKA_List

    ' ***********************************************   PUBLIC VARIJABLE   ***********************************************'
    Public CurObj_lista_primka As cls_sklad_PRIMKA_List
    ''' <summary>
    ''' Sort choice from 1 to 6, matching the SortIndex values in GetOrderDatatable_PRIMKE; SetData
    ''' resets it to 1 and StartOption_PRIMKE_REDOSLIJED sets it from the dialog, and
    ''' Apply_SortByCurrentIndex reads it.
    ''' </summary>
    Public var_CurrentSortByIndex As Integer
    ''' <summary>
    ''' Tells StartOption_PRIKAZ which column layout to apply next: 1 applies layout 1, and any
    ''' other value applies layout 2. InitializeLayout sets it to 1 when the grid is bound.
    ''' </summary>
    Private var_ListView_Index As Integer = 0

    ''' <summary>
    ''' Styling runs before the border style is chosen, and any exception is only logged, so a
    ''' failure here still returns a form that may be only partly styled.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Try
            InitializeComponent()
            Display_GUI()
            If (varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True) Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("977000" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Captions are filled on Load rather than in the constructor, so they are set once the form is
    ''' about to be shown; a failure leaves the designer texts in place.
    ''' </summary>
    Private Sub frm_Skladiste_Lista_Primke_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("977001" + vbNewLine + ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Keyboard map for the same options as the touch buttons: F1 layout, F2 sort order, F4 search
    ''' by number, F6 edit, F7 print menu, Enter read-only view. Escape sets DialogResult to Cancel,
    ''' which closes the form when it was opened with ShowDialog.
    ''' </summary>
    Private Sub frm_Skladiste_Lista_Primke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            If e.KeyCode = Keys.F2 Then
                Me.StartOption_PRIMKE_REDOSLIJED()

            ElseIf e.KeyCode = Keys.F1 Then
                Me.StartOption_PRIKAZ()

            ElseIf e.KeyCode = Keys.F4 Then
                Me.StartOption_PRIMKE_PRETRAGA_PO_BROJU()

            ElseIf e.KeyCode = Keys.F6 Then
                Me.StartOption_PRIMKE_ISPRAVAK()

            ElseIf e.KeyCode = Keys.F7 Then
                Me.StartOption_PRIMKE_TISAK()

            ElseIf e.KeyCode = Keys.Enter Then
                Me.StartOption_PRIMKE_PREGLED_PODATAKA()

            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("977003" + vbNewLine + ex.ToString)
        End Try

    End Sub

    '*************************************************************************************************************'
    '                                          PUBLIC PROCEDURES
    '*************************************************************************************************************'
    Public Sub SetAllStaticStrings()
        ' The window title always uses the plain list caption, while lbl_main switches between two
        ' captions depending on the configured document naming.
        Try

            Me.Text = frm_Sklad_List_PrimIzdat_Primka_MainLabel

            If (varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV = Enum_Form_Skladiste_PrimkaNaziv.PRIMKA) Then
                lbl_main.Text = frm_Sklad_List_PrimIzdat_Primka_MainLabel ' "LISTA PRIMKI"
            Else
                lbl_main.Text = frm_Sklad_List_PrimIzdat_PrimkaKalkulacija_MainLabel
            End If

            lab_F_options_1.Text = frm_Sklad_List_PrimIzdat_Primka_Foption_1
            lab_F_options_2.Text = frm_Sklad_List_PrimIzdat_Primka_Foption_2

            lbl_Stat1.Text = str_PT_OSNOVICA
            lbl_Stat2.Text = str_PT_PDV
            lbl_Stat3.Text = str_PT_UKUPNO
            lbl_Stat5.Text = str_PT_UKUPNO_STAVKI

            lbl_Stat6.Text = str_PT_UK_MARZA
            lbl_Stat7.Text = str_PT_UK_POV_NAK
            lbl_Stat8.Text = str_PT_VPC_ZADUZENJE
            lbl_Stat9.Text = str_PT_PDV_ZADUZENJE
            lbl_Stat10.Text = str_PT_MPC_ZADUZENJE

            UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_PretragaPoBroju.Text = str_Btn_PRETRAGA_PO_BROJU
            UltraButton_Ispravak.Text = str_Btn_IZMJENA
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_PregledPodataka.Text = str_Btn_DETALJNI_PRIKAZ

        Catch ex As Exception
            mod_log_ErrorFileWrite("977004" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Must run before any option handler, because they all read CurObj_lista_primka; a Nothing
    ''' argument fails at the first property access and the error is only logged. The labels are a
    ''' snapshot of the totals already stored in the object, and they are not recalculated here or
    ''' later.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_PRIMKA_List)

        Try
            'Save Object to form
            Me.CurObj_lista_primka = InObj

            'ONLY DISPLAY
            If (Me.CurObj_lista_primka.QueryObj.Is_All = False) Then
                ' When the query covers a range, the label reads the period prefix followed by
                ' both dates as dd.MM.yyyy joined by " - ". For an Is_All query it shows the
                ' all-documents text instead.
                Me.lbl_period.Text = str_RAZDOBLJE + " " + Me.CurObj_lista_primka.QueryObj.DateStart.ToString("dd.MM.yyyy") + " - " + Me.CurObj_lista_primka.QueryObj.DateEnd.ToString("dd.MM.yyyy")
            Else
                Me.lbl_period.Text = str_SVI_DOKUMENTI
            End If

            'Prikazi Dobavljaca ako je definiran
            If (InObj.QueryObj.Dobavljac_ID <> -1) Then
                ' A Dobavljac_ID of -1 means no supplier filter, and in that case the label is
                ' blanked rather than hidden.
                Me.lbl_dobavljac.Text = "Dobavljač: " + InObj.QueryObj.Dobavljac_Name
            Else
                Me.lbl_dobavljac.Text = ""
            End If

            ' The count is taken from the bound view, so it matches the number of grid rows at the
            ' time of binding.
            Me.lbl_nr.Text = frm_Sklad_List_PrimIzdat_Primka_NrOf_Static + " " + CStr(Me.CurObj_lista_primka.PrimkeDView.Count)

            ' The "####,##0.00" format gives two decimals and digit grouping using the current
            ' culture's separators; for example 1234567.5 shows as 1,234,567.50 under en-US.
            Me.lbl_OSNOVICA.Text = InObj.count_OSNOVICA.ToString("####,##0.00")
            Me.lbl_PDV.Text = InObj.count_PDV.ToString("####,##0.00")
            Me.lbl_TOTAL.Text = InObj.count_UKUPNO.ToString("####,##0.00")

            Me.lbl_count_stavke.Text = CurObj_lista_primka.count_STAVKE.ToString()

            Me.lbl_Count_Pov_Naknada.Text = InObj.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00")
            Me.lbl_count_zaduzenje_VPC.Text = InObj.Iznos_Zaduzenje_Netto.ToString("####,##0.00")
            Me.lbl_count_zaduzenje_PDV.Text = InObj.Iznos_Zaduzenje_PDV.ToString("####,##0.00")
            Me.lbl_count_zaduzenje_MPC.Text = InObj.Iznos_Zaduzenje_Total.ToString("####,##0.00")

            Me.lbl_Count_MARZA.Text = InObj.Iznos_Marza.ToString("####,##0.00")


            'NOTE: INIT GRID
            Me.UltraGrid_Main.DataSource = Me.CurObj_lista_primka.PrimkeDView

            'KORISNIK NJE ODABRAO, STAVI ZADNJI ODABRANI SORT
            Me.var_CurrentSortByIndex = 1
            ' Binding the grid to the view comes first so that the sort is applied to the same
            ' view the grid shows. The index is forced to 1 on every call, so each new data set
            ' starts sorted by pr_sys_broj, whatever was chosen before. The last row is activated
            ' afterwards, so it reflects that sort.
            Me.Apply_SortByCurrentIndex()

            ' Daj acitvni redak na zadnji
            mod_ultra_grid_SelectRow_Last(Me.UltraGrid_Main)

        Catch ex As Exception
            mod_log_ErrorFileWrite("977115" + vbNewLine + ex.ToString)
        End Try

    End Sub

    '*************************************************************************************************************'
    '                                          GUI PROCEDURES
    '*************************************************************************************************************'
    Private Sub Display_GUI()

        ' Applies the shared skin helpers to each label, button and the grid, then switches the
        ' control set by program type.
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_nr)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_SortByDescription)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_OSNOVICA)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_PDV)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_TOTAL)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count_stavke)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Count_MARZA)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Count_Pov_Naknada)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count_zaduzenje_VPC)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count_zaduzenje_PDV)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count_zaduzenje_MPC)

            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat5)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat6)

            SET_GUI_FORMS_LABEL_STATIC2(Me.lbl_Stat7)
            SET_GUI_FORMS_LABEL_STATIC2(Me.lbl_Stat8)
            SET_GUI_FORMS_LABEL_STATIC2(Me.lbl_Stat9)
            SET_GUI_FORMS_LABEL_STATIC2(Me.lbl_Stat10)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Prikaz)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PretragaPoBroju)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Ispravak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PregledPodataka)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' DETERMINE OTHER GUI OBJECTS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' POS EXTENDER SPECIFIC
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                ' For the PC program type the grid fills the form, the touch navigation and bottom
                ' button panels are hidden, and only the F-key hint labels remain as guidance. In
                ' the other case the buttons are shown and the hints hidden; Panel_Bottom_Buttons
                ' is not touched there and keeps its designer visibility.
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.Panel_Buttons_UpDown.Visible = False

                Me.Panel_Bottom_Buttons.Visible = False
                UltraButton_Prikaz.Visible = False
                Me.UltraButton_PretragaPoBroju.Visible = False
                UltraButton_Redoslijed.Visible = False
                UltraButton_Ispravak.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_PregledPodataka.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False


                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else
                UltraButton_Prikaz.Visible = True
                Me.UltraButton_PretragaPoBroju.Visible = True
                UltraButton_Redoslijed.Visible = True
                UltraButton_Ispravak.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_PregledPodataka.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True


                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("977006" + vbNewLine + ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Stacks the four navigation buttons vertically with var_RazmakIzmedjuBotuna between them,
    ''' then stretches the last one to the panel bottom. This takes up any rounding left over from
    ''' CInt, which rounds half to even.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            'DETERMINE BUTTON WIDTH AND OFFSET
            Dim CountButtons As Integer = 4
            Dim PanelH As Integer = Me.Panel_Buttons_UpDown.Height
            ' Worked example with a gap of 4 and PanelH 403: (403 - 12) / 4 = 97.75, rounded to
            ' 98. The tops are then 0, 102, 204 and 306, and the last button ends up 403 - 306 =
            ' 97 high.
            Dim ButtonH As Integer = CInt((PanelH - (CountButtons - 1) * var_RazmakIzmedjuBotuna) / CountButtons)

            Me.UltraButton_page_up.Height = ButtonH
            Me.UltraButton_up.Height = ButtonH
            Me.UltraButton_down.Height = ButtonH
            Me.UltraButton_page_down.Height = ButtonH

            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, ButtonH + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * ButtonH + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * ButtonH + 3 * var_RazmakIzmedjuBotuna)

            ' This correction can make the last button shorter as well as taller than the others,
            ' depending on which way CInt rounded.
            Me.UltraButton_page_down.Height = PanelH - Me.UltraButton_page_down.Location.Y

        Catch ex As Exception
            mod_log_ErrorFileWrite("977337" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Lays the seven bottom buttons out left to right with equal widths. The screen order is
    ''' Prikaz, Redoslijed, PretragaPoBroju, PregledPodataka, Ispravak, Tisak and Cancel, which is
    ''' not the order in which the widths are assigned below.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            'DETERMINE BUTTON WIDTH AND OFFSET
            Dim CountButtons As Integer = 7
            Dim PanelW As Integer = Me.Panel_Bottom_Buttons.Width
            ' Worked example with a gap of 4 and PanelW 700: (700 - 24) / 7 = 96.57, rounded to
            ' 97. The left edges are 0, 101, 202, 303, 404, 505 and 606, and Cancel is then set to
            ' 700 - 606 = 94 wide.
            Dim ButtonW As Integer = CInt((PanelW - (CountButtons - 1) * var_RazmakIzmedjuBotuna) / CountButtons)

            Me.UltraButton_Prikaz.Width = ButtonW
            Me.UltraButton_Redoslijed.Width = ButtonW
            Me.UltraButton_PretragaPoBroju.Width = ButtonW
            Me.UltraButton_Ispravak.Width = ButtonW
            Me.UltraButton_PregledPodataka.Width = ButtonW
            Me.UltraButton_Tisak.Width = ButtonW
            Me.UltraButton_Cancel.Width = ButtonW

            ' Only X is recomputed for each button; the designer Y is kept, so vertical placement
            ' comes from the designer alone.
            Me.UltraButton_Prikaz.Location = New Point(0, Me.UltraButton_Prikaz.Location.Y)
            Me.UltraButton_Redoslijed.Location = New Point(ButtonW + var_RazmakIzmedjuBotuna, Me.UltraButton_Redoslijed.Location.Y)
            Me.UltraButton_PretragaPoBroju.Location = New Point(2 * ButtonW + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_PretragaPoBroju.Location.Y)
            Me.UltraButton_PregledPodataka.Location = New Point(3 * ButtonW + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_PregledPodataka.Location.Y)

            Me.UltraButton_Ispravak.Location = New Point(4 * ButtonW + 4 * var_RazmakIzmedjuBotuna, Me.UltraButton_Ispravak.Location.Y)
            Me.UltraButton_Tisak.Location = New Point(5 * ButtonW + 5 * var_RazmakIzmedjuBotuna, Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point(6 * ButtonW + 6 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)
            ' Cancel absorbs the rounding so that the row ends exactly at the panel's right edge.
            Me.UltraButton_Cancel.Width = PanelW - Me.UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_log_ErrorFileWrite("977744" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps selection in step with activation, so the active row is also highlighted. Activation
    ''' by keyboard, the navigation buttons or the number search all end up here.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' If the grid has no active row at this point, the property access throws and the
            ' error is only logged.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("977008" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when the grid receives its data source, which happens in SetData. It hides every
    ''' column, then gives sixteen known columns their headers, formats, alignments and positions 0
    ''' to 15.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            'SET INVISABLE ALL COLUMNS
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            'SET STATIC UTLARGRID PARAMETERS
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            ' Column headers are shown with two lines each, because most header captions join two
            ' strings with vbNewLine.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            'SET GRID COLUMNS APPERANCE
            '1
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_sys_broj", str_GridHeader_RED_BROJ_1 + vbNewLine + str_GridHeader_RED_BROJ_2, "", 40, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            '2
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_broj", str_GridHeader_BROJ_PRIMKE_1 + vbNewLine + str_GridHeader_BROJ_PRIMKE_2, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            '3
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pcz_broj", str_GridHeader_ZPC_BROJ_1 + vbNewLine + str_GridHeader_ZPC_BROJ_2, "", 40, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            '4
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_datum_knjizenja", str_GridHeader_DATUM_KNJIZENJA_1 + vbNewLine + str_GridHeader_DATUM_KNJIZENJA_2, "dd.MM.yyyy HH:mm", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            '5
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_datum", str_GridHeader_DATUM_PRIMKE_1 + vbNewLine + str_GridHeader_DATUM_PRIMKE_2, "dd.MM.yyyy", 64, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            '6
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_name", str_GridHeader_NAZIV_DOBAVLJACA_1 + vbNewLine + str_GridHeader_NAZIV_DOBAVLJACA_2, "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)
            '7
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "count_stavke", str_GridHeader_BROJ_STAVKI_1 + vbNewLine + str_GridHeader_BROJ_STAVKI_2, "N0", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            '8
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_ukupno_marza", str_GridHeader_MARZA + vbNewLine + str_GridHeader_UKUPNO, "N2", 64, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            '9
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_zaduzenje_pov_naknada", str_GridHeader_POVR_NAK_1 + vbNewLine + str_GridHeader_POVR_NAK_2, "N2", 64, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            '10
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_zaduzenje_vpc", str_GridHeader_ZADUZENJE_VPC_1 + vbNewLine + str_GridHeader_ZADUZENJE_VPC_2, "N2", 64, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            '11
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_zaduzenje_pdv", str_GridHeader_ZADUZENJE_PDV_1 + vbNewLine + str_GridHeader_ZADUZENJE_PDV_2, "N2", 64, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)
            '12
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_zaduzenje_mpc", str_GridHeader_ZADUZENJE_MPC_1 + vbNewLine + str_GridHeader_ZADUZENJE_MPC_2, "N2", 64, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)

            '13
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_osnovica", str_GridHeader_OSNOVICA, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)
            '14
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_PDV", str_GridHeader_PDV, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)
            '15
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_ukupno", str_GridHeader_UKUPNO, "N2", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 14)
            '16
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_status", str_GridHeader_ST, "", 30, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 15)

            'DEFINE EVENT VARIABLES
            Me.var_ListView_Index = 1
            ' Resets the layout toggle to 1 and shows layout 1 straight away, so a freshly bound
            ' grid always opens in the first layout.
            Me.UltraGrid_Main_SETVIEW_PRIMKE_1()

        Catch ex As Exception
            mod_log_ErrorFileWrite("977009" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Layout 1 hides every column and then shows twelve of them, including pr_datum and
    ''' pr_ukupno_marza. The widths set below replace the widths given in InitializeLayout.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_PRIMKE_1()

        Try
            Dim i As Integer
            Dim c As Integer

            ' Hiding all columns first means that any column in the data source but not listed
            ' below stays out of view, including the key column pr_id_pk read by the edit and view
            ' handlers.
            c = Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            For i = 0 To c - 1
                Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next

            'ONLY SELECTED COLUMNS APPEAR ON GRID
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_sys_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pcz_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_datum_knjizenja").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("do_name").Hidden = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_datum").Hidden = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("count_stavke").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_ukupno_marza").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_osnovica").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_PDV").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_ukupno").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_status").Hidden = False

            'SET COLUMN WIDTH
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_sys_broj").Width = 40
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_broj").Width = 80
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pcz_broj").Width = 40
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_datum_knjizenja").Width = 110
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("do_name").Width = 150


            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_datum").Width = 80

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("count_stavke").Width = 40
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_ukupno_marza").Width = 80
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_osnovica").Width = 80
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_PDV").Width = 80
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_ukupno").Width = 80
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_status").Width = 20

        Catch ex As Exception
            mod_log_ErrorFileWrite("9776324" + vbNewLine + ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Layout 2 shows fourteen columns. Compared with layout 1 it drops pr_datum and
    ''' pr_ukupno_marza and adds the four pr_zaduzenje_* amount columns, with its own set of widths.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_PRIMKE_2()

        Try
            Dim i As Integer
            Dim c As Integer

            c = Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            For i = 0 To c - 1
                Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next

            'ONLY SELECTED COLUMNS APPEAR ON GRID
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_sys_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pcz_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_datum_knjizenja").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("do_name").Hidden = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("count_stavke").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_zaduzenje_pov_naknada").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_zaduzenje_vpc").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_zaduzenje_pdv").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_zaduzenje_mpc").Hidden = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_osnovica").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_PDV").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_ukupno").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_status").Hidden = False


            'SET COLUMN WIDTH
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_sys_broj").Width = 40
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_broj").Width = 90
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pcz_broj").Width = 50
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_datum_knjizenja").Width = 120
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("do_name").Width = 130

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("count_stavke").Width = 50
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_zaduzenje_pov_naknada").Width = 60
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_zaduzenje_vpc").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_zaduzenje_pdv").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_zaduzenje_mpc").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_osnovica").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_PDV").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_ukupno").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("pr_status").Width = 20

        Catch ex As Exception
            mod_log_ErrorFileWrite("97300023" + vbNewLine + ex.ToString)
        End Try

    End Sub

    '*********************************************************************************************'
    '                                    BUTTON HANDLERS
    '*********************************************************************************************'


    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click, UltraButton_down.Click

        Try
            ' The helper is given the clicked button's Name, so renaming any of the four
            ' navigation buttons changes what the helper receives.
            Dim CurControl As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, CurControl.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("97300028" + vbNewLine + ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Each button handler only forwards to the same StartOption_* method as its function key, so
    ''' behaviour belongs in those methods and the two input paths stay identical.
    ''' </summary>
    Private Sub UltraButton_Prikaz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Prikaz.Click
        Try
            Call Me.StartOption_PRIKAZ()
        Catch ex As Exception
            mod_log_ErrorFileWrite("97300029" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same option as F2.
    ''' </summary>
    Private Sub UltraButton_Redoslijed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            Call Me.StartOption_PRIMKE_REDOSLIJED()
        Catch ex As Exception
            mod_log_ErrorFileWrite("97300030" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same option as F4.
    ''' </summary>
    Private Sub UltraButton_PretragaPoBroju_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_PretragaPoBroju.Click
        Try
            Call Me.StartOption_PRIMKE_PRETRAGA_PO_BROJU()
        Catch ex As Exception
            mod_log_ErrorFileWrite("97367630" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same option as F6.
    ''' </summary>
    Private Sub UltraButton_Ispravak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Ispravak.Click
        Try
            Call Me.StartOption_PRIMKE_ISPRAVAK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("977018" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same option as F7.
    ''' </summary>
    Private Sub UltraButton_Tisak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            Call Me.StartOption_PRIMKE_TISAK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("977021" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same option as Enter.
    ''' </summary>
    Private Sub UltraButton_PregledPodataka_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_PregledPodataka.Click
        Try
            Call Me.StartOption_PRIMKE_PREGLED_PODATAKA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("977022" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same effect as Escape: closes a modally shown form with Cancel.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("977023" + vbNewLine + ex.ToString)
        End Try
    End Sub

    '****************************************************************************************************************'
    ' * ABOUT REDOSLIJED
    '****************************************************************************************************************'
    Public Sub Apply_SortByCurrentIndex()
        Try
            ' Each case sorts the shared view by one column in ascending order, updates the
            ' on-screen label, and writes the same index and description back into the list
            ' object, so the print and export paths, which receive that object, see the current
            ' order. An index outside 1 to 6 changes nothing.
            Select Case Me.var_CurrentSortByIndex
                Case 1
                    CurObj_lista_primka.PrimkeDView.Sort = "pr_sys_broj"
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_BROJ
                    CurObj_lista_primka.SortBy_Index = 1
                    CurObj_lista_primka.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_BROJ

                Case 2
                    CurObj_lista_primka.PrimkeDView.Sort = "pr_datum_knjizenja"
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_DATUM_KNJIZENJA
                    CurObj_lista_primka.SortBy_Index = 2
                    CurObj_lista_primka.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_DATUM_KNJIZENJA

                Case 3
                    Me.CurObj_lista_primka.PrimkeDView.Sort = "pr_datum"
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_NADNEVAK
                    CurObj_lista_primka.SortBy_Index = 3
                    CurObj_lista_primka.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_NADNEVAK

                Case 4
                    Me.CurObj_lista_primka.PrimkeDView.Sort = "do_name"
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_DOBAVLJACI
                    CurObj_lista_primka.SortBy_Index = 4
                    CurObj_lista_primka.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_DOBAVLJACI

                Case 5
                    Me.CurObj_lista_primka.PrimkeDView.Sort = "pr_ukupno"
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_IZNOS
                    CurObj_lista_primka.SortBy_Index = 5
                    CurObj_lista_primka.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_IZNOS

                Case 6
                    Me.CurObj_lista_primka.PrimkeDView.Sort = "pr_datum_dospijeca"
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_DATUM_DOSPIJECA
                    CurObj_lista_primka.SortBy_Index = 6
                    CurObj_lista_primka.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_DATUM_DOSPIJECA

            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("977024" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the choices offered by the sort dialog. The SortIndex values here must stay equal to
    ''' the Case numbers in Apply_SortByCurrentIndex, because the chosen value is fed straight back
    ''' into that Select.
    ''' </summary>
    Public Function GetOrderDatatable_PRIMKE() As DataTable
        Try
            Dim OutDt As New DataTable

            ' The column name SortIndex is read back by name in StartOption_PRIMKE_REDOSLIJED
            ' after the dialog closes.
            OutDt.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))
            OutDt.Columns.Add("SortByName", System.Type.GetType("System.String"))

            OutDt.Rows.Add(1, str_SortBy_BROJ)
            OutDt.Rows.Add(2, str_SortBy_DATUM_KNJIZENJA)
            OutDt.Rows.Add(3, str_SortBy_NADNEVAK)
            OutDt.Rows.Add(4, str_SortBy_DOBAVLJACI)
            OutDt.Rows.Add(5, str_SortBy_IZNOS)
            OutDt.Rows.Add(6, str_SortBy_DATUM_DOSPIJECA)

            Return OutDt
        Catch ex As Exception
            mod_log_ErrorFileWrite("977025" + vbNewLine + ex.ToString)
            Return Nothing
        End Try

    End Function


    '*****************************************************************************************************************'
    '*   MODUL PRIMKE - OPTION HANDLERS
    '*****************************************************************************************************************'
    Public Sub StartOption_PRIKAZ()

        Try
            ' Alternates between the two layouts: with the index at 1 it applies layout 1 and sets
            ' 2, and otherwise it applies layout 2 and sets 1. The index therefore holds the
            ' layout the next call will apply, not the one currently shown.
            Select Case Me.var_ListView_Index
                Case 1
                    Me.UltraGrid_Main_SETVIEW_PRIMKE_1()
                    Me.var_ListView_Index = 2
                Case Else
                    Me.UltraGrid_Main_SETVIEW_PRIMKE_2()
                    Me.var_ListView_Index = 1
            End Select
        Catch ex As Exception
            Dim a As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            a.ShowDialog()
            mod_log_ErrorFileWrite("97304330" + vbNewLine + ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Shows the sort dialog filled from GetOrderDatatable_PRIMKE and re-sorts only when the user
    ''' confirms. Any other dialog result leaves the current order untouched.
    ''' </summary>
    Public Sub StartOption_PRIMKE_REDOSLIJED()
        Try
            Dim SelForm As New frm_Pub_LIST_SELECT_SORTBY
            SelForm.SetData(Me.GetOrderDatatable_PRIMKE)
            ' The dialog is modal, so the result and the selected row are read only after it
            ' closes.
            SelForm.ShowDialog()

            ' Ako je nije nista odabrao prekini
            If (SelForm.DialogResult = Windows.Forms.DialogResult.OK) Then

                'Current Index
                Me.var_CurrentSortByIndex = CInt(SelForm.sel_SortByRow.Cells.Item("SortIndex").Value)
                ' The SortIndex cell of the chosen row becomes the new index; converting it with
                ' CInt expects the Int32 values written by GetOrderDatatable_PRIMKE.
                Me.Apply_SortByCurrentIndex()
            End If

        Catch ex As Exception
            Dim a As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            a.ShowDialog()
            mod_log_ErrorFileWrite("977031" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the first grid row whose number contains the typed text and activates it, or shows a
    ''' timed message when none matches.
    ''' </summary>
    Public Sub StartOption_PRIMKE_PRETRAGA_PO_BROJU()
        Try
            Dim sys_BrojPrimka As String

            ' If the input dialog returns the keyboard-cancel marker, the search stops without any
            ' message.
            Dim txt As String = mod_Input_INSERT_TEXT("", 30, frm_Sklad_List_PrimIzdat_Primke_keyboard_Msg_PRETRAGA_BROJ)
            If (txt = str_SYS_KEYBOARD_CANCELED) Then Exit Sub


            Dim c As Infragistics.Win.UltraWinGrid.UltraGridRow
            ' Rows are checked in the grid's current order, so with several matches the one found
            ' depends on the active sort.
            For Each c In Me.UltraGrid_Main.Rows
                ' pr_broj passes through the double conversion before becoming text, so it is
                ' compared as the number's string form; for example a stored 125 becomes "125",
                ' and typing "2" matches it.
                sys_BrojPrimka = CStr(mod_convert_data_DB_To_APP_Get_DOUBLE(c.Cells.Item("pr_broj").Value))
                ' This is a substring test, not an equality test. An empty input matches the first
                ' row, because IndexOf of an empty string returns 0.
                If (sys_BrojPrimka.IndexOf(txt) > -1) Then
                    c.Selected = True
                    c.Activate()
                    Me.Refresh()
                    Application.DoEvents()
                    Exit Sub
                End If
            Next

            ' Reached only when the loop finishes without a match.
            Dim b As New frm_Pub_MESSAGEBOX_TIMER(frm_Sklad_List_PrimIzdat_Primke_Msg_PRETRAGA_EMPTY, Enum_MessageBox.MSG_ERROR)
            b.ShowDialog()

        Catch ex As Exception
            mod_log_ErrorFileWrite("340088912" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then asks the database layer to put the active document into write
    ''' mode. It does not edit anything itself.
    ''' </summary>
    Public Sub StartOption_PRIMKE_ISPRAVAK()

        Try
            'Premalo je slogova
            If (Me.UltraGrid_Main.ActiveRow Is Nothing) Then Exit Sub

            ' Nothing happens without an active row, and anything other than OK in the question
            ' box cancels the operation.
            Dim dialog_MSG As New frm_Pub_MESSAGEBOX(frm_Sklad_List_PrimIzdat_Primke_MsgBox_ISPRAVAK, Enum_MessageBox.MSG_QUESTION)
            dialog_MSG.ShowDialog()
            If (dialog_MSG.DialogResult <> Windows.Forms.DialogResult.OK) Then Exit Sub

            Dim curRow As Infragistics.Win.UltraWinGrid.UltraGridRow

            'DATABASE OBJECT REQESTED
            curRow = Me.UltraGrid_Main.ActiveRow
            ' The key comes from the pr_id_pk column, which the layouts keep hidden but which must
            ' be present in the bound data.
            Dim var_IDPrimke As Integer = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(curRow.Cells.Item("pr_id_pk").Value))

            'Napravi Write tablicu gdje IDDOKUMENT stoe psotojei slogovi
            Dim ret As Integer = var_DatabaseObject.DBase_Skladiste_Set_PRIMKA_WRITE_MODE(var_IDPrimke)


            'ZAPISUJEMO REZULTAT
            If (ret = 1) Then
                ' A return value of 1 closes the form with Retry, which gives the caller the
                ' signal to continue with editing. Any other value shows an error and keeps the
                ' list open.
                Me.DialogResult = Windows.Forms.DialogResult.Retry
            Else
                Dim dialog_MSG2 As New frm_Pub_MESSAGEBOX(frm_Sklad_List_PrimIzdat_Primke_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                dialog_MSG2.ShowDialog()
            End If


        Catch ex As Exception
            Dim a As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            a.ShowDialog()
            mod_log_ErrorFileWrite("977034" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the active document by its pr_id_pk and opens it in the item form in read-only mode;
    ''' nothing is written back to the list.
    ''' </summary>
    Public Sub StartOption_PRIMKE_PREGLED_PODATAKA()
        Try
            'Premalo je slogova
            If (Me.UltraGrid_Main.ActiveRow Is Nothing) Then Exit Sub

            Dim curRow As Infragistics.Win.UltraWinGrid.UltraGridRow
            Dim curObj As cls_sklad_PRIMKA_Item

            'DATABASE OBJECT REQESTED
            curRow = Me.UltraGrid_Main.ActiveRow


            ' Uses the same hidden key column as the edit option.
            Dim var_PRIMKA_ID As Integer = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(curRow.Cells.Item("pr_id_pk").Value))

            'GET DATABASE OBJECT
            curObj = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_BY_ID(var_PRIMKA_ID)

            'DIALOG_SHOW
            Dim FrmPrimka As New frm_Skladiste_PRIMKA_Item
            ' The mode and exit message are set before SetData, so the item form already knows it
            ' is read-only when it receives the data.
            FrmPrimka.enum_FormMode = Enum_DialogMode.VIEW_READONLY
            FrmPrimka.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
            FrmPrimka.SetData(curObj)
            FrmPrimka.ShowDialog()

        Catch ex As Exception
            Dim a As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            a.ShowDialog()
            mod_log_ErrorFileWrite("977036" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Needs an active row to proceed, but every output choice below works on the whole list object
    ''' rather than the selected row.
    ''' </summary>
    Public Sub StartOption_PRIMKE_TISAK()
        Try
            'Premalo je slogova
            If (Me.UltraGrid_Main.ActiveRow Is Nothing) Then Exit Sub

            ' The Refresh and DoEvents calls after this repaint the list before a possibly slow
            ' output step begins.
            Dim dialog_PrintOptions As New frm_Pub_PRINT_SELECT
            dialog_PrintOptions.ShowDialog()

            Me.Refresh()
            Application.DoEvents()

            ' Selections 1 to 5 map to POS print, A4 print, PDF, Excel and e-mail. Any other
            ' value, such as closing the menu without a choice, does nothing.
            Select Case dialog_PrintOptions.v_Selected_Index
                Case 1 : Call Me.StartOption_PRIMKE_PRINT_POS()
                Case 2 : Call Me.StartOption_PRIMKE_PRINT_A4()
                Case 3 : Call Me.StartOption_PRIMKE_CREATE_PDF()
                Case 4 : Call Me.StartOption_PRIMKE_CREATE_EXCEL()
                Case 5 : Call Me.StartOption_PRIMKE_EMAIL_SEND()
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("499088877700" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the whole list object to the POS print form together with the list print index.
    ''' </summary>
    Public Sub StartOption_PRIMKE_PRINT_POS()
        Try

            ' The second constructor argument is passed as -1 and not otherwise explained in this
            ' code.
            Dim frmPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, -1)
            frmPrint.SetPrintObjectAndIndex(Me.CurObj_lista_primka, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_PRIMKI)
            frmPrint.ShowDialog()


        Catch ex As Exception
            mod_log_ErrorFileWrite("499088877701" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Prepares the A4 print from the list object before showing the print form modally.
    ''' </summary>
    Public Sub StartOption_PRIMKE_PRINT_A4()
        Try

            Dim PrintA4 As New frm_Pub_PRINT_A4
            PrintA4.StartPrint(Me.CurObj_lista_primka, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_PRIMKI)
            PrintA4.ShowDialog()

        Catch ex As Exception
            mod_log_ErrorFileWrite("499088877702" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the report title from the trimmed business-premises and device values in the fiscal
    ''' configuration and the report title text.
    ''' </summary>
    Public Sub StartOption_PRIMKE_CREATE_PDF()

        Try
            Dim xNazivIzvjesca As String
            ' When the query is not Is_All, the period is appended as two dd.MM.yyyy dates joined
            ' by a hyphen; this title logic is repeated in the Excel and e-mail options.
            If (Me.CurObj_lista_primka.QueryObj.Is_All = False) Then
                xNazivIzvjesca = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_LISTA_PRIMKE + " " + Me.CurObj_lista_primka.QueryObj.DateStart.ToString("dd.MM.yyyy") + "-" + Me.CurObj_lista_primka.QueryObj.DateEnd.ToString("dd.MM.yyyy")
            Else
                xNazivIzvjesca = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_LISTA_PRIMKE
            End If
            ' Unlike the print options, the export options show the exception message to the user
            ' as well as logging it.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_PRIMKI, xNazivIzvjesca, Me.CurObj_lista_primka)

        Catch ex As Exception
            Dim error1 As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            error1.ShowDialog()
            mod_log_ErrorFileWrite("499088877703" + vbNewLine + ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Uses the same title rule as the PDF option.
    ''' </summary>
    Public Sub StartOption_PRIMKE_CREATE_EXCEL()
        Try

            Dim xNazivIzvjesca As String
            If (Me.CurObj_lista_primka.QueryObj.Is_All = False) Then
                xNazivIzvjesca = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_LISTA_PRIMKE + " " + Me.CurObj_lista_primka.QueryObj.DateStart.ToString("dd.MM.yyyy") + "-" + Me.CurObj_lista_primka.QueryObj.DateEnd.ToString("dd.MM.yyyy")
            Else
                xNazivIzvjesca = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_LISTA_PRIMKE
            End If

            ' Only the Excel export also receives the grid along with the list object.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_PRIMKI, xNazivIzvjesca, Me.CurObj_lista_primka, Me.UltraGrid_Main)

        Catch ex As Exception
            Dim error1 As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            error1.ShowDialog()
            mod_log_ErrorFileWrite("499088877704" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same title rule as the PDF option, then hands the title and the list object to the
    ''' e-mail helper.
    ''' </summary>
    Public Sub StartOption_PRIMKE_EMAIL_SEND()

        Try
            Dim xNazivIzvjesca As String
            If (Me.CurObj_lista_primka.QueryObj.Is_All = False) Then
                xNazivIzvjesca = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_LISTA_PRIMKE + " " + Me.CurObj_lista_primka.QueryObj.DateStart.ToString("dd.MM.yyyy") + "-" + Me.CurObj_lista_primka.QueryObj.DateEnd.ToString("dd.MM.yyyy")
            Else
                xNazivIzvjesca = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_LISTA_PRIMKE
            End If

            ' A failure here shows ex.Message to the user and logs the full exception text.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_PRIMKI, xNazivIzvjesca, Me.CurObj_lista_primka)

        Catch ex As Exception
            Dim error1 As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            error1.ShowDialog()
            mod_log_ErrorFileWrite("499088877705" + vbNewLine + ex.ToString)
        End Try

    End Sub

End Class
