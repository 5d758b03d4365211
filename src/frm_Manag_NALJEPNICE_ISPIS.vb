' Shows a caller-supplied article list in an UltraGrid so the user can sort, filter, search, cycle
' between five column layouts, open a read-only article card, and print labels for all listed
' articles or a hand-picked subset. SetData must run first: it stores the list in
' Var_CurrentList_Obj and binds its DataView, and every later sort, filter and search rewrites
' that view's Sort and RowFilter in place. After each such change RedisplayGridForeColor recolours
' the rows by active state and colour index. PC installs reach every action through F-keys and
' touch installs through buttons, and both call the same StartOption_ methods.
Imports Infragistics.Win.UltraWinGrid
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_GUI_MAIN
Imports BluePOSM.mod_PUBLIC_VARIABLES
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.mod_STARTUP
Imports BluePOSM.mod_ULTRAGRID_MAIN
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_PRINT_NALJEPNICA


Public Class frm_Manag_NALJEPNICE_ISPIS


    ''' <summary>
    ''' The article list being shown, assigned by SetData. Its Lista_DView is the grid's data
    ''' source, and its Sort, RowFilter and SortBy_/Filter_Main_ fields are rewritten in place by
    ''' every sort, filter and search below. Nearly every method dereferences it, so nothing here
    ''' works until SetData has run.
    ''' </summary>
    Public Var_CurrentList_Obj As cls_osn_ARTIKAL_List

    ''' <summary>
    ''' The column view currently shown. Only StartOption_PRIKAZ writes it, advancing it one step
    ''' per call from view 1 to 5 and then back to 1.
    ''' </summary>
    Private enum_RacuniListView As mod_CONSTANTS.Enum_Racuni_View_Index

    ''' <summary>
    ''' Filter choices for the filter dialog. CreateFilter_DTable builds them on the first
    ''' StartOption_FILTER call and they are reused afterwards, so the option texts are the ones in
    ''' effect at that first call.
    ''' </summary>
    Private FILTER_OPTIONS_dtable As DataTable

#Region "FORM INIT"

    ''' <summary>
    ''' Builds the controls, applies skin colours through Display_GUI and then language strings
    ''' through SetAllStaticStrings. No data is bound yet, so the grid stays empty until SetData is
    ''' called. Any failure here is only logged, which can leave a partly set-up form that still
    ''' opens.
    ''' </summary>
    Sub New()

        Try
            InitializeComponent()
            ' Display_GUI runs first because it also decides which buttons and hint labels are
            ' visible for PC or touch installs. SetAllStaticStrings then only fills in their
            ' texts.
            Display_GUI()
            SetAllStaticStrings()

            '*************************
            lbl_search.Text = ""

            '---------------------
            '           BLUE POS MENU
            '---------------------
            ' Ako je bluePOS toolbar aktiviran
            ' tada je border na formama Fixed
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                ' With the toolbar on, the form keeps a fixed single-line frame that the user
                ' cannot drag to resize; otherwise it is shown with no border at all.
                Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = FormBorderStyle.None
            End If


            '*******************
            ' ADVANCED SEARCH
            '******************
            If varConfig_ADVANCED_SEARCH = False Then
                ' Ako nije dopustena napredna pretraga
                ' Ostavi samo Search na stand By
                Panel_Pretraga.Visible = False
            End If

        Catch ex As Exception
            ' Construction errors go to the error log only and no message is shown.
            mod_log_ErrorFileWrite("7872320000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Keyboard entry point on PC installs. Each function key calls the same StartOption_ method as
    ''' the matching touch button, so an action behaves the same whichever way it is started.
    ''' </summary>
    Private Sub frm_Osnovno_ListBig_Artikli_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Try
            Select Case (e.KeyCode)
                Case Keys.F1
                    ' F1 moves to the next of the five column views.
                    StartOption_PRIKAZ()

                Case Keys.F2
                    StartOption_LISTA_ARTIKALA_REDOSLJED()

                Case Keys.F7
                    ' F7 opens the label printing choice, the main purpose of this form.
                    StartOption_PRINT_NALJEPNICE()

                Case Keys.F9
                    ' F9 looks up an article by barcode or code and selects its row.
                    StartOption_SEARCH_BY_BARCODE()

                Case Keys.F12
                    StartOption_FILTER()

                Case Keys.Enter
                    ' Enter opens the read-only card of the active row. With no active row,
                    ' GetSelectedArticle returns Nothing and nothing opens.
                    StartOption_LISTA_ARTIKALA_PREGLED_PODATAKA()

                Case Keys.Escape
                    ' Setting DialogResult on a form shown with ShowDialog closes it. Escape
                    ' closes with OK, while the touch Cancel button closes with Cancel, so the
                    ' caller can tell the two apart.
                    Me.DialogResult = Windows.Forms.DialogResult.OK

                Case Keys.F10
                    ' The calculator and calendar are shared forms held elsewhere in the program,
                    ' shown modally over this one.
                    memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    memFrm_Calendar.ShowDialog()


                Case Keys.F3

                Case Keys.F4

                Case Keys.F5

                Case Keys.F6

                Case Keys.F8


            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320001" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_Osnovno_ListBig_Artikli_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

        Try
            If Char.IsLetter(e.KeyChar) = False And Char.IsNumber(e.KeyChar) = False Then
                Return
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320002" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Must be called before the form is used. It binds the given list's DataView to the grid, then
    ''' sorts by code and shows only active articles, so every opening starts in the same state
    ''' whatever sort or filter the list object held before.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_osn_ARTIKAL_List)

        Try
            '****************
            ' MEM SET
            '****************
            Var_CurrentList_Obj = InObj

            ' Binding the DataView makes the grid build its rows and raise InitializeLayout,
            ' handled further down, which sets up the columns and applies a column view before the
            ' sort and filter below run.
            UltraGrid_Main.DataSource = Var_CurrentList_Obj.Lista_DView

            '*************
            '   SORT BY
            '************
            Var_CurrentList_Obj.SortBy_Index = 1   ' Po sifri
            ' Index 1 is the code sort in Apply_GridListSort, and CreateSortByList offers the same
            ' index numbers.
            Apply_GridListSort()


            '**************
            '   FILTER
            '*************
            Var_CurrentList_Obj.Filter_Main_Index = 1   ' Prikazi aktivne artikle
            Var_CurrentList_Obj.Filter_Main_Description = str_frmARTIKLIlist_FilterOption_AKTIVNI_ARTIKLI
            ' This matches option 1 of CreateFilter_DTable and is written directly, so the startup
            ' filter is identical to choosing "active articles" in StartOption_FILTER. The
            ' DataView drops every row whose ar_is_active is not 1.
            Var_CurrentList_Obj.Lista_DView.RowFilter = "ar_is_active = 1"
            lbl_filter.Text = str_PT_FILTER & " " & Var_CurrentList_Obj.Filter_Main_Description


            '*******************************
            ' CREATE   ROW   COUNT TEXT
            '*******************************
            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count

            ' Colours are reapplied after the filter because the set of rows the colouring loop
            ' visits has just changed.
            RedisplayGridForeColor()


        Catch ex As Exception
            ' The exception text goes through mod_public_Get_DBase_ErrorMessage to build the
            ' message shown in an error box. The full exception is then written to the log.
            Dim errorMsg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim memFrm As New frm_Pub_MESSAGEBOX(errorMsg, Enum_MessageBox.MSG_ERROR)
            memFrm.ShowDialog()
            mod_log_ErrorFileWrite("7872320003" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Kreiranje UI() 
    ''' iz Language Dictionary-a
    ''' </summary>
    Public Sub SetAllStaticStrings()

        ' Every text comes from the language module's public variables, with the title and
        ' headline sharing one string. Because the method only assigns texts, calling it again
        ' relabels the form after those variables change.
        Try
            '**************
            ' KREIRAJ FORM
            '**************
            Me.Text = frmManag_IspisNaljepnica_Headline
            lbl_main.Text = frmManag_IspisNaljepnica_Headline
            lbl_search_static.Text = str_frmARTIKLIlist_Search

            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Filter.Text = str_Btn_FILTER
            UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            UltraButton_SearchBarCode.Text = str_Btn_BARKOD_PRETRAGA
            UltraButton_Tisak.Text = str_Btn_ISPIS_NALJEPNICA
            UltraButton_PregledPodataka.Text = str_Btn_DETALJNI_PRIKAZ

            lab_F_options_1.Text = frmManag_IspisNaljepnica_Foption1
            lab_F_options_2.Text = frmManag_IspisNaljepnica_Foption2

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320004" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Turns Var_CurrentList_Obj.SortBy_Index into a DataView sort expression and a caption. Index
    ''' 1 sorts by ar_sifra, 2 by ar_naziv, 3 by ar_cijena_mpc_1 and 5 by ar_grupa_fk. Any other
    ''' index matches no case, so Sort, SortBy_Description and lbl_sortBy keep their old values, but
    ''' the colours are still redrawn. The valid indexes must stay in step with CreateSortByList.
    ''' </summary>
    Public Sub Apply_GridListSort()


        Try

            Select Case Var_CurrentList_Obj.SortBy_Index

                Case 1      ' SIFRA
                    ' A bare column name with no ASC or DESC suffix sorts ascending.
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_sifra"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_SIFRA

                Case 2      ' NAZIV
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_naziv"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV

                Case 3      ' CIJENA
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_cijena_mpc_1"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_CIJENA
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_CIJENA

                Case 5      ' GRUPA
                    ' Sorting by group uses the foreign key, so rows are ordered by group id, not
                    ' by the group name shown in ga_name.
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_grupa_fk"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_GRUPA

            End Select

            '*******************************
            '         MY RELOAD
            '*******************************
            RedisplayGridForeColor()

        Catch ex As Exception
            ' A failing sort is reported in an error box and logged, the same way as in SetData.
            Dim errorMsg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim memFrm As New frm_Pub_MESSAGEBOX(errorMsg, Enum_MessageBox.MSG_ERROR)
            memFrm.ShowDialog()
            mod_log_ErrorFileWrite("7872320005" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Builds the three filter options shown by StartOption_FILTER. The FilterIndex values are what
    ''' that method switches on: 0 for all, 1 for active, 2 for inactive. The FilterName text is
    ''' copied into Filter_Main_Description and the filter label.
    ''' </summary>
    Private Function CreateFilter_DTable() As DataTable

        Dim Returntable As New DataTable

        Returntable.Columns.Add("FilterIndex", Type.GetType("System.Int32"))
        Returntable.Columns.Add("FilterName", Type.GetType("System.String"))

        Returntable.Rows.Add(New Object() {0, str_frmARTIKLIlist_FilterOption_SVI_ARTIKLI})
        Returntable.Rows.Add(New Object() {1, str_frmARTIKLIlist_FilterOption_AKTIVNI_ARTIKLI})
        Returntable.Rows.Add(New Object() {2, str_frmARTIKLIlist_FilterOption_NEAKTIVNI_ARTIKLI})

        CreateFilter_DTable = Returntable


    End Function

    ''' <summary>
    ''' Recolours every row the grid currently holds. Inactive articles get the error fore colour
    ''' and active ones the normal colour, and the colour-index cell is painted in the colour its
    ''' own value names. Because these are per-row appearances, the method is rerun after every
    ''' sort, filter, search and bind. A failure on any row is logged and stops the loop, so later
    ''' rows keep their old colours.
    ''' </summary>
    Public Sub RedisplayGridForeColor()

        Try
            Dim temp As UltraGridRow            ' TEMP
            Dim TempColorIndex As Integer          ' BROJ BOJE
            Dim TempColorValue As Color            ' Vrijednost boje

            ' The loop walks the grid's rows, which follow the DataView's current RowFilter, so
            ' rows hidden by a filter are not touched.
            For Each temp In UltraGrid_Main.Rows

                '***************
                ' FONT COLOR
                '***************
                If mod_convert_data_DB_To_APP_Get_BOOLEAN(temp.Cells("ar_is_active").Value) = False Then
                    '**********
                    ' Neaktivni
                    '**********
                    temp.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_Error_ForeColor

                Else
                    '***********
                    '  Aktivni
                    '***********
                    temp.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor

                End If


                '***************
                ' CELL COLOR
                '***************
                TempColorIndex = mod_convert_data_DB_To_APP_Get_INTEGER(temp.Cells("ar_color_index").Value)
                ' The stored integer is cast to Enum_COLOR_INDEX and looked up. An index that
                ' yields Color.Empty means no colour, so the cell is reset to the grid default
                ' rather than keeping a colour set on an earlier pass.
                TempColorValue = mod_color_Get_COLOR_By_Index(CType(TempColorIndex, Enum_COLOR_INDEX))

                If TempColorValue.IsEmpty = False Then
                    '**************************
                    ' setirana FORE boja celije
                    '**************************
                    temp.Cells("ar_color_index").Appearance.ForeColor = TempColorValue
                Else
                    '***************
                    '  Reset cell
                    '***************
                    temp.Cells("ar_color_index").Appearance.ResetForeColor()
                End If


            Next

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320006" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Source table for the sort dialog. The SortIndex values 1, 2, 3 and 5 must match the cases in
    ''' Apply_GridListSort, because StartOption_LISTA_ARTIKALA_REDOSLJED writes the chosen SortIndex
    ''' straight into SortBy_Index. Index 4 has neither a row here nor a case there.
    ''' </summary>
    Public Function CreateSortByList() As DataTable

        Dim Returntable As New DataTable

        Returntable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        Returntable.Columns.Add("SortByName", Type.GetType("System.String"))

        Returntable.Rows.Add(New Object() {1, str_SortBy_SIFRA})
        Returntable.Rows.Add(New Object() {2, str_SortBy_NAZIV})
        Returntable.Rows.Add(New Object() {3, str_SortBy_CIJENA})
        Returntable.Rows.Add(New Object() {5, str_SortBy_GRUPA})

        CreateSortByList = Returntable


    End Function

    ''' <summary>
    ''' Applies skin colours and fonts through the shared SET_GUI_ helpers, then shapes the form for
    ''' the install type. PC installs fill the form with the grid, hide both button panels and every
    ''' touch button, and show the two F-key hint labels. Touch installs do the reverse. Only
    ''' visibility differs, since keys and buttons lead to the same StartOption_ methods.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            '*********************
            ' SET MAIN BACK COLOR
            '*********************
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_sortBy)
            ' The static search caption and the filter label reuse the sort-by label style, so all
            ' three captions look alike. lbl_search, which echoes the typed search text, uses the
            ' main label style instead.
            SET_GUI_FORMS_LABEL_SORTBY(lbl_search_static)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_filter)

            SET_GUI_FORMS_LABEL_MAIN(lbl_search)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            '***********
            '   GRID
            '**********
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)


            '**************
            '   BUTTONS
            '***************
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Prikaz)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Filter)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SearchBarCode)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PregledPodataka)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' Any program type other than PC takes the touch branch below.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                '******************************
                '              PC
                '******************************
                UltraGrid_Main.Dock = DockStyle.Fill

                ' Docking to Fill just above lets the grid take the space these hidden panels
                ' would otherwise occupy.
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                UltraButton_Redoslijed.Visible = False
                UltraButton_Prikaz.Visible = False
                UltraButton_Filter.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_SearchBarCode.Visible = False
                UltraButton_Keyboard.Visible = False

                UltraButton_PregledPodataka.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True

            Else

                '******************************
                '              TOUCH
                '******************************
                UltraButton_Redoslijed.Visible = True
                UltraButton_Prikaz.Visible = True
                UltraButton_Filter.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_SearchBarCode.Visible = True
                UltraButton_Keyboard.Visible = True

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
            mod_log_ErrorFileWrite("7872320007" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Funkcija koja vraca currently selected object
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetSelectedArticle() As cls_osn_ARTIKAL_Item

        ' Returns Nothing in two cases: when there is no active row, or when any exception occurs
        ' while reading the cells, such as a missing column. The catch does not log, so callers
        ' only ever see Nothing and must test for it.
        Try
            '*********
            ' SELECT
            '*********

            '****************************
            '   SIMPLE CHECK IF ACTIVEROW
            '****************************
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                ' Each column of the active row is copied into a new cls_osn_ARTIKAL_Item through
                ' the DB-to-app converters. The item carries the joined names of category, VAT
                ' group and article group alongside their ids.
                Dim TempObj_TARGET As New cls_osn_ARTIKAL_Item

                ' ar_id_pk becomes id. StartOption_LISTA_ARTIKALA_PREGLED_PODATAKA later uses that
                ' id to pick this article's touch-screen groups.
                TempObj_TARGET.id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_id_pk").Value)
                TempObj_TARGET.sifra = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_sifra").Value)
                TempObj_TARGET.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_kpd_sifra").Value)
                TempObj_TARGET.barcode = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_barcode").Value)
                TempObj_TARGET.naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
                TempObj_TARGET.jmj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_jmj").Value)

                TempObj_TARGET.Kategorija_ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_kat_id_fk").Value)
                TempObj_TARGET.Kategorija_Name = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("syak_name").Value)

                TempObj_TARGET.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_pdv_fk").Value)
                TempObj_TARGET.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("gpdv_name").Value)
                ' The percentage is read as a Double, like all prices and ar_povratna_naknada. The
                ' minimum quantity, colour, size and kalo columns are read as integers.
                TempObj_TARGET.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("gpdv_postotak").Value)


                TempObj_TARGET.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_vpc").Value)
                TempObj_TARGET.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_1").Value)
                TempObj_TARGET.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_2").Value)
                TempObj_TARGET.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_3").Value)

                TempObj_TARGET.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_min_kol").Value)

                TempObj_TARGET.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_grupa_fk").Value)
                TempObj_TARGET.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ga_name").Value)

                TempObj_TARGET.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value)

                TempObj_TARGET.opis = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_description").Value)
                TempObj_TARGET.active = mod_convert_data_DB_To_APP_Get_BOOLEAN(UltraGrid_Main.ActiveRow.Cells("ar_is_active").Value)

                TempObj_TARGET.index_color = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_color_index").Value)
                TempObj_TARGET.index_size = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_size_index").Value)

                TempObj_TARGET.kalo = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_kalo").Value)

                Return TempObj_TARGET
            Else
                Return Nothing
            End If

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Stacks five equal buttons in the up/down panel, with var_RazmakIzmedjuBotuna pixels between
    ''' them. For example, with a 500-pixel panel and a 5-pixel gap the height is (500 - 4*5) / 5 =
    ''' 96 and the tops fall at 0, 101, 202, 303 and 404. The keyboard button comes last and is
    ''' stretched to the panel bottom, here 500 - 404 = 96.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize

        Try
            Dim NumberOfButtons As Integer = 5
            Dim Buttons_Panel_Height As Integer = Panel_Buttons_UpDown.Height
            ' The division gives a Double that is converted to Integer on assignment, so it rounds
            ' instead of truncating. A 503-pixel panel gives 96.6, stored as 97.
            Dim Buttons_New_Height As Integer = (Buttons_Panel_Height - (NumberOfButtons - 1) * var_RazmakIzmedjuBotuna) / NumberOfButtons

            UltraButton_page_up.Height = Buttons_New_Height
            UltraButton_up.Height = Buttons_New_Height
            UltraButton_down.Height = Buttons_New_Height
            UltraButton_page_down.Height = Buttons_New_Height
            UltraButton_Keyboard.Height = Buttons_New_Height

            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, (Buttons_New_Height) + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * Buttons_New_Height) + (2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * Buttons_New_Height) + (3 * var_RazmakIzmedjuBotuna))
            UltraButton_Keyboard.Location = New Point(UltraButton_Keyboard.Location.X, (4 * Buttons_New_Height) + (4 * var_RazmakIzmedjuBotuna))

            ' Recomputed from the keyboard button's final top so the five buttons and four gaps
            ' exactly fill the panel height despite rounding. In the 503-pixel case the tops are
            ' 0, 102, 204, 306 and 408, and the keyboard button gets 503 - 408 = 95.
            UltraButton_Keyboard.Height = Buttons_Panel_Height - UltraButton_Keyboard.Location.Y

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320008" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same scheme across the bottom panel for seven buttons, left to right: sort, view,
    ''' filter, details, barcode search, print and cancel. With a 700-pixel width and a 4-pixel gap,
    ''' the width is (700 - 6*4) / 7 = 96.57, stored as 97, and the left edges fall at 0, 101, 202,
    ''' 303, 404, 505 and 606.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize

        Try
            Dim NumberOfButtons As Integer = 7
            Dim Buttons_Panel_Width As Integer = Panel_Bottom_Buttons.Width
            Dim Buttons_Panel_Height As Integer = Panel_Bottom_Buttons.Height
            Dim Buttons_New_Width As Integer = (Buttons_Panel_Width - (NumberOfButtons - 1) * var_RazmakIzmedjuBotuna) / NumberOfButtons

            UltraButton_Redoslijed.Width = Buttons_New_Width
            UltraButton_Prikaz.Width = Buttons_New_Width
            UltraButton_Filter.Width = Buttons_New_Width
            UltraButton_PregledPodataka.Width = Buttons_New_Width
            UltraButton_SearchBarCode.Width = Buttons_New_Width
            UltraButton_Tisak.Width = Buttons_New_Width
            UltraButton_Cancel.Width = Buttons_New_Width

            '************************
            '        Location
            '************************
            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_Prikaz.Location = New Point(Buttons_New_Width + var_RazmakIzmedjuBotuna, UltraButton_Prikaz.Location.Y)
            UltraButton_Filter.Location = New Point((2 * Buttons_New_Width) + (2 * var_RazmakIzmedjuBotuna), UltraButton_Filter.Location.Y)
            UltraButton_PregledPodataka.Location = New Point((3 * Buttons_New_Width) + (3 * var_RazmakIzmedjuBotuna), UltraButton_PregledPodataka.Location.Y)
            UltraButton_SearchBarCode.Location = New Point((4 * Buttons_New_Width) + (4 * var_RazmakIzmedjuBotuna), UltraButton_SearchBarCode.Location.Y)
            UltraButton_Tisak.Location = New Point((5 * Buttons_New_Width) + (5 * var_RazmakIzmedjuBotuna), UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point((6 * Buttons_New_Width) + (6 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)
            ' Cancel is resized after it is placed so the row always ends exactly at the panel's
            ' right edge, absorbing any rounding. In the 700-pixel example it becomes 700 - 606 =
            ' 94 wide.
            UltraButton_Cancel.Width = Buttons_Panel_Width - UltraButton_Cancel.Location.X


        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320009" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Centres the search caption and the search text around the panel's middle, with 4 pixels on
    ''' either side. For a 400-pixel panel Half is 200, so lbl_search starts at 204, and a 120-wide
    ''' lbl_search_static starts at 76 so that its right edge sits at 196.
    ''' </summary>
    Private Sub Panel_Pretraga_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Pretraga.Resize

        Try
            Dim Half As Double = Panel_Pretraga.Width / 2


            lbl_search.Location = New Point(4 + Half, 0)
            lbl_search_static.Location = New Point(Half - lbl_search_static.Width - 4, 0)

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320010" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Places the sort caption left of centre and the filter caption right of centre, 100 pixels
    ''' out on each side. For an 800-pixel panel the middle is 400, so lbl_sortBy ends at 300 and
    ''' lbl_filter starts at 500. The sort label's current width is used, so a longer caption grows
    ''' to the left.
    ''' </summary>
    Private Sub panel_uppertext_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel_uppertext.Resize

        Try
            Dim HalfOfPanel As Double = panel_uppertext.Width / 2
            Dim NewLocationX_1 As Integer = HalfOfPanel - 100 - lbl_sortBy.Width
            Dim NewLocationX_2 As Integer = HalfOfPanel + 100


            lbl_sortBy.Location = New Point(NewLocationX_1, 0)
            lbl_filter.Location = New Point(NewLocationX_2, 0)


        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320011" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "TOUCH BUTTONS"

    ''' <summary>
    ''' Handles all four scroll buttons. The clicked button's Name is the only thing passed to
    ''' mod_ultra_grid_NavigateBtnPresseed to tell them apart, so renaming any of these buttons
    ''' changes what that helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click, UltraButton_down.Click

        Try
            ' Sto se desilo?
            Dim Temp_BUTTON As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, Temp_BUTTON.Name)

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320012" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Touch counterpart of F2. Both routes end in StartOption_LISTA_ARTIKALA_REDOSLJED, so the
    ''' sort behaviour lives in one place.
    ''' </summary>
    Private Sub UltraButton_Redoslijed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click

        Try
            StartOption_LISTA_ARTIKALA_REDOSLJED()

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320013" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Touch counterpart of F12, the filter choice.
    ''' </summary>
    Private Sub UltraButton_Filter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Filter.Click


        Try
            StartOption_FILTER()

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320014" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Touch counterpart of F1, which cycles the column views.
    ''' </summary>
    Private Sub UltraButton_Prikaz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Prikaz.Click

        Try

            StartOption_PRIKAZ()

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320015" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Touch counterpart of F7, label printing.
    ''' </summary>
    Private Sub UltraButton_Tisak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click

        Try
            StartOption_PRINT_NALJEPNICE()

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320016" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Touch replacement for typing into the grid. The text entered on the full on-screen keyboard
    ''' replaces whatever lbl_search held, rather than being appended as in UltraGrid_Main_KeyPress,
    ''' and is then searched as a whole.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click

        Try

            '*************************
            ' PRIKAZI FULL KEYBOARD
            ' I SELECTAJ RED SA UNESENIM TEXTOM
            '************************
            memFrm_Touch_Keyboard_FULL.SetData("", 50, str_frmARTIKLIlist_KeyboardMsg)

            memFrm_Touch_Keyboard_FULL.ShowDialog()


            ' A cancelled keyboard leaves both the search text and the current filter untouched.
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then

                '**********************************
                ' SELECTIRAJ PRETRAZENI RED
                '**********************************
                lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                ' In advanced mode this filters the grid. Otherwise it only moves the selection to
                ' a row whose name starts with the text.
                Grid_START_SEARCH_MAIN(lbl_search.Text)

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320017" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Touch counterpart of Enter, which opens the read-only article card.
    ''' </summary>
    Private Sub UltraButton_PregledPodataka_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_PregledPodataka.Click

        Try
            StartOption_LISTA_ARTIKALA_PREGLED_PODATAKA()

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320018" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Touch counterpart of F9, the barcode or code lookup.
    ''' </summary>
    Private Sub UltraButton_SearchBarCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_SearchBarCode.Click

        Try
            StartOption_SEARCH_BY_BARCODE()

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320019" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click

        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320020" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "ULTRAGRID"

    ''' <summary>
    ''' Forecolor Pravila:
    ''' 1. Selektirani red, error red i active neved red
    ''' 2. Selektirani red, error red i active vec red
    ''' 3. Selektirani red, normal red i active neved red
    ''' 4. Selektirani red, normal red i active vec red
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate

        ' Keeps the highlighted row in step with the active row and picks the selected-row colours
        ' by whether that article is active. SelectedRowAppearance is a single layout-wide
        ' setting, so it is rewritten on every activation; otherwise an inactive article could be
        ' highlighted in the colours left from the previous row. StartOption_FILTER also calls
        ' this directly with Nothing arguments. When there is no active row, the first line throws
        ' and the error is only logged.
        Try

            '****************
            ' AFTER SELECT
            '****************
            UltraGrid_Main.ActiveRow.Selected = True

            If mod_convert_data_DB_To_APP_Get_BOOLEAN(UltraGrid_Main.ActiveRow.Cells("ar_is_active").Value) = False Then
                '**********************************
                ' selektirani error red - vec neaktivan
                '**********************************
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_ForeColor
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_BackColor
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_BackColor2


            Else
                '**************************************
                ' selektirani normal red - naredba
                '**************************************
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320021" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the grid lays out its bound data. The helper first hides every column and makes it
    ''' read-only. Seventeen columns then each get a header text, a format string, a width, two
    ''' alignments and a running number from 0 to 16. StartOption_PRIKAZ is called at the end
    ''' because otherwise every column would stay hidden.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout

        Try
            '*******************************************************
            '           FIRST MAKE ALL GRID COLUMNS UNVISIBLE
            '*******************************************************
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            '*****************************
            ' SET TEXT FOR COLUMN HEADER
            '*****************************
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            ' Only column headers are shown. The band header is hidden, and the row count goes
            ' into the grid caption instead.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True



            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA_SHORT, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_barcode", str_GridHeader_BAR_CODE, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 170, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_description", str_GridHeader_OPIS, "", 170, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 40, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 4)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "syak_name", str_GridHeader_KATEGORIJA_SHORT, "", 40, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 5)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA, "", 100, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 6)

            ' Price and amount columns pass "N2", the .NET two-decimal numeric format string,
            ' while text columns pass an empty one.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_vpc", str_GridHeader_VPC, "N2", 80, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 7)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 90, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 8)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_1", str_GridHeader_MPC_1, "N2", 90, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 9)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_2", str_GridHeader_MPC_2, "N2", 90, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 10)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_3", str_GridHeader_MPC_3, "N2", 90, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 11)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_povratna_naknada", str_GridHeader_P_NAK, "N2", 60, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 12)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_min_kol", str_GridHeader_MIN_KOL, "N2", 60, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 13)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_color_index", str_GridHeader_BOJA, "", 30, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 14)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_size_index", str_GridHeader_VEL, "", 30, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 15)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_is_active_str", str_GridHeader_AKT, "", 30, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 16)


            '*******************************
            '   Set Text for title of grid
            '*******************************
            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count

            '**************
            ' REFRESH GRID
            '**************
            StartOption_PRIKAZ()

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320022" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Each SETVIEW method first hides every column of band 0, then unhides and sizes its own set,
    ''' so switching views never leaves a column from the previous view visible. View 1 shows nine
    ''' columns, ending with ar_is_active_str. The widths set here override the ones from
    ''' InitializeLayout; ar_naziv, for example, goes from 170 to 180.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_1()

        Try

            ' The count is read from the bound band, so the hiding loop covers every column in it,
            ' including columns that no view names.
            Dim NumberOfColumns As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim Lp As Integer

            '********************************
            '   ALL COLUMNS UNVISIBLE
            '********************************
            For Lp = 0 To NumberOfColumns - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(Lp).Hidden = True
            Next

            '*************************************
            '        RESTAMPA GRID - View 1
            '*************************************
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Hidden = False

            ' Column Width
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 180
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Width = 40
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Width = 70
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Width = 90
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_vpc").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Width = 40

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320023" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' View 2 shows seven columns. It leads with ar_barcode instead of ar_sifra, which stays
    ''' hidden, and shows all three ar_cijena_mpc_ columns side by side with ar_cijena_vpc and
    ''' gpdv_name.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_2()

        Try

            Dim NumberOfColumns As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim Lp As Integer

            '****************************
            '   ALL COLUMNS UNVISIBLE
            '****************************
            For Lp = 0 To NumberOfColumns - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(Lp).Hidden = True
            Next

            '******************************
            '      SET Histogram - View 2
            '******************************
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_2").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_3").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 170
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_vpc").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Width = 90
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 90
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_2").Width = 90
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_3").Width = 90


        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320024" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' View 3 is the narrowest, with five columns: ar_sifra, ar_naziv, ar_cijena_mpc_1,
    ''' ar_povratna_naknada and ar_min_kol.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_3()

        Try
            Dim NumberOfColumns As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim Lp As Integer

            '*******************************
            '   ALL COLUMNS UNVISIBLE
            '******************************
            For Lp = 0 To NumberOfColumns - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(Lp).Hidden = True
            Next

            '****************************
            '     SET Histogram - View 3
            '****************************
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_povratna_naknada").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_min_kol").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 170
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_povratna_naknada").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_min_kol").Width = 50

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320025" & vbNewLine & ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' View 4 shows ten columns and is the only view that shows ar_color_index and ar_size_index;
    ''' the colour cell is the one RedisplayGridForeColor paints. ar_is_active_str is made visible
    ''' but is given no width here, so it keeps whatever width it last had.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_4()

        Try
            Dim NumberOfColumns As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim Lp As Integer

            '******************************
            '  ALL COLUMNS UNVISIBLE
            '******************************
            For Lp = 0 To NumberOfColumns - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(Lp).Hidden = True
            Next

            '******************************
            '       SET Histogram - View 4
            '******************************
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_color_index").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_size_index").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 210

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Width = 40
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_color_index").Width = 35
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_size_index").Width = 30

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320026" & vbNewLine & ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' View 5 shows nine columns and is the only view with ar_description, next to both ar_sifra
    ''' and ar_barcode. It is the last view before StartOption_PRIKAZ wraps back to view 1.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_5()

        Try

            Dim NumberOfColumns As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim Lp As Integer

            '********************************
            '        sva polja nevidljiva
            '********************************
            For Lp = 0 To NumberOfColumns - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(Lp).Hidden = True
            Next

            '********************************
            '           HISTOGRAM - VIEW 5
            '********************************

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_description").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_min_kol").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Hidden = False

            '********************************
            '          SIRINE COLUMNS
            '********************************
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 160
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_description").Width = 180
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Width = 70
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 70
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_min_kol").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Width = 30

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320027" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Tekst pretrage kao doslovna vrijednost u LIKE izrazu RowFiltera
    ''' </summary>
    Private Function EscapeRowFilterLikeText(ByVal in_text As String) As String

        ' Returns text that a DataView LIKE pattern treats literally. A Nothing input becomes an
        ' empty string, so the caller still builds a valid expression.
        If in_text Is Nothing Then
            Return ""
        End If

        ' A quote is doubled so it cannot end the string literal, and each of the LIKE special
        ' characters [, ], * and % is wrapped in brackets so it matches itself. For example, 50%
        ' [A] becomes 50[%] [[]A[]], and O'Neil becomes O''Neil.
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In in_text
            Select Case ch
                Case "'"c
                    sb.Append("''")
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case Else
                    sb.Append(ch)
            End Select
        Next

        Return sb.ToString

    End Function

    ''' <summary>
    ''' Runs a search for the given text, which is the whole accumulated search text rather than one
    ''' keystroke. In advanced mode it rewrites the RowFilter to keep rows whose name or code
    ''' contains the text anywhere, then updates the row-count caption and recolours. Otherwise it
    ''' leaves the rows alone and asks the grid helper to select a row by the text's start in
    ''' ar_naziv.
    ''' </summary>
    Public Sub Grid_START_SEARCH_MAIN(ByVal search_text As String)


        Try


            If varConfig_ADVANCED_SEARCH = True Then

                '******************************
                '      ADVANCED SEARCH
                '******************************

                '********************************
                '    FILTER GRID BY NAZIV OR SIFRA
                '********************************
                Dim safe_text As String = EscapeRowFilterLikeText(search_text)
                ' This filter replaces whatever RowFilter was set before, including the active or
                ' inactive choice from StartOption_FILTER, so a search runs over every article in
                ' the list. Searching for ab produces ar_naziv LIKE'%ab%'OR ar_sifra LIKE'%ab%'.
                Var_CurrentList_Obj.Lista_DView.RowFilter = "ar_naziv LIKE'%" & safe_text & "%'" & _
                                                        "OR ar_sifra LIKE'%" & safe_text & "%'"

                ' Row.Count
                UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count

                ' Additional Forecolor
                RedisplayGridForeColor()

            Else

                '******************************
                '           KONTROLE
                '******************************

                '***********************************
                ' SELECTION ON FIRST LETTER IS ACTIVE
                '***********************************
                mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "ar_naziv", search_text)

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320028" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Typing into the grid builds the search. In advanced mode each printable character is
    ''' appended to lbl_search and the whole text is searched again, so typing m and then l filters
    ''' first on "m" and then on "ml". Control characters such as Backspace are skipped here and
    ''' handled in UltraGrid_Main_KeyUp. Without advanced search, each key only passes that single
    ''' character to the first-letter selection helper.
    ''' </summary>
    Private Sub UltraGrid_Main_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress

        Try
            If varConfig_ADVANCED_SEARCH = True Then

                '***************
                '   SEARCH
                '***************
                If Char.IsControl(e.KeyChar) = False Then

                    '********************************
                    '   FILTER GRID BY NAZIV OR SIFRA
                    '********************************
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_MAIN(lbl_search.Text)

                End If
            Else

                '****************
                '   CONTROLS
                '***************

                '***********************************
                ' SELECTION ON FIRST LETTER IS ACTIVE
                '***********************************
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320029" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Backspace removes the last character of the search text and searches again, so "ml" goes
    ''' back to "m". When the text is already empty nothing happens and the filter stays as it is.
    ''' Deleting the final character runs the search once more with an empty string.
    ''' </summary>
    Private Sub UltraGrid_Main_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraGrid_Main.KeyUp

        '************************
        '   ONLY IN CASE SEARCH
        '************************
        Try
            If varConfig_ADVANCED_SEARCH = True Then
                Select Case e.KeyValue

                    Case Keys.Back

                        If lbl_search.Text <> "" Then
                            lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                            Grid_START_SEARCH_MAIN(lbl_search.Text)
                        End If

                End Select

            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320030" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "OPTIONS"

    ''' <summary>
    ''' Shows the sort dialog fed by CreateSortByList. On OK, the chosen row's SortIndex goes
    ''' straight into SortBy_Index and Apply_GridListSort rebuilds the sort, so any index added to
    ''' that list needs a matching case there. Cancelling leaves the sort unchanged.
    ''' </summary>
    Public Sub StartOption_LISTA_ARTIKALA_REDOSLJED()

        Try
            Dim formSelectListSmall As New frm_Pub_LIST_SELECT_SORTBY
            formSelectListSmall.SetData(CreateSortByList)
            formSelectListSmall.ShowDialog()

            If formSelectListSmall.DialogResult = Windows.Forms.DialogResult.OK Then
                '*******
                '   SET
                '*********
                Var_CurrentList_Obj.SortBy_Index = formSelectListSmall.sel_SortByRow.Cells("SortIndex").Value
                Apply_GridListSort()
            End If

        Catch ex As Exception
            Dim errorMsg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim memFrm As New frm_Pub_MESSAGEBOX(errorMsg, Enum_MessageBox.MSG_ERROR)
            memFrm.ShowDialog()
            mod_log_ErrorFileWrite("7872320031" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Finds an article by scanned barcode or by code. In advanced mode the search text and the
    ''' whole RowFilter are cleared first, so the lookup covers every row in the list, including
    ''' rows hidden earlier by StartOption_FILTER. The barcode is tried first; if it is empty or not
    ''' found, the code is tried; if both miss, a timed error box appears.
    ''' </summary>
    Public Sub StartOption_SEARCH_BY_BARCODE()

        Try

            '*************************
            ' MEM CLEAR TEXT
            '*************************
            If varConfig_ADVANCED_SEARCH = True Then
                lbl_search.Text = ""
                Var_CurrentList_Obj.Lista_DView.RowFilter = ""
            End If

            ' The caption is recounted after the filter may have been cleared, so it shows the
            ' number of rows the lookup will search.
            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count ' REFRESH GRID
            Me.Refresh()
            ' Refresh and DoEvents let the grid redraw before the modal dialog takes over the
            ' message loop.
            Application.DoEvents()

            Dim frm_bS As New frm_Osnovno_ARTIKLI_BARCODE_Search
            frm_bS.ShowDialog()

            If frm_bS.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim keyboardRetStr_Barcode As String = frm_bS.CurrentBarCode
                Dim keyboardRetStr_Sifra As String = frm_bS.CurrentSifra

                '*******************************
                ' IF NO TEXT RETURN
                '*******************************
                If keyboardRetStr_Barcode = "" And keyboardRetStr_Sifra = "" Then
                    ' When both fields are empty the method returns here, before the recolouring
                    ' at its end.
                    Exit Sub
                End If

                '**********************
                '   SELECTED
                '**********************
                Dim article_found As Boolean = False

                If keyboardRetStr_Barcode <> "" Then
                    '********************************
                    ' BARKOD PRETRAGA
                    '********************************
                    article_found = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_barcode", keyboardRetStr_Barcode)

                End If

                If article_found = False Then
                    '********************************
                    ' SIFRA PRETRAGA
                    '********************************
                    article_found = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_sifra", keyboardRetStr_Sifra)

                End If

                If article_found = False Then
                    '**********************************
                    '  ARTIKAL NIJE PRONADJEN U LISTI
                    '**********************************
                    Dim memFrm As New frm_Pub_MESSAGEBOX_TIMER(str_frmARTIKLIlist_ArticleWithBarCodeDontExists, Enum_MessageBox.MSG_ERROR)
                    memFrm.ShowDialog()
                End If
            End If

            RedisplayGridForeColor()

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320032" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Advances to the next column view in the fixed cycle 1, 2, 3, 4, 5, 1 and records it in
    ''' enum_RacuniListView. Each case names the view currently shown and applies the following one,
    ''' so from view 3 the next call applies SETVIEW_4. A value that matches none of the cases falls
    ''' to Case Else and shows view 1. InitializeLayout also calls this, so each new layout moves
    ''' the view one step.
    ''' </summary>
    Public Sub StartOption_PRIKAZ()
        Try
            '*******************************
            '       ENUM GRID VIEW
            '*******************************
            Select Case enum_RacuniListView

                Case Enum_Racuni_View_Index.VIEW_1
                    '************************************
                    '   VIEW 1 - SKOK NA VIEW 2
                    '************************************
                    UltraGrid_Main_SETVIEW_2()

                    '****************************
                    '   SET NEW ENUM_VIEW_INDEX
                    '****************************
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_2


                Case Enum_Racuni_View_Index.VIEW_2
                    '************************************
                    '   VIEW 2 - SKOK NA VIEW 3
                    '************************************
                    UltraGrid_Main_SETVIEW_3()

                    '****************************
                    '   SET NEW ENUM_VIEW_INDEX
                    '****************************
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_3

                Case Enum_Racuni_View_Index.VIEW_3
                    '************************************
                    '   VIEW 3 - SKOK NA VIEW 4
                    '************************************
                    UltraGrid_Main_SETVIEW_4()

                    '****************************
                    '   SET NEW ENUM_VIEW_INDEX
                    '****************************
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_4

                Case Enum_Racuni_View_Index.VIEW_4
                    '************************************
                    '   VIEW 4 - SKOK NA VIEW 5
                    '************************************
                    UltraGrid_Main_SETVIEW_5()

                    '****************************
                    '   SET NEW ENUM_VIEW_INDEX
                    '****************************
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_5

                Case Enum_Racuni_View_Index.VIEW_5
                    '************************************
                    '   VIEW 5 - SKOK NA VIEW 1
                    '************************************
                    UltraGrid_Main_SETVIEW_1()

                    '****************************
                    '   SET NEW ENUM_VIEW_INDEX
                    '****************************
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1

                Case Else
                    '*******************************
                    '       DEFAULT VIEW 1
                    '*******************************
                    UltraGrid_Main_SETVIEW_1()

                    '****************************
                    '   SET NEW ENUM_VIEW_INDEX
                    '****************************
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320033" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Lets the user choose all, active or inactive articles. The chosen index and name are stored
    ''' on the list object and then mapped to a RowFilter. Afterwards the caption, row count,
    ''' selected-row colours and row colours are refreshed in that order. Cancelling changes
    ''' nothing, and choosing an option replaces any search filter in place.
    ''' </summary>
    Public Sub StartOption_FILTER()

        Try

            If FILTER_OPTIONS_dtable Is Nothing Then
                FILTER_OPTIONS_dtable = CreateFilter_DTable()
            End If

            Dim formSelectListSmall As New frm_Pub_LIST_SELECT_SMALL
            formSelectListSmall.enum_CurFormSelectListSmall = Enum_SelectListSmall.LISTA_ARTIKALA_FILTER
            formSelectListSmall.SetData(FILTER_OPTIONS_dtable)
            formSelectListSmall.ShowDialog()

            ' Repaints this form as soon as the dialog closes, before any filtering work starts.
            Me.Refresh()
            Application.DoEvents()

            If formSelectListSmall.DialogResult = Windows.Forms.DialogResult.OK Then

                '************
                ' MEM SET
                '*************
                Dim sel_FILTER_index As String = formSelectListSmall.sel_SortByRow.Cells("FilterIndex").Value
                Dim sel_FILTER_name As String = formSelectListSmall.sel_SortByRow.Cells("FilterName").Value
                Var_CurrentList_Obj.Filter_Main_Index = sel_FILTER_index
                Var_CurrentList_Obj.Filter_Main_Description = sel_FILTER_name

                ' Option 1 keeps rows with ar_is_active = 1 and option 2 keeps rows with
                ' ar_is_active = 0. Anything else, including option 0, clears the filter so every
                ' row shows.
                Select Case sel_FILTER_index

                    Case 1 ' AKTIVNI ARTIKLI
                        Var_CurrentList_Obj.Lista_DView.RowFilter = "ar_is_active = 1"

                    Case 2 ' NEAKTIVNI ARTIKLI
                        Var_CurrentList_Obj.Lista_DView.RowFilter = "ar_is_active = 0"

                    Case Else  ' SVI ARTIKLI
                        Var_CurrentList_Obj.Lista_DView.RowFilter = ""

                End Select

                '*************
                '  REFRESH
                '*************
                lbl_filter.Text = str_PT_FILTER & " " & Var_CurrentList_Obj.Filter_Main_Description

                '********************
                'UPDATE ROWSELECT TEXT 
                '********************
                UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count


                '*******************************
                '         MY RELOAD
                '*******************************
                UltraGrid_Main_AfterRowActivate(Nothing, Nothing)

                '********************************
                '           FORE COLOR
                '********************************
                RedisplayGridForeColor()
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("7872320034" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the read-only article card for the active row and does nothing when GetSelectedArticle
    ''' returns Nothing. On touch installs the card also receives the article's touch-screen groups:
    ''' all group links are loaded from the database and then narrowed to the rows for this
    ''' article's id. The card is a new form on each call and is disposed once it closes.
    ''' </summary>
    Public Sub StartOption_LISTA_ARTIKALA_PREGLED_PODATAKA()

        Try
            Dim TempObj As cls_osn_ARTIKAL_Item = GetSelectedArticle()

            If TempObj IsNot Nothing Then
                Dim memFrm As New frm_Osnovno_ARTIKLI_Item
                memFrm.DisplayCurrentData(TempObj, Enum_DialogMode.VIEW_READONLY)

                '*********************************************
                ' DOHVATI SELECTED TOUCH SCREEN GRUPE
                ' treba ih filtrirati za artikal TempOBJ
                '********************************************
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                    ' A database failure here lands in the catch, which shows the error box, and
                    ' no card opens.
                    Dim TouchGrupeONLY_List_OBJ As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(False)
                    Dim Article_Grupe_DTABLE As DataTable = TouchGrupeONLY_List_OBJ.Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(TempObj.id)
                    memFrm.Set_TouchScreenGrupe(Article_Grupe_DTABLE)
                End If


                memFrm.ShowDialog()
                memFrm.Dispose()
            End If

        Catch ex As Exception
            Dim errorMsg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim memFrm As New frm_Pub_MESSAGEBOX(errorMsg, Enum_MessageBox.MSG_ERROR)
            memFrm.ShowDialog()
            mod_log_ErrorFileWrite("7872320035" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Handles label printing. The first dialog chooses between all articles (Yes) and a
    ''' hand-picked subset (No); any other result ends without printing. Either path then asks for a
    ''' label type and a starting label number before calling mod_print_naljepnice_PRINT____M_A_I_N.
    ''' The all-articles path passes Var_CurrentList_Obj itself, while the subset path passes a new
    ''' list built from the multi-select result.
    ''' </summary>
    Public Sub StartOption_PRINT_NALJEPNICE()

        Try
            '*********************************************
            '   Dialog Result YES = PRINT SVIH ARTIKALA
            '   Dialog Result NO = PRINT ODABRANIH ARTIKALA
            '*********************************************
            Dim memFrm_TWO_options As New frm_Input_TWO_OPTIONS("OPCIJA ISPISA NALJEPNICA", "Ispis naljepnica svih artikala", "Ispis naljepnica pojedinih artikala")


            memFrm_TWO_options.ShowDialog()

            Me.Refresh()
            Application.DoEvents()

            '*** OPCIJA YES - PRINT SVE ******
            If memFrm_TWO_options.DialogResult = Windows.Forms.DialogResult.Yes Then

                '*********************
                ' SELECT LABEL TYPE
                '*********************
                Dim memFrm As New frm_Input_NALJEPNICA_TIP
                ' The label type is read from EnumSelNaljpnicaType only when this dialog returns
                ' OK. Any other result ends without printing.
                memFrm.ShowDialog()

                If memFrm.DialogResult = Windows.Forms.DialogResult.OK Then

                    '*******************************************************
                    ' Klijentu se omogucava da odabere od koje naljepnice
                    ' da pocne print
                    '********************************************************
                    mod_variable_Var_INTEGER_2 = mod_Input_INSERT_INTEGER(1, frm_keyboard_Msg_UNOS_ISPIS_NALJEPNICA_POCETAK, False)
                    ' The start number is kept in the shared module variable
                    ' mod_variable_Var_INTEGER_2 rather than passed to the print call. The prompt
                    ' offers 1 first. A positive entry is turned from 1-based into 0-based, so 3
                    ' is stored as 2 and 1 as 0. A zero or negative entry is left unchanged, and
                    ' the cancel value ends the method without printing.
                    If mod_variable_Var_INTEGER_2 = var_Enum_KEYBOARD_NR_CANCELED Then
                        '****************************************************
                        '       KANCELIRANA STAMPA NALJEPNICA
                        '****************************************************
                        Exit Sub


                    ElseIf mod_variable_Var_INTEGER_2 > 0 Then
                        mod_variable_Var_INTEGER_2 = mod_variable_Var_INTEGER_2 - 1

                    End If


                    '********************
                    ' START PRINTNG
                    '********************
                    mod_print_naljepnice_PRINT____M_A_I_N(Var_CurrentList_Obj, Enum_PrintNaljepnicaObject.LISTA_ARTIKALA, memFrm.EnumSelNaljpnicaType)

                End If

            ElseIf memFrm_TWO_options.DialogResult = Windows.Forms.DialogResult.No Then


                '*** OPCIJA NO - PRINT SELECTED ARTICLES ******

                '*************************
                ' PREPARE SELECT ARTICLES LIST
                ' Listu od ODABRANIH ARTIKALA
                ' koji se salje u  FORM
                '***************************
                Dim temp_SelectArticlesList As New cls_osn_ARTIKAL_List
                ' The multi-select form works on a copy, so the IsSelected column added next
                ' exists only in the copy and never in the table the grid shows. DataTable.Copy
                ' duplicates both the structure and the rows.
                temp_SelectArticlesList.Lista_DTable = Var_CurrentList_Obj.Lista_DTable.Copy


                ' Full table iz current tabele ARTIKLA
                temp_SelectArticlesList.Lista_DTable.Columns.Add("IsSelected", Type.GetType("System.String"))
                ' The copy's DefaultView starts with no filter or sort, so the multi-select list
                ' offers every article in the table, whatever the grid's current filter or search.
                temp_SelectArticlesList.Lista_DView = temp_SelectArticlesList.Lista_DTable.DefaultView


                '************************************
                ' MULTISELECT ARTICLES LIST - ARTIKLI
                '***********************************
                Dim memFrm_multiSelectArticleList As New frm_Pub_LIST_SELECT_MULTISELECT(Enum_MultiSelectList.ARTIKLI)
                memFrm_multiSelectArticleList.SetData(temp_SelectArticlesList.Lista_DView)
                memFrm_multiSelectArticleList.ShowDialog()


                If memFrm_multiSelectArticleList.DialogResult = Windows.Forms.DialogResult.OK Then

                    '**********************
                    ' CREATE NEW SELECTED LIST
                    '********************
                    Dim Sel_ArticleSelectList As New cls_osn_ARTIKAL_List
                    ' The chosen rows come back from the multi-select form as sel_DTable and are
                    ' wrapped in a fresh list object with its own default view, the same shape the
                    ' print routine receives in the all-articles path.
                    Sel_ArticleSelectList.Lista_DTable = memFrm_multiSelectArticleList.sel_DTable
                    Sel_ArticleSelectList.Lista_DView = Sel_ArticleSelectList.Lista_DTable.DefaultView


                    '*********************
                    ' SELECT LABEL TYPE
                    '*********************
                    Dim memFrm As New frm_Input_NALJEPNICA_TIP
                    memFrm.ShowDialog()

                    If memFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                        '*******************************************************
                        ' Klijentu se omogucava da odabere od koje naljepnice
                        ' da pocne print
                        '********************************************************
                        mod_variable_Var_INTEGER_2 = mod_Input_INSERT_INTEGER(1, frm_keyboard_Msg_UNOS_ISPIS_NALJEPNICA_POCETAK, False)
                        ' Uses the same start-label prompt and the same 1-based to 0-based
                        ' conversion as the all-articles path.
                        If mod_variable_Var_INTEGER_2 = var_Enum_KEYBOARD_NR_CANCELED Then
                            '****************************************************
                            '       KANCELIRANA STAMPA NALJEPNICA
                            '****************************************************
                            Exit Sub
                        ElseIf mod_variable_Var_INTEGER_2 > 0 Then
                            mod_variable_Var_INTEGER_2 = mod_variable_Var_INTEGER_2 - 1

                        End If


                        '********************
                        ' START PRINTNG
                        '********************
                        mod_print_naljepnice_PRINT____M_A_I_N(Sel_ArticleSelectList, Enum_PrintNaljepnicaObject.LISTA_ARTIKALA, memFrm.EnumSelNaljpnicaType)

                    End If

                End If

            Else
                '******************
                '     CANCEL
                '*****************

            End If

        Catch ex As Exception
            ' Printing errors are only logged. Unlike sorting or the article card, no error box is
            ' shown.
            mod_log_ErrorFileWrite("7872320036" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

End Class
