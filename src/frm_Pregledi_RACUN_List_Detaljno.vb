' Shows a detailed list of bills (racuni) as a two-band hierarchical grid: header rows in band 0
' and their item rows in band 1. The form gives keyboard and button commands to search, re-sort,
' cycle the grid appearance, expand or collapse rows, toggle column headers, and print or export
' the list. A caller creates the form and then calls SetData with a cls_preg_Racuni_DETALJNA_List.
' SetData stores that object in var_CurrentObj and binds it to the grid through
' RedisplayAndSort_DataSource_OnGrid. The grid then raises InitializeLayout, which hides every
' column except a fixed whitelist, formats the visible ones and applies the first appearance view.
' The sort, print and export commands all read and write the same var_CurrentObj, so SetData must
' run before any of them.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
''' <summary>
''' Meant to be shown modally. The Escape key and the cancel button both close it by setting
''' DialogResult to Cancel instead of calling Close.
''' </summary>
Public Class frm_Pregledi_RACUN_List_Detaljno

    ''' <summary>
    ''' The list object this form shows. It is assigned only in SetData and is then read by the
    ''' sort, print, PDF, Excel and e-mail commands, which also write SortBy_Index,
    ''' SortBy_Description and PrintOption back into it. The print routines receive the whole
    ''' object, so those written fields travel with it.
    ''' </summary>
    Public var_CurrentObj As cls_preg_Racuni_DETALJNA_List
    ''' <summary>
    ''' Rebuilt on every re-sort. A new DataViewManager over the list's dataset is created each time
    ''' and assigned as the grid's DataSource, so the sort applied through its DataViewSettings is
    ''' what the grid shows.
    ''' </summary>
    Public CurrentDataViewManager As DataViewManager
    
    ''' <summary>
    ''' Holds the appearance view that the next StartOption_PRIKAZ call will apply, not the one
    ''' currently shown. InitializeLayout resets it to VIEW_1 and immediately calls
    ''' StartOption_PRIKAZ, which applies view 1 and leaves VIEW_2 here.
    ''' </summary>
    Dim enum_RacuniListView As Enum_Racuni_View_Index

    ''' <summary>
    ''' Builds the controls, applies skin colours, and only then assigns the localized texts,
    ''' because SetAllStaticStrings writes to controls that InitializeComponent creates. Any
    ''' exception is logged and swallowed, so a failing step leaves the form partly styled but still
    ''' constructible.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            Me.InitializeComponent()

            'Display GUI
            Me.Display_GUI()

            'setting all static strings 
            Me.SetAllStaticStrings()

            ' With the toolbar option on, the form keeps a fixed single border. Otherwise it is
            ' borderless and cannot be moved or resized by the user through a frame.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

            ' Add any initialization after the InitializeComponent() call.
        Catch ex As Exception
            ' Every handler in this form follows the same pattern: catch any exception and write a
            ' numeric prefix, a newline and the full exception text to the error log. The
            ' exception does not propagate to the caller.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810000" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the form is first shown, after SetData has bound the data. It wraps the grid
    ''' action in BeginUpdate/EndUpdate so the jump to the last row is painted once rather than step
    ''' by step.
    ''' </summary>
    Private Sub frm_adminPreg_MainList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' 
        ' formiranje GRID-a
        Try
            ' BeginUpdate suspends grid painting until the matching EndUpdate below. If an
            ' exception occurs between them, the catch block logs it, but EndUpdate is not
            ' reached.
            Me.UltraGrid_Main.BeginUpdate()

            'azuriranje forme 
            Application.DoEvents()

            'dodjela prve kolone
            Me.UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.LastRowInGrid)

            'osvjezavanje grid-a 
            Me.UltraGrid_Main.EndUpdate()

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810001" + vbNewLine + ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Keyboard shortcuts that duplicate the bottom buttons. This matters on the PC program type,
    ''' where Display_GUI hides those buttons and shows the F-key hint labels instead, so the keys
    ''' are the only way to reach these commands there. Keys not listed are ignored.
    ''' </summary>
    Private Sub frm_adminPreg_MainList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    ' 
                    'START - PRETRAGA
                    Call StartOption_PRETRAGA()

                Case Keys.F2
                    ' 
                    'START REDOSLIJED - PROGRAM TYPE "SHOP" 
                    Call StartOption_REDOSLIJED()

                Case Keys.F4
                    ' 
                    'START PRIKAZ - PROGRAM TYPE "SHOP" 
                    Call StartOption_PRIKAZ()

                Case Keys.F7
                    ' 
                    'PRINT
                    Call StartOption_PRINT()

                Case Keys.F9
                    ' 
                    'START PRIKAZ ZAGLAVLJA - PROGRAM TYPE "SHOP" 
                    Call StartOption_SHOW_HEADERS()

                Case Keys.F10
                    ' 
                    'F10 - start calculator
                    mod_STARTUP.memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    ' 
                    'F11 -START KALENDAR
                    mod_STARTUP.memFrm_Calendar.ShowDialog()

                ' Oemplus and OemMinus are the plus and minus keys on the main keyboard row. The
                ' numeric keypad's Add and Subtract keys are different key codes and do not
                ' trigger expand or collapse all.
                Case Keys.Oemplus
                    '
                    'START - PLUS - EXPAND ALL
                    Call StartOption_EXPAND_ALL()

                Case Keys.OemMinus
                    '
                    'START - MINUS - COLLAPSE ALL
                    Call StartOption_COLLAPSE_ALL()

                ' Enter toggles the expansion of the active row through the same routine the
                ' DetaljiRacuna button uses, so pressing it twice returns the row to its original
                ' state.
                Case Keys.Enter
                    '
                    'START - ENTER - EXPAND / COLLAPSE ROW
                    Call StartOption_ENTER()

                ' Setting DialogResult on a modally shown form closes it and returns Cancel to the
                ' caller. No data is written back.
                Case Keys.Escape
                    'start back 
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810003" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the localized caption, label and button texts from module-level string variables into
    ''' the controls. It is public, so it can be called again to refresh texts after those strings
    ''' change.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try

            ' The four lbl_Stat labels are the static captions placed next to the total value
            ' labels filled in SetData (VAT, total, base and refundable fee).
            Me.Text = frmPregDet_Caption

            lbl_Stat2.Text = str_PT_PDV
            lbl_Stat3.Text = str_PT_UKUPNO
            lbl_Stat4.Text = str_PT_OSNOVICA
            lbl_Stat5.Text = str_PT_POVRATNA_NAKNADA

            lab_F_options_1.Text = frmPregDet_Fopt_1
            lab_F_options_2.Text = frmPregDet_Fopt_2

            'buttons 
            UltraButton_Search.Text = str_Btn_PRETRAGA
            UltraButton_redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            UltraButton_DetaljiRacuna.Text = str_Btn_DETALJI_RACUNA
            UltraButton_SviDetaljiListe.Text = str_Btn_SVI_DETALJI
            UltraButton_BezDetaljaListe.Text = str_Btn_BEZ_DETALJA
            UltraButton_PrikazZaglavlja.Text = str_Btn_PRIKAZ_ZAGLAVLJA
            UltraButton_Tisak.Text = str_Btn_ISPIS

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810004" + vbNewLine + ex.ToString)
        End Try
    End Sub
 
    ''' <summary>
    ''' Entry point after construction. It stores the list object, forces the sort to bill number,
    ''' binds the grid, then fills the caption with row counts, the period description and the four
    ''' totals, and finally selects the last row. The dataset is expected to have at least two
    ''' tables: Tables(0) holds bill headers and Tables(1) holds items. Otherwise the caption line
    ''' throws and the remaining labels are left unfilled.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_preg_Racuni_DETALJNA_List)

        Try
            'setting current obj for main form. 
            var_CurrentObj = InObj
            ' Index 1 matches the first case in RedisplayAndSort_DataSource_OnGrid and the first
            ' row of GetDatatable_REDOSLIJED (sort by bill number). Any sort index the object
            ' carried in is overwritten here.
            var_CurrentObj.SortBy_Index = 1
            ' The grid must be bound before the caption and last-row selection steps, because
            ' those steps read the bound tables and the grid's rows.
            Call RedisplayAndSort_DataSource_OnGrid()

            'summary na tabu 
            Me.UltraGrid_Main.Text = frmPregDet_GridCaption_ZAGLAVLJE + " " + var_CurrentObj.ListaRacuna_DSet.Tables(0).Rows.Count.ToString() + "        " + _
                                frmPregDet_GridCaption_STAVKE + " " + var_CurrentObj.ListaRacuna_DSet.Tables(1).Rows.Count.ToString()

            'napraviti da se prikazuje stvarno razdoblje koje je prikazano 
            Select Case var_CurrentObj.enum_PeriodType
                ' Only the four period types below set the description labels. Any other enum
                ' value leaves both labels with their designer text. For example, a BROJEVI list
                ' from bill 10 to 25 shows the numbers-range prefix followed by "10 - 25", while
                ' the date cases use day or day-and-minute formats.
                Case Enum_Period_Type.DNEVNO
                    ' 
                    lbl_main_description.Text = frmPregDet_MainString_LISTA_RACUNA_DNEVNA
                    lbl_rest_description.Text = str_ZA_DAN + " " + var_CurrentObj.Selected_Day.ToString("dd.MM.yyyy")

                Case Enum_Period_Type.PERIOD
                    ' 
                    lbl_main_description.Text = frmPregDet_MainString_LISTA_RACUNA_PERIOD
                    lbl_rest_description.Text = str_ZA_PERIOD + " " + var_CurrentObj.Selected_Day_START.ToString("dd.MM.yyyy") + " - " + var_CurrentObj.Selected_Day_END.ToString("dd.MM.yyyy")

                Case Enum_Period_Type.VRIJEME
                    ' 
                    lbl_main_description.Text = frmPregDet_MainString_LISTA_RACUNA_VRIJEME
                    lbl_rest_description.Text = str_ZA_VRIJEME + " " + var_CurrentObj.Selected_Day_START.ToString("dd.MM.yyyy HH:mm") + " - " + var_CurrentObj.Selected_Day_END.ToString("dd.MM.yyyy HH:mm")

                Case Enum_Period_Type.BROJEVI
                    ' 
                    lbl_main_description.Text = frmPregDet_MainString_LISTA_RACUNA_BROJEVI
                    lbl_rest_description.Text = str_ZA_BROJEVE_RACUNA + " " + var_CurrentObj.BrRacuna_START.ToString() + " - " + var_CurrentObj.BrRacuna_END.ToString()
            End Select

            'setting ALL totals
            Me.lbl_POVRATNA_NAKNADA.Text = InObj.TOT_Povratna_Naknada.ToString("####,##0.00")

            ' The totals come from the list object, not from summing grid rows, so re-sorting
            ' never changes them. The custom format "####,##0.00" always shows two decimals and
            ' groups thousands. For example, 1234.5 shows as 1,234.50 under a culture that uses
            ' comma grouping and a period decimal point.
            Me.lbl_OSNOVICA.Text = InObj.TOT_Osnovica.ToString("####,##0.00")
            Me.lbl_TOTAL.Text = InObj.TOT_Total.ToString("####,##0.00")
            Me.lbl_PDV.Text = InObj.TOT_Total_PDV.ToString("####,##0.00")

            'setting row focus 
            Call mod_ultra_grid_SelectRow_Last(Me.UltraGrid_Main)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810005" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the current SortBy_Index to three places: the first table's view setting in a fresh
    ''' DataViewManager, and the object's own header and item DataViews. It then writes the matching
    ''' description into the object and the label and rebinds the grid. An index other than 1, 2 or
    ''' 3 skips all sorting and description updates but still rebinds the grid with the unsorted
    ''' manager.
    ''' </summary>
    Public Sub RedisplayAndSort_DataSource_OnGrid()
        ' A new DataViewManager is created before the switch because the dataset's columns may
        ' have changed since the last bind, and the grid must see the current schema. Because
        ' DataSource is reassigned afterwards, the grid lays itself out again, which runs
        ' InitializeLayout and resets the appearance view to its first step.
        Try

            'ovo je obvezno prije prikazivanja grid-a, jer se u dataset-u mijenjaju kolone
            CurrentDataViewManager = New DataViewManager(Me.var_CurrentObj.ListaRacuna_DSet)

            'filling new data with sorting 
            Select Case var_CurrentObj.SortBy_Index
                ' DataViewSettings(0) belongs to the first table (the bill headers), so only the
                ' header band is ordered by the grid's source. The object's header and item views
                ' are also sorted on the same column because the print code uses those views,
                ' which are kept apart from the dataset's own views.
                Case 1
                    'sort by billnumber
                    CurrentDataViewManager.DataViewSettings(0).Sort = "rz_broj"

                    'ovo inicira DATA VIEW manager - odvojeno od dataset-a i na razini int/out obekta iz razloga sto je ovaj puta rucno grupirano
                    var_CurrentObj.ListaRacuna_Zaglavlje_DView.Sort = "rz_broj"
                    ' The item view is sorted by the header's bill number, which groups item rows
                    ' under their bills for the printed detail list. This assumes the item table
                    ' also carries rz_broj, np_name and rz_iznos; a missing column makes the Sort
                    ' assignment throw, and the error is logged.
                    var_CurrentObj.ListaRacuna_StavkeDetails_Dview.Sort = "rz_broj"

                    'setting text 
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_BROJU_RACUNA
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_BROJU_RACUNA

                ' Sorting by np_name orders bills alphabetically by payment type name. Bills with
                ' the same payment type keep the order the DataView gives them, since no secondary
                ' key is set.
                Case 2
                    'sort by payment type
                    CurrentDataViewManager.DataViewSettings(0).Sort = "np_name"

                    'ovo inicira DATA VIEW manager - odvojeno od dataset-a i na razini int/out obekta iz razloga sto je ovaj puta rucno grupirano
                    var_CurrentObj.ListaRacuna_Zaglavlje_DView.Sort = "np_name"
                    var_CurrentObj.ListaRacuna_StavkeDetails_Dview.Sort = "np_name"

                    'setting text 
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_PLACANJA
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_PLACANJA

                ' rz_iznos is sorted ascending as stored in the table. If the column is numeric,
                ' 9.50 comes before 120.00; if it were text, the order would be by characters
                ' instead.
                Case 3
                    'sort by amount
                    CurrentDataViewManager.DataViewSettings(0).Sort = "rz_iznos"

                    'ovo inicira DATA VIEW manager - odvojeno od dataset-a i na razini int/out obekta iz razloga sto je ovaj puta rucno grupirano
                    var_CurrentObj.ListaRacuna_Zaglavlje_DView.Sort = "rz_iznos"
                    var_CurrentObj.ListaRacuna_StavkeDetails_Dview.Sort = "rz_iznos"

                    'setting text 
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_IZNOS
                    lbl_SortByDescription.Text = str_REDOSLIJED + " " + str_SortBy_IZNOS
            End Select

            'define DataSource
            UltraGrid_Main.DataSource = CurrentDataViewManager

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810006" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the choices shown by the sort picker. The SortIndex values 1, 2 and 3 must stay in
    ''' step with the cases in RedisplayAndSort_DataSource_OnGrid, because StartOption_REDOSLIJED
    ''' passes the chosen SortIndex straight into SortBy_Index.
    ''' </summary>
    Public Function GetDatatable_REDOSLIJED() As DataTable
        Dim dt_Out As New DataTable

        dt_Out.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        dt_Out.Columns.Add("SortByName", Type.GetType("System.String"))

        ' The column names SortIndex and SortByName are read back from the picker's selected row
        ' by name. Renaming them here breaks StartOption_REDOSLIJED.
        dt_Out.Rows.Add(1, str_SortBy_BROJU_RACUNA)
        dt_Out.Rows.Add(2, str_SortBy_PLACANJA)
        dt_Out.Rows.Add(3, str_SortBy_IZNOS)

        Return dt_Out
    End Function

    ''' <summary>
    ''' Builds the two print modes offered before printing. The PrintOptionID stored on the list
    ''' object decides the path in StartOption_PRINT_POS: 1 prints the summary without items, and
    ''' any other value opens the multi-print form.
    ''' </summary>
    Public Function GetDatatable_PRINT_OPTIONS() As DataTable
        Dim dt_Out As New DataTable

        dt_Out.Columns.Add("PrintOptionID", Type.GetType("System.Int32"))
        dt_Out.Columns.Add("PrintOptionName", Type.GetType("System.String"))

        ' The ID and name columns are read back by name in StartOption_PRINT, so the column names
        ' and these ID values form a contract with that method.
        dt_Out.Rows.Add(1, frmPregDet_PrintOption_BezStavki)
        dt_Out.Rows.Add(2, frmPregDet_PrintOption_SaStavkama)

        Return dt_Out
    End Function

    ''' <summary>
    ''' Applies skin colours to the form, labels, grid and every button, then chooses between two
    ''' layouts by program type. On PC the button panels are hidden, the grid fills the form and the
    ''' F-key hint labels are shown. On any other type the buttons are shown and the hint labels
    ''' hidden.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            ' 
            'setting form info
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'labels 
            lbl_main_description.ForeColor = ObjSkin_FORMS.Form_ForeColor_Headline
            lbl_rest_description.ForeColor = ObjSkin_FORMS.Form_ForeColor_Headline
            lbl_SortByDescription.ForeColor = ObjSkin_FORMS.Form_ForeColor_SortBy

            lbl_Stat2.ForeColor = ObjSkin_FORMS.Form_ForeColor_Static
            lbl_Stat3.ForeColor = ObjSkin_FORMS.Form_ForeColor_Static
            lbl_Stat4.ForeColor = ObjSkin_FORMS.Form_ForeColor_Static
            lbl_Stat5.ForeColor = ObjSkin_FORMS.Form_ForeColor_Static

            lbl_POVRATNA_NAKNADA.ForeColor = ObjSkin_FORMS.Form_ForeColor_Main
            lbl_OSNOVICA.ForeColor = ObjSkin_FORMS.Form_ForeColor_Main
            lbl_PDV.ForeColor = ObjSkin_FORMS.Form_ForeColor_Main
            lbl_TOTAL.ForeColor = ObjSkin_FORMS.Form_ForeColor_Main

            lab_F_options_1.ForeColor = ObjSkin_FORMS.Foptions_ForeColor
            lab_F_options_2.ForeColor = ObjSkin_FORMS.Foptions_ForeColor

            ' 
            'setting grid Display
            Me.UltraGrid_Main.DisplayLayout.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_BackColor

            'setting button skins
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Search)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_redoslijed)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Prikaz)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_DetaljiRacuna)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_SviDetaljiListe)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_BezDetaljaListe)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_PrikazZaglavlja)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' On PC the on-screen buttons are hidden, and the KeyDown shortcuts become the only
            ' way to trigger the commands. The panel and grid dock changes let the grid take the
            ' freed space.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'sakrivanje svih buttonsa 
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                'setting form 
                Me.PanelMain2.Dock = DockStyle.Fill
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.UltraButton_Search.Visible = False
                Me.UltraButton_redoslijed.Visible = False
                Me.UltraButton_Prikaz.Visible = False
                Me.UltraButton_DetaljiRacuna.Visible = False
                Me.UltraButton_SviDetaljiListe.Visible = False
                Me.UltraButton_BezDetaljaListe.Visible = False
                Me.UltraButton_PrikazZaglavlja.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                'setting text for mobile 
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else
                'prikazivanje kontrola 
                Me.UltraButton_Search.Visible = True

                Me.UltraButton_redoslijed.Visible = True
                Me.UltraButton_Prikaz.Visible = True
                Me.UltraButton_DetaljiRacuna.Visible = True
                Me.UltraButton_SviDetaljiListe.Visible = True
                Me.UltraButton_BezDetaljaListe.Visible = True
                Me.UltraButton_PrikazZaglavlja.Visible = True
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True

                'setting text for mobile 
                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810007" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the panel's height evenly among the four navigation buttons, with a gap of
    ''' var_RazmakIzmedjuBotuna between them. The last button is then stretched to the bottom edge.
    ''' For example, with a height of 400 and a gap of 5, each button gets CInt(385 / 4) =
    ''' CInt(96.25) = 96, the tops are 0, 101, 202 and 303, and page-down becomes 400 - 303 = 97
    ''' high, absorbing the rounding remainder.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            'redizajn buttona 
            Dim NumberOfButtons As Integer
            Dim PanelHeight As Integer
            Dim ButtonHeight As Integer

            ' 
            'determinating number of VISIBLE and ENABLED buttons
            NumberOfButtons = 4

            'number of usable HEIGHT
            PanelHeight = Panel_Buttons_UpDown.Height

            'height of on single button
            ButtonHeight = CInt((PanelHeight - (NumberOfButtons - 1) * var_RazmakIzmedjuBotuna) / NumberOfButtons)

            'applaying height to buttons 
            Me.UltraButton_page_up.Height = ButtonHeight
            ' The button count of 4 is fixed, not counted from visible controls, so hiding one of
            ' these buttons would leave an empty slot in the layout.
            Me.UltraButton_up.Height = ButtonHeight
            Me.UltraButton_down.Height = ButtonHeight
            Me.UltraButton_page_down.Height = ButtonHeight

            ' 
            'positioning buttons 
            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, ButtonHeight + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * ButtonHeight + 2 * var_RazmakIzmedjuBotuna)
            ' Each top is n times (height + gap). CInt rounds the Double result of "/" to the
            ' nearest integer, with halves going to the even value. When it rounds up, the last
            ' button can end up slightly shorter than the others, because its height is recomputed
            ' from the panel edge.
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * ButtonHeight + 3 * var_RazmakIzmedjuBotuna)

            'last button 
            Me.UltraButton_page_down.Height = PanelHeight - Me.UltraButton_page_down.Location.Y

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("458105548" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the nine bottom buttons in one row of equal width with the same gap, then stretches
    ''' the cancel button to the right edge. For example, with a width of 1000 and a gap of 5, each
    ''' button is CInt(960 / 9) = CInt(106.67) = 107 wide. The left edges are 0, 112, 224 and so on
    ''' up to 896, and cancel ends up 1000 - 896 = 104 wide, since the rounding went up.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            'redizajn buttona na formi. 
            Dim NumberOfButtons As Integer
            Dim PanelWidth As Integer
            Dim ButtonWidth As Integer

            ' 
            'determinating number of VISIBLE and ENABLED buttons
            NumberOfButtons = 9

            'number of usable WIDTH
            PanelWidth = Panel_Bottom_Buttons.Width

            'width of on single button
            ButtonWidth = CInt((PanelWidth - (NumberOfButtons - 1) * var_RazmakIzmedjuBotuna) / NumberOfButtons)

            ' All nine buttons get the same width before positioning. The count is fixed at 9, so
            ' adding or removing a bottom button needs this count and the slot multipliers below
            ' changed together.
            Me.UltraButton_redoslijed.Width = ButtonWidth
            Me.UltraButton_Prikaz.Width = ButtonWidth
            Me.UltraButton_Search.Width = ButtonWidth
            Me.UltraButton_DetaljiRacuna.Width = ButtonWidth
            Me.UltraButton_SviDetaljiListe.Width = ButtonWidth
            Me.UltraButton_BezDetaljaListe.Width = ButtonWidth
            Me.UltraButton_PrikazZaglavlja.Width = ButtonWidth
            Me.UltraButton_Tisak.Width = ButtonWidth
            Me.UltraButton_Cancel.Width = ButtonWidth

            ' 
            'positioning buttons 
            Me.UltraButton_redoslijed.Location = New Point(0, Me.UltraButton_redoslijed.Location.Y)
            ' The visual order is set by the slot multipliers, not by the order of the width
            ' lines. Search sits in slot 6 (the seventh position), between the header-toggle and
            ' print buttons.
            Me.UltraButton_Prikaz.Location = New Point(ButtonWidth + var_RazmakIzmedjuBotuna, Me.UltraButton_Prikaz.Location.Y)
            Me.UltraButton_DetaljiRacuna.Location = New Point(2 * ButtonWidth + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_DetaljiRacuna.Location.Y)
            Me.UltraButton_SviDetaljiListe.Location = New Point(3 * ButtonWidth + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_SviDetaljiListe.Location.Y)
            Me.UltraButton_BezDetaljaListe.Location = New Point(4 * ButtonWidth + 4 * var_RazmakIzmedjuBotuna, Me.UltraButton_BezDetaljaListe.Location.Y)
            Me.UltraButton_PrikazZaglavlja.Location = New Point(5 * ButtonWidth + 5 * var_RazmakIzmedjuBotuna, Me.UltraButton_PrikazZaglavlja.Location.Y)
            Me.UltraButton_Search.Location = New Point(6 * ButtonWidth + 6 * var_RazmakIzmedjuBotuna, Me.UltraButton_Search.Location.Y)
            Me.UltraButton_Tisak.Location = New Point(7 * ButtonWidth + 7 * var_RazmakIzmedjuBotuna, Me.UltraButton_Tisak.Location.Y)
            ' Cancel takes slot 8 (the last). Its width is then overwritten on the next line so
            ' the row ends exactly at the panel edge.
            Me.UltraButton_Cancel.Location = New Point(8 * ButtonWidth + 8 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)

            ' 
            'zadnji button stici do kraja 
            Me.UltraButton_Cancel.Width = PanelWidth - Me.UltraButton_Cancel.Location.X

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("458105549" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four navigation buttons. It passes the clicked button's Name to the
    ''' shared navigation routine, so the designer names of these buttons must match what that
    ''' routine expects.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_down.Click, UltraButton_up.Click
        Try
            Dim memUltraButton As Infragistics.Win.Misc.UltraButton
            memUltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            'navigate i check postivioning i focus grid-a. 
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, memUltraButton.Name)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("895234" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Search.Click
        Try
            Call StartOption_PRETRAGA()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45815413" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_redoslijed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_redoslijed.Click
        Try
            Call StartOption_REDOSLIJED()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810013" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Prikaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Prikaz.Click
        Try
            Call StartOption_PRIKAZ()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810014" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The "bill details" button does not open another form. It calls the same routine as Enter and
    ''' toggles the expansion of the active bill row to show or hide its items.
    ''' </summary>
    Private Sub UltraButton_DetaljiRacuna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_DetaljiRacuna.Click
        Try
            Call StartOption_ENTER()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810015" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Expand-all and collapse-all act on the whole grid through shared module routines, so they
    ''' also open or close rows that a search or Enter had toggled.
    ''' </summary>
    Private Sub UltraButton_SviDetaljiListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_SviDetaljiListe.Click
        Try
            Call StartOption_EXPAND_ALL()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810016" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_BezDetaljaListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_BezDetaljaListe.Click
        Try
            Call StartOption_COLLAPSE_ALL()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810017" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_PrikazZaglavlja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_PrikazZaglavlja.Click
        Try
            Call StartOption_SHOW_HEADERS()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810018" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            Call StartOption_PRINT()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810019" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same effect as Escape in KeyDown: the modal form closes and returns Cancel.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810020" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps selection in step with activation, so whichever row becomes active, whether by
    ''' keyboard, navigation buttons, search or the Load jump to the last row, is also drawn with
    ''' the selected-row appearance. If ActiveRow is Nothing when the event fires, the exception is
    ''' logged and ignored.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810021" + vbNewLine + ex.ToString)
        End Try
    End Sub

#Region "GRID SETTINGS"

    ''' <summary>
    ''' Runs when the grid lays out a bound data source, including after each rebind in
    ''' RedisplayAndSort_DataSource_OnGrid. It expects exactly the two bands built from the header
    ''' and item tables. The steps are: skin colours, hide and disable every column, unhide a fixed
    ''' list of columns, set captions, formats, alignment, order and widths, and finally apply
    ''' appearance view 1. Any missing band or column name throws, and every step after it,
    ''' including the view reset, is skipped.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            Dim var_Column_COUNT_ZAGLAVLJE As Integer
            Dim var_Column_COUNT_STAVKA As Integer
            Dim columnX As Integer

            ' 
            'setting visual grid 
            Me.UltraGrid_Main.DisplayLayout.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_BackColor

            ' Band 0 (bill headers) and band 1 (items) get separate cell, row, header and
            ' selected-row colours from the skin, so items stand out from their bills when
            ' expanded.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_RowBorderColor

            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_RowBorderColor

            Me.UltraGrid_Main.DisplayLayout.CaptionAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
            Me.UltraGrid_Main.DisplayLayout.CaptionAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor

            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor2
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_ForeColor

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor

            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_ForeColor
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2

            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_ForeColor
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor2

            Me.UltraGrid_Main.DisplayLayout.ScrollBarLook.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor


            ' 
            ' Setting UI performanse i vizure
            'Koristi se sistemski font
            Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Regular)

            ' Band headers and column headers start hidden. StartOption_SHOW_HEADERS toggles the
            ' column headers of both bands later.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(1).HeaderVisible = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = False

            ' Item rows are indented 140 pixels against 20 for headers, which visually nests each
            ' bill's items under it.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Indentation = 20
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Indentation = 140

            ' 
            'utvrsi se da kolone za edit necemo omoguiti editiranje na grid-u, a dio kolona necemo prikazivati 
            'setting every column disabled and hidden
            var_Column_COUNT_ZAGLAVLJE = Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            ' Every column in both bands is first disabled and hidden, so the grid is read-only
            ' and any column not named in the list below never shows. A column newly added to the
            ' dataset therefore stays invisible until it is unhidden here.
            var_Column_COUNT_STAVKA = Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns.Count


            For columnX = 0 To var_Column_COUNT_ZAGLAVLJE - 1
                Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns(columnX).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns(columnX).Hidden = True
            Next

            For columnX = 0 To var_Column_COUNT_STAVKA - 1
                Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns(columnX).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns(columnX).Hidden = True
            Next

            ' 
            ''displaying important columns ZAGLAVLJE
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_broj_full").Hidden = False
            ' These header columns become visible. rz_broj stays hidden but can still be read,
            ' which the search does through Cells("rz_broj"). If any listed name is absent from
            ' the table, the indexer throws and the layout stops at that column.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_vrijeme").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_iznos").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_pdv").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_popust").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("dj_name").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("np_name").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ks_name").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("tv_ime").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("na_ime").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_napomena").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_uuid").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_slanja").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_obrade").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_jir").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_pos_pros").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_nap_uredaja").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_zastitni_kod").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_storno_sign").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_racun_source_broj_full").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_np").Hidden = False

            ''displaying important columns SUPBANDa
            'band 1 superband
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_popust").Hidden = False
            ' Item band whitelist. Only these seven item columns are shown. Their captions,
            ' formats, alignment, order and widths are set in the blocks below and must use the
            ' same names.
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("ar_naziv").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_cijena").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_kolicina").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_tot_pov_naknada").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_iznos").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_pdv").Hidden = False

            ' 
            'defining caption on grid
            'band 0 
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_broj_full").Header.Caption = str_GridHeader_BROJ_RACUNA
            ' Captions come from localized string variables. They are visible only when
            ' StartOption_SHOW_HEADERS has turned column headers on.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_vrijeme").Header.Caption = str_GridHeader_NADNEVAK
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_iznos").Header.Caption = str_GridHeader_IZNOS
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Header.Caption = str_GridHeader_P_NAK
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_pdv").Header.Caption = str_GridHeader_PDV
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_popust").Header.Caption = str_GridHeader_POPUST_SHORT
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("dj_name").Header.Caption = str_GridHeader_DJELATNIK
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("np_name").Header.Caption = str_GridHeader_PLACANJE
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ks_name").Header.Caption = str_GridHeader_KASA
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("tv_ime").Header.Caption = str_GridHeader_TVRTKA
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("na_ime").Header.Caption = str_GridHeader_OSOBA
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_napomena").Header.Caption = str_GridHeader_NAPOMENA
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_uuid").Header.Caption = str_GridHeader_FISK_UUID
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_slanja").Header.Caption = str_GridHeader_VRIJEME_SLANJA
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_obrade").Header.Caption = str_GridHeader_VRIJEME_OBRADE
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_jir").Header.Caption = str_GridHeader_JIR_RACUNA
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").Header.Caption = str_GridHeader_PARAGON_BROJ
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_pos_pros").Header.Caption = str_GridHeader_OZN_POSL_PROSTOR
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_nap_uredaja").Header.Caption = str_GridHeader_OZN_NAPL_UREDAJ
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_zastitni_kod").Header.Caption = str_GridHeader_ZASTITNI_KOD
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").Header.Caption = str_GridHeader_NAKN_DOSTAVA
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_storno_sign").Header.Caption = str_GridHeader_STORNO_SIGN
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_racun_source_broj_full").Header.Caption = str_GridHeader_RACUN_POVEZNICA
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_np").Header.Caption = str_GridHeader_NP
            ' 
            'band 1 
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_popust").Header.Caption = str_GridHeader_POPUST_SHORT
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("ar_naziv").Header.Caption = str_GridHeader_NAZIV_ARTIKLA
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_cijena").Header.Caption = str_GridHeader_CIJENA
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_kolicina").Header.Caption = str_GridHeader_KOLICINA
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_tot_pov_naknada").Header.Caption = str_GridHeader_P_NAK
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_iznos").Header.Caption = str_GridHeader_IZNOS
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_pdv").Header.Caption = str_GridHeader_PDV

            ' 
            ''formatiranje prikaza
            'Band0
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_vrijeme").Format = "dd.MM.yyyy HH:mm:ss"
            ' N2 shows two decimals with culture grouping. For example, 1234.5 displays as
            ' 1,234.50 under comma-grouping cultures. Date columns use day.month.year with
            ' seconds.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_popust").Format = "N2"
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_iznos").Format = "N2"
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_pdv").Format = "N2"
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Format = "N2"
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_slanja").Format = "dd.MM.yyyy HH:mm:ss"
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_obrade").Format = "dd.MM.yyyy HH:mm:ss"

            'Band1
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_cijena").Format = "N2"
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_popust").Format = "N2"
            ' Quantity uses N3, so 1.5 displays as 1.500 (three decimals), while money columns use
            ' two.
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_kolicina").Format = "N3"
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_tot_pov_naknada").Format = "N2"
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_iznos").Format = "N2"
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_pdv").Format = "N2"

            ' 
            'poravnavanje broja 
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_broj_full").CellAppearance.TextHAlign = HAlign.Left
            ' Bill number and time are left-aligned and every other header column is
            ' right-aligned. The header captions below follow the same alignment so captions sit
            ' over their values.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_vrijeme").CellAppearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_popust").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_iznos").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_pdv").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("dj_name").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("np_name").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ks_name").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("tv_ime").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("na_ime").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_napomena").CellAppearance.TextHAlign = HAlign.Right


            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_uuid").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_slanja").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_obrade").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_jir").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_pos_pros").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_nap_uredaja").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_zastitni_kod").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_storno_sign").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_racun_source_broj_full").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_np").CellAppearance.TextHAlign = HAlign.Right


            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("ar_naziv").CellAppearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_popust").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_cijena").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_kolicina").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_tot_pov_naknada").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_iznos").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_pdv").CellAppearance.TextHAlign = HAlign.Right

            ' 
            'poravnavanje final 
            'ZAGLAVLJE 
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_broj_full").Header.Appearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_vrijeme").Header.Appearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_popust").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_iznos").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_pdv").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("dj_name").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("np_name").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ks_name").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("tv_ime").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("na_ime").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_napomena").Header.Appearance.TextHAlign = HAlign.Right

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_uuid").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_slanja").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_obrade").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_jir").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_pos_pros").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_nap_uredaja").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_zastitni_kod").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_storno_sign").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_racun_source_broj_full").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_np").Header.Appearance.TextHAlign = HAlign.Right


            'STAVKA
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("ar_naziv").Header.Appearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_popust").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_cijena").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_kolicina").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_tot_pov_naknada").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_iznos").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_pdv").Header.Appearance.TextHAlign = HAlign.Right

            ' 
            '-----HEADER COL
            ''Zaglavlje
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_broj_full").Header.VisiblePosition = 0
            ' Sets the on-screen column order for headers, from 0 for the bill number to 23 for
            ' the last fiscal column. Note that the refundable fee is placed before the discount
            ' and the amount, not in the order the columns were unhidden.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_vrijeme").Header.VisiblePosition = 1
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Header.VisiblePosition = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_popust").Header.VisiblePosition = 3
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_iznos").Header.VisiblePosition = 4
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_pdv").Header.VisiblePosition = 5
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("dj_name").Header.VisiblePosition = 6
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("np_name").Header.VisiblePosition = 7
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ks_name").Header.VisiblePosition = 8
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("tv_ime").Header.VisiblePosition = 9
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("na_ime").Header.VisiblePosition = 10
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_napomena").Header.VisiblePosition = 11

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_uuid").Header.VisiblePosition = 12
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_slanja").Header.VisiblePosition = 13
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_obrade").Header.VisiblePosition = 14
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_jir").Header.VisiblePosition = 15
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").Header.VisiblePosition = 16
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_pos_pros").Header.VisiblePosition = 17
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_ozn_nap_uredaja").Header.VisiblePosition = 18
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_zastitni_kod").Header.VisiblePosition = 19
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").Header.VisiblePosition = 20
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_storno_sign").Header.VisiblePosition = 21
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_racun_source_broj_full").Header.VisiblePosition = 22
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_fis_np").Header.VisiblePosition = 23

            ' 
            'Stavka
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("ar_naziv").Header.VisiblePosition = 0
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_popust").Header.VisiblePosition = 1
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_cijena").Header.VisiblePosition = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_kolicina").Header.VisiblePosition = 3
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_tot_pov_naknada").Header.VisiblePosition = 4
            ' In the item band, VAT is placed before the line amount (positions 5 and 6), so the
            ' amount is the rightmost item column.
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_pdv").Header.VisiblePosition = 5
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_iznos").Header.VisiblePosition = 6

            ' 
            'setting width
            'BAND=1
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("ar_naziv").Width = 180

            ' Only item columns get fixed widths here. Header column widths are left to the grid
            ' and the appearance routine that StartOption_PRIKAZ applies next.
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_popust").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_cijena").Width = 90
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_kolicina").Width = 80
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_tot_pov_naknada").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_pdv").Width = 90
            Me.UltraGrid_Main.DisplayLayout.Bands(1).Columns("rs_iznos").Width = 110

            ' 
            'filling grid appereance 
            enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            ' Resetting to VIEW_1 before the call makes every relayout start from appearance view
            ' 1. StartOption_PRIKAZ applies it and advances the stored view to VIEW_2, so the
            ' user's next F4 shows view 2.
            Call StartOption_PRIKAZ()

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810022" + vbNewLine + ex.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Asks for a bill number in a modal input form and, if OK was pressed, looks for the first
    ''' top-level grid row whose rz_broj or rz_broj_full text equals the input exactly. On a match
    ''' it selects and activates the row and toggles its expansion. Otherwise it shows a timed
    ''' not-found message. An empty input shows a separate timed message, and Cancel does nothing.
    ''' </summary>
    Public Sub StartOption_PRETRAGA()
        Try
            Dim frmInputBroj As New frm_Input_RACUN_BROJ

            ' 
            'show form and wait for result 
            frmInputBroj.ShowDialog()

            'od form-e se vrate indicesi prikaza
            If frmInputBroj.DialogResult = Windows.Forms.DialogResult.OK Then
                'refreshing form before new search
                Me.Refresh()
                ' Repaints the form and pumps pending messages so the closed input dialog
                ' disappears from the screen before the possibly long scan.
                Application.DoEvents()

                'getting selected value 
                Dim Selected_Value As String
                Selected_Value = frmInputBroj.SelBillNumberText

                ' 
                'searching 
                If frmInputBroj.SelBillNumberText <> "" Then
                    ' 
                    'setting seach 
                    Dim Grid_BroSTR As String
                    Dim Grid_BroSTR_FULL As String
                    Dim intX As Integer
                    Dim TotalRows As Integer
                    Dim NotifyForm As frm_Pub_MESSAGEBOX_TIMER

                    'total number of rows 
                    TotalRows = Me.UltraGrid_Main.Rows.Count

                    ' UltraGrid_Main.Rows holds only the top-level rows, so only bill headers are
                    ' searched, never item rows. The scan follows the grid's current sort order.
                    For intX = 0 To TotalRows - 1
                        ' Both the short and the full bill number are read as text for each row,
                        ' so the user may type either form. For example, an input equal to a row's
                        ' rz_broj matches even if rz_broj_full carries extra text around it. The
                        ' match is exact and case-sensitive, with no trimming.
                        Grid_BroSTR = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(intX).Cells("rz_broj").Value)
                        Grid_BroSTR_FULL = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(intX).Cells("rz_broj_full").Value)

                        If (Selected_Value = Grid_BroSTR Or Selected_Value = Grid_BroSTR_FULL) Then
                            ' 
                            'setting row 
                            Me.UltraGrid_Main.Rows(intX).Selected = True
                            ' Selecting and activating the row moves the grid to it.
                            ' AfterRowActivate then keeps it selected for the highlight colours.
                            Me.UltraGrid_Main.Rows(intX).Activate()

                            'refreshing main form 
                            Me.Refresh()
                            Application.DoEvents()

                            'displaying found data 
                            Call StartOption_ENTER()
                            ' StartOption_ENTER toggles expansion rather than forcing it open, so
                            ' a found bill that was already expanded gets collapsed. Exit Sub
                            ' stops at the first match and skips the not-found message below.
                            Exit Sub
                        End If
                    Next

                    ' Reached only after every top-level row was compared without a match,
                    ' including when the grid has no rows.
                    NotifyForm = New frm_Pub_MESSAGEBOX_TIMER(str_frmSearchBill_Msg_NO_BILL_PRESENT, Enum_MessageBox.MSG_ERROR)
                    NotifyForm.ShowDialog()
                Else
                    ' An empty input is reported as an error instead of being compared, because
                    ' the empty text would otherwise be tested against every row.
                    Dim NotifyForm As New frm_Pub_MESSAGEBOX_TIMER(str_frmSearchBill_Msg_EMPTY_BILL_NUMBER, Enum_MessageBox.MSG_ERROR)
                    NotifyForm.ShowDialog()
                End If

            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45814456" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the sort picker filled with the three sort choices. On OK it copies the chosen
    ''' SortIndex into the list object and rebinds the grid. Any other dialog result keeps the
    ''' current order.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try
            Dim frm_SortBy As New frm_Pub_LIST_SELECT_SORTBY

            'setting form selction type - stil redosljeda 
            frm_SortBy.SetData(Me.GetDatatable_REDOSLIJED())

            ' 
            frm_SortBy.ShowDialog()

            'od form-e se vrate indicesi prikaza
            If frm_SortBy.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The picker returns its selected row through sel_SortByRow. The SortIndex cell
                ' holds 1, 2 or 3 as built in GetDatatable_REDOSLIJED.
                Me.var_CurrentObj.SortBy_Index = CInt(frm_SortBy.sel_SortByRow.Cells("SortIndex").Value)

                ' Rebinding triggers InitializeLayout again, so besides re-sorting, this also
                ' resets the grid to appearance view 1 and the next PRIKAZ state to VIEW_2.
                Call RedisplayAndSort_DataSource_OnGrid()
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810006" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cycles the grid through five appearance routines: each call applies the routine for the
    ''' stored view and stores the next one. For example, after InitializeLayout stores VIEW_2,
    ''' three F4 presses apply views 2, 3 and 4; the fourth press applies view 5 and stores VIEW_1,
    ''' which wraps the cycle.
    ''' </summary>
    Public Sub StartOption_PRIKAZ()
        Try

            Select Case Me.enum_RacuniListView
                ' The view applied and the view stored always differ by one step. The enum field
                ' therefore never names the view currently on screen.
                Case Enum_Racuni_View_Index.VIEW_1
                    ' 
                    'setting default APPEARANCE for grid MAIN
                    Call mod_ultra_grid_racun_SetAppereance_BillList_MAIN_1(Me.UltraGrid_Main)
                    Me.enum_RacuniListView = Enum_Racuni_View_Index.VIEW_2

                Case Enum_Racuni_View_Index.VIEW_2
                    ' 
                    'setting default APPEARANCE for grid MAIN
                    Call mod_ultra_grid_racun_SetAppereance_BillList_MAIN_2(Me.UltraGrid_Main)
                    Me.enum_RacuniListView = Enum_Racuni_View_Index.VIEW_3

                Case Enum_Racuni_View_Index.VIEW_3
                    ' 
                    'setting default APPEARANCE for grid MAIN
                    Call mod_ultra_grid_racun_SetAppereance_BillList_MAIN_3(Me.UltraGrid_Main)
                    Me.enum_RacuniListView = Enum_Racuni_View_Index.VIEW_4

                Case Enum_Racuni_View_Index.VIEW_4
                    ' 
                    'setting default APPEARANCE for grid MAIN
                    Call mod_ultra_grid_racun_SetAppereance_BillList_MAIN_4(Me.UltraGrid_Main)
                    Me.enum_RacuniListView = Enum_Racuni_View_Index.VIEW_5

                Case Enum_Racuni_View_Index.VIEW_5
                    ' 
                    'setting default APPEARANCE for grid MAIN
                    Call mod_ultra_grid_racun_SetAppereance_BillList_MAIN_5(Me.UltraGrid_Main)
                    ' After view 5 the cycle wraps back to VIEW_1.
                    Me.enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("810034319" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Expands every row through a shared module routine, showing all item bands under every bill.
    ''' </summary>
    Public Sub StartOption_EXPAND_ALL()
        Try
            'expand sve redove 
            Call mod_ultra_grid_ExpandAll(Me.UltraGrid_Main)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810008" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Collapses every row through a shared module routine, leaving only bill headers visible.
    ''' </summary>
    Public Sub StartOption_COLLAPSE_ALL()
        Try
            'collapse sve redove 
            Call mod_ultra_grid_CollapseAll(Me.UltraGrid_Main)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810009" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles column headers for both bands together, using band 0's state as the source. If the
    ''' two bands were ever out of step, one call brings both to the opposite of band 0's previous
    ''' state.
    ''' </summary>
    Public Sub StartOption_SHOW_HEADERS()
        Try
            'prikazivanje header-a prikaza 
            If Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True Then

                ' Both bands are set in the same branch, so header visibility of bills and items
                ' always matches after this call.
                Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
                Me.UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = False
            Else


                Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
                Me.UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = True
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("45810010" + vbNewLine + ex.ToString)
        End Try
    End Sub

    'custom code for enter
    Public Sub StartOption_ENTER()
        Try

            ' Does nothing when no row is active, for example on an empty grid. Otherwise it flips
            ' Expanded on the active row, which can be either a bill header or an item row; for an
            ' item row with no children, no item band appears.
            If Not Me.UltraGrid_Main.ActiveRow Is Nothing Then
                'automatic 
                If Me.UltraGrid_Main.ActiveRow.IsExpanded Then
                    ' 
                    'collapse row 
                    Me.UltraGrid_Main.ActiveRow.Expanded = False
                Else
                    ' 
                    'expand row 
                    Me.UltraGrid_Main.ActiveRow.Expanded = True
                End If
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("4581346" + vbNewLine + ex.ToString)
        End Try
    End Sub

#Region "PRINT, PDF, EMAIL"

    ''' <summary>
    ''' Print entry point for the whole list. It first refuses silently when there are no item rows,
    ''' then asks whether to print with or without items, stores that choice in the list object, and
    ''' asks for the output target. Targets 1 to 5 map to POS print, A4 print, PDF, Excel and
    ''' e-mail; any other index, or Cancel in either dialog, does nothing.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try

            ' 
            'provjerava se da li ima racuna 
            If var_CurrentObj.ListaRacuna_StavkeDetails_Dview Is Nothing Then Exit Sub
            ' The guard checks the item view, not the header view. A list whose bills have no item
            ' rows is treated as empty and nothing opens.
            If var_CurrentObj.ListaRacuna_StavkeDetails_Dview.Count = 0 Then Exit Sub

            ' 
            'biranje da li se print-a i nacin da se printa bez stavki ili sa stavkama
            Dim frm_PrintSelect As New frm_Pub_LIST_SELECT_SMALL

            '1. select stil / vrste  ispisa SORTBY parametar
            frm_PrintSelect.enum_CurFormSelectListSmall = Enum_SelectListSmall.PRINT_RACUN_LISTA_STAVKE_BEZ_STAVKI

            '2. setting form
            frm_PrintSelect.SetData(Me.GetDatatable_PRINT_OPTIONS())

            ' 
            'FORM. form prikazana u moda ispisa po grupa 
            frm_PrintSelect.ShowDialog()

            ' Only OK continues. Cancelling the print-mode choice leaves PrintOption on the object
            ' unchanged from any earlier print.
            If frm_PrintSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                ' 
                'setting X na zadnju selekciju
                Dim PrintOption_ID As Integer
                Dim PrintOption_Name As String

                'getting values
                PrintOption_ID = CInt(frm_PrintSelect.sel_SortByRow.Cells("PrintOptionID").Value)
                ' The name is read alongside the ID but only the ID is stored. PrintOption = 1
                ' means without items and 2 means with items, as built in
                ' GetDatatable_PRINT_OPTIONS.
                PrintOption_Name = CStr(frm_PrintSelect.sel_SortByRow.Cells("PrintOptionName").Value)

                ' 
                'setting print option 
                '-------------------------------------
                Me.var_CurrentObj.PrintOption = PrintOption_ID
                '-------------------------------------

                Me.Refresh()
                ' Repaints before opening the target picker so the closed mode dialog is cleared
                ' from the screen.
                Application.DoEvents()

                ' 
                'printanje- start
                Dim FORM_PrintSelect As New frm_Pub_PRINT_SELECT

                'printanje 
                FORM_PrintSelect.ShowDialog()

                ' Repaints again after the target picker closes, before any long-running print or
                ' export starts.
                Me.Refresh()
                Application.DoEvents()

                ' 
                'finding out what is selected 
                Select Case FORM_PrintSelect.v_Selected_Index
                    ' The POS target is the only one whose routine reads PrintOption directly. A4,
                    ' PDF, Excel and e-mail pass the whole object along, so any use of PrintOption
                    ' in those happens inside the called routines.
                    Case 1
                        Call StartOption_PRINT_POS()

                    Case 2
                        Call StartOption_PRINT_A4()

                    Case 3
                        Call StartOption_CREATE_PDF()

                    Case 4
                        Call StartOption_CREATE_EXCEL()

                    Case 5
                        Call StartOption_EMAIL_SEND()
                End Select

            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("430076700" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses between two POS paths using the stored PrintOption. Option 1 sends the list without
    ''' items to the POS print form, seeded with the POS printer setting and the list's grand total.
    ''' Any other option opens the multi-print form, which receives the whole list object.
    ''' </summary>
    Public Sub StartOption_PRINT_POS()
        Try

            ' Only exactly 1 takes the summary path. Option 2, and any unexpected value, falls to
            ' the multi-print form.
            If Me.var_CurrentObj.PrintOption = 1 Then
                'ispis je single 
                Dim frmPrintPos As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Me.var_CurrentObj.TOT_Total)

                'printing selected index 
                Call frmPrintPos.SetPrintObjectAndIndex(Me.var_CurrentObj, Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO_BEZ_STAVKI)

                'start base print 
                frmPrintPos.ShowDialog()
            Else
                ' The multi-print form gets the same list object, including the sort and print
                ' option fields set earlier in this form.
                Dim frmMulitPrint As New frm_Pregledi_RACUN_List_MultiPrint

                'setting form 
                Call frmMulitPrint.SetData(Me.var_CurrentObj)

                'start gathering numbers for print 
                frmMulitPrint.ShowDialog()
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("430076701" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares an A4 print of the detailed list (the print index for the detailed list) and shows
    ''' the A4 form modally. StartPrint must run before ShowDialog so the form has data when it
    ''' appears.
    ''' </summary>
    Public Sub StartOption_PRINT_A4()
        Try

            Dim frm_prtA4 As New frm_Pub_PRINT_A4

            ' 
            '3. setting data for print
            Call frm_prtA4.StartPrint(Me.var_CurrentObj, Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO)

            '7. starting form 
            frm_prtA4.ShowDialog()

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("430076702" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a file name from the trimmed premises and device labels, the report title and the
    ''' period, then asks the PDF module to create the file. Unlike most handlers here, a failure is
    ''' also shown to the user in a message box before being logged.
    ''' </summary>
    Public Sub StartOption_CREATE_PDF()
        Try
            ' 
            'geting named for PDF file
            Dim FileName As String
            ' 
            'posljednje generirani racun dok nije otvoren period
            FileName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_RACUNI_DETALJNO + " "


            ' The period suffix repeats the logic of SetData's description. DNEVNO appends the
            ' day, PERIOD a day range, VRIJEME a day-and-minute range, and BROJEVI the numbers
            ' label and the bill range. For any other period type the name ends with the title and
            ' a trailing space.
            Select Case var_CurrentObj.enum_PeriodType

                Case Enum_Period_Type.DNEVNO
                    ' 
                    'setting date in filename
                    FileName = FileName + var_CurrentObj.Selected_Day.ToString("dd.MM.yyyy")

                Case Enum_Period_Type.PERIOD
                    FileName = FileName + var_CurrentObj.Selected_Day_START.ToString("dd.MM.yyyy") + "-" + var_CurrentObj.Selected_Day_END.ToString("dd.MM.yyyy")

                Case Enum_Period_Type.VRIJEME
                    FileName = FileName + var_CurrentObj.Selected_Day_START.ToString("dd.MM.yyyy HH:mm") + "-" + var_CurrentObj.Selected_Day_END.ToString("dd.MM.yyyy HH:mm")

                ' For example, a numbers list from 10 to 25 ends the name with the numbers label
                ' followed by " 10-25".
                Case Enum_Period_Type.BROJEVI
                    FileName = FileName + str_BROJEVI + " " + var_CurrentObj.BrRacuna_START.ToString + "-" + var_CurrentObj.BrRacuna_END.ToString()
            End Select

            ' Uses the detailed-list print index, the same one the A4 path uses, and passes the
            ' whole list object so the PDF follows its current sort.
            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO, FileName, Me.var_CurrentObj)

        Catch ex As Exception
            ' The raw exception message is shown to the user before logging, so failures such as
            ' an unwritable target are visible instead of only logged.
            Dim NotifyForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            NotifyForm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("430076703" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same file name rules as the PDF export, but the Excel module also receives the grid itself,
    ''' so the export can draw on the grid's current layout as well as the list object.
    ''' </summary>
    Public Sub StartOption_CREATE_EXCEL()
        Try
            ' 
            'geting named for Excel file
            Dim FileName As String

            ' 
            'posljednje generirani racun dok nije otvoren period
            FileName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_RACUNI_DETALJNO + " "

            ' This block must stay in step with the PDF and e-mail versions. Changing one period
            ' format here without the others gives the three exports differently named files for
            ' the same list.
            Select Case var_CurrentObj.enum_PeriodType

                Case Enum_Period_Type.DNEVNO
                    ' 
                    'setting date in filename
                    FileName = FileName + var_CurrentObj.Selected_Day.ToString("dd.MM.yyyy")

                Case Enum_Period_Type.PERIOD
                    FileName = FileName + var_CurrentObj.Selected_Day_START.ToString("dd.MM.yyyy") + "-" + var_CurrentObj.Selected_Day_END.ToString("dd.MM.yyyy")

                Case Enum_Period_Type.VRIJEME
                    FileName = FileName + var_CurrentObj.Selected_Day_START.ToString("dd.MM.yyyy HH:mm") + "-" + var_CurrentObj.Selected_Day_END.ToString("dd.MM.yyyy HH:mm")

                Case Enum_Period_Type.BROJEVI
                    FileName = FileName + str_BROJEVI + " " + var_CurrentObj.BrRacuna_START.ToString + "-" + var_CurrentObj.BrRacuna_END.ToString()
            End Select

            ' Passing UltraGrid_Main hands over the on-screen grid with its current column
            ' visibility and appearance view.
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO, FileName, Me.var_CurrentObj, UltraGrid_Main)

        Catch ex As Exception
            ' Errors are shown to the user and then logged, the same as in the PDF export.
            Dim NotifyForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            NotifyForm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("430076704" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same file name as the PDF export and passes it, with the detailed-list print
    ''' index and the list object, to the e-mail module.
    ''' </summary>
    Public Sub StartOption_EMAIL_SEND()
        Try
            ' 
            'geting named for PDF file
            Dim FileName As String

            ' 
            'posljednje generirani racun dok nije otvoren period
            FileName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_RACUNI_DETALJNO + " "

            ' Same period suffix rules as the PDF and Excel exports; keep all three identical.
            Select Case var_CurrentObj.enum_PeriodType

                Case Enum_Period_Type.DNEVNO
                    ' 
                    'setting date in filename
                    FileName = FileName + var_CurrentObj.Selected_Day.ToString("dd.MM.yyyy")

                Case Enum_Period_Type.PERIOD
                    FileName = FileName + var_CurrentObj.Selected_Day_START.ToString("dd.MM.yyyy") + "-" + var_CurrentObj.Selected_Day_END.ToString("dd.MM.yyyy")

                Case Enum_Period_Type.VRIJEME
                    FileName = FileName + var_CurrentObj.Selected_Day_START.ToString("dd.MM.yyyy HH:mm") + "-" + var_CurrentObj.Selected_Day_END.ToString("dd.MM.yyyy HH:mm")

                Case Enum_Period_Type.BROJEVI
                    FileName = FileName + str_BROJEVI + " " + var_CurrentObj.BrRacuna_START.ToString + "-" + var_CurrentObj.BrRacuna_END.ToString()
            End Select

            ' The name built above is handed to the e-mail module together with the list object.
            ' Any error it raises is shown in a message box and logged by the catch below.
            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO, FileName, Me.var_CurrentObj)

        Catch ex As Exception
            Dim NotifyForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            NotifyForm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("430076705" + vbNewLine + ex.ToString)
        End Try
    End Sub

#End Region

End Class
