' Shows the employee list held by a cls_osn_DJELATNIK_List in an Infragistics grid and runs the
' list actions from it: choosing the sort, adding, editing, viewing read-only, deleting, and
' output to a POS printer, A4, PDF, Excel or e-mail. SetData must run first, because it stores the
' list object that the data methods read and binds that object's DataView to the grid. Function
' keys on the form and the touch buttons call the same StartOption_ methods, so both input paths
' do the same thing. Add and edit open the item dialog and write its result back into the shared
' DataView. Search narrows that view through its RowFilter, and sorting sets its Sort. The resize
' handlers lay out the touch buttons, and a PC program type hides those buttons and shows
' function-key hints instead.
Imports Infragistics
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Osnovno_DJELATNICI_List

    ''' <summary>
    ''' The list being shown. SetData assigns it and binds its Lista_DView to the grid. Sorting,
    ''' searching, adding and deleting all change this one DataView, and the print and export calls
    ''' receive the whole object, so its SortBy_Index, SortBy_Description and Filter_Search_Text
    ''' travel with it. Until SetData runs it is Nothing, and the methods that read it end in their
    ''' Catch blocks.
    ''' </summary>
    Public Var_CurrentList_Obj As cls_osn_DJELATNIK_List

    ''' <summary>
    ''' Builds the form in a fixed order: skin colours and control visibility first, then the
    ''' language texts, then the search label and border settings from configuration. It loads no
    ''' data, so SetData has to be called before the list actions can work.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Try
            InitializeComponent()

            '*************************************** SET COLORS AND GUI *******************************************
            Display_GUI()

            '//////////////////////////// STATIC STRING SETUPS
            SetAllStaticStrings()

            ' The search label starts empty because key presses append to it and the filter is
            ' always rebuilt from its whole text.
            lbl_search.Text = ""
            ' Without advanced search, the search caption and the typed-text label are hidden, and
            ' key presses only jump by first letter.
            If varConfig_ADVANCED_SEARCH = False Then
                lbl_stat_2.Visible = False
                lbl_search.Visible = False
            End If

            ' The window frame follows configuration: a fixed single border when the toolbar
            ' option is on, otherwise no border at all.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    Private Sub frm_Osnovno_DJELATNICI_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Maps keys to the same actions as the touch buttons: F2 sort, F5 add, F6 edit, F7 output,
        ' F8 delete, and Enter the read-only view.
        Try
            Select Case e.KeyCode
                Case Keys.F2
                    StartOption_DJELATNICI_REDOSLJED()
                Case Keys.F5
                    StartOption_DJELATNICI_UPIS()
                Case Keys.F6
                    StartOption_DJELATNICI_IZMJENA()
                Case Keys.F7
                    StartOption_DJELATNICI_TISAK()
                Case Keys.F8
                    StartOption_DJELATNICI_BRISI()
                Case Keys.Enter
                    StartOption_DJELATNICI_PREGLED_PODATAKA()
                Case Keys.F10
                    ' F10 and F11 show existing calculator and calendar form instances modally, so
                    ' control returns here only after they close.
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()


                ' Escape closes the modal form with OK, while the Cancel button returns Cancel, so
                ' a caller that checks the result sees the two exits differently.
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.OK

                ' F3, F4 and F9 are listed with no action, so they are caught and do nothing.
                Case Keys.F3
                Case Keys.F4
                Case Keys.F9

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931001" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    Public Sub SetData(ByVal InObj As cls_osn_DJELATNIK_List)

        Try
            ' Keeps the list object for every later action. The grid shows Lista_DView directly,
            ' so later changes to the view's Sort or RowFilter appear in the grid without
            ' rebinding.
            Var_CurrentList_Obj = InObj

            '/////////// 1) SET BINDING DATA
            UltraGrid_Main.DataSource = Var_CurrentList_Obj.Lista_DView

            '/////////// 2) SET SORT FOR DATA
            Var_CurrentList_Obj.SortBy_Index = 1

            ' Index 1 selects the dj_name case in Apply_GridListSort, so a newly loaded list
            ' always opens sorted by name, whatever SortBy_Index it arrived with. Binding comes
            ' first, so the sort is applied to the view the grid already shows.
            Apply_GridListSort()

        Catch ex As Exception
            ' In the list actions an error is both shown to the user, as the message the helper
            ' derives from the exception text, and written to the error log.
            Dim _Message As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931002" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ' ----------------------------------------- SET ALL STATIC LABEL ----------------------------------------------------
    Public Sub SetAllStaticStrings()

        ' Copies the current language strings into the captions. The window title and the headline
        ' share one string, and the F-option hint labels get their texts even when Display_GUI has
        ' hidden them.
        Try
            ' ********************SET LANGUAGE TEXT FOR THIS FORM********************

            '/////////// STATIC LABELS
            lbl_stat_2.Text = str_PT_PRETRAGA


            Me.Text = str_Admin_ListBig_MainString_DJELATNICI
            lbl_main.Text = str_Admin_ListBig_MainString_DJELATNICI

            lab_F_options_1.Text = str_Admin_ListBig_Foption1_DJELATNICI
            lab_F_options_2.Text = str_Admin_ListBig_Foption2_DJELATNICI

            '//////////// SET BUTTON CAPTIONS
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_PregledPodataka.Text = str_Btn_DETALJNI_PRIKAZ


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931003" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the choice table for the sort dialog. The SortIndex values 1, 2 and 3 must match the
    ''' Case values in Apply_GridListSort, because the chosen row's SortIndex is stored as
    ''' SortBy_Index. Adding a sort option needs both a row here and a Case there.
    ''' </summary>
    Public Function CreateSortByList_Djelatnici() As DataTable
        Dim tbl As New DataTable

        tbl.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        tbl.Columns.Add("SortByName", Type.GetType("System.String"))

        tbl.Rows.Add(1, str_SortBy_NAZIV)
        tbl.Rows.Add(2, str_SortBy_ADRESA)
        tbl.Rows.Add(3, str_SortBy_MJESTO)

        Return tbl

    End Function

    '///////////////////////////////////////////////////////////////////////////////////////////////////7
    '/////////////////////////////////// PUBLIC FUNCTIONS //////////////////////////////////////////////7
    '///////////////////////////////////////////////////////////////////////////////////////////////////7

    Public Function DjelatnikExistsWithCardCode(ByVal DjelatnikID As Integer, ByVal InCodeText As String) As Boolean
        ' Reports whether a different employee in the loaded list already uses the bar code
        ' InCodeText. The row whose dj_id_pk equals DjelatnikID is skipped, so an employee being
        ' edited does not clash with its own stored code. The test is plain string equality after
        ' the DB-to-app text conversion, and the first match ends the loop. Only the table in
        ' memory is searched; no database query is made here.
        Try

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<< ********* GET ROW ********** >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
            '/////////// 1) SET DEFAULT VALUES
            Dim var_function_result As Boolean = False
            Dim i_row As Integer
            ' Every row of the list's table is compared, including rows hidden by the active
            ' search RowFilter. Deleted rows are skipped.
            Dim _AllRows As DataTable = Var_CurrentList_Obj.Lista_DView.Table
            ' Rows.Count is read once, which is valid because the loop neither adds nor removes
            ' rows.
            Dim _GridRowsCount As Integer = _AllRows.Rows.Count
            Dim _TempUserId As Integer = 0

            '/////////// 2) CHECK EVERY ROW OF THE GRID
            For i_row = 0 To (_GridRowsCount - 1)

                ' Reading a field of a DataRow in the Deleted state raises an exception, so these
                ' rows must be passed over before dj_id_pk is read.
                If _AllRows.Rows(i_row).RowState = DataRowState.Deleted Then Continue For

                _TempUserId = mod_convert_data_DB_To_APP_Get_INTEGER(_AllRows.Rows(i_row)("dj_id_pk"))

                ' Example: editing employee 7, whose code is 123, reaches its own row (id 7) and
                ' skips it. A row with id 9 and code 123 then returns True.
                If DjelatnikID <> _TempUserId Then


                    If InCodeText = mod_convert_data_DB_To_APP_Get_TEXT(_AllRows.Rows(i_row)("dj_barcode")) Then
                        var_function_result = True
                        Exit For
                    End If

                End If

            Next i_row

            '///////// 3) SET RESULT VARIABLE
            Return var_function_result

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931004" & vbNewLine & ex.ToString)
            ' Any exception gives False, which is the same answer as finding no duplicate.
            Return False
        End Try
    End Function

    Public Sub Apply_GridListSort()

        Try
            ' Sets the view's Sort column and the matching description text. The list object keeps
            ' the description, and the sort label shows it. An index outside 1 to 3 matches no
            ' Case and leaves the sort, the description and the label as they were.
            Select Case Var_CurrentList_Obj.SortBy_Index

                Case 1
                    ' The view reorders at once and the bound grid follows. With a search filter
                    ' active, only the filtered rows are shown, in the new order.
                    Var_CurrentList_Obj.Lista_DView.Sort = "dj_name"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV

                Case 2
                    Var_CurrentList_Obj.Lista_DView.Sort = "dj_adresa"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_ADRESA
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_ADRESA

                Case 3
                    Var_CurrentList_Obj.Lista_DView.Sort = "dj_mjesto"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_MJESTO
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_MJESTO

            End Select

        Catch ex As Exception
            Dim _Message As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931005" & vbNewLine & ex.ToString)
        End Try

    End Sub


    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Display_GUI()
        ' Applies the skin colours and control styles, then chooses the layout by program type.
        ' The PC type fills the form with the grid, hides the up/down panel, the bottom panel and
        ' the touch buttons, and shows the F-key hint labels. Any other type shows the buttons and
        ' hides the hints. The constructor calls this before the language texts are set.
        Try
            ' ********************SET GUI FOR THIS FORM********************
            ' ******************************************************************************************
            '////////////////////////////////// SET GUI COLORS ON FORM //////////////////////////////////
            '///////////////////////////////////////////////////////////////////////////////////////////

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            '///////////////GUI DESIGN - labels
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_sortBy)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            '///////////////GUI DESIGN - grids
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)


            '/////////////// GUI DESIGN - buttons
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Upis)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PregledPodataka)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)


            '///////////////////////////////////////////////////////////////////////////////////////////////////
            'CHECK LICENCE AND SET MODE OF PROIGRAM CIS - pc -------------------------------------
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                'Promjeni velicinu panela i prikazi GRID
                PanelMain2.Dock = DockStyle.Fill
                UltraGrid_Main.Dock = DockStyle.Fill

                Panel_Buttons_UpDown.Visible = False

                'Sakrij botune
                Panel_Bottom_Buttons.Visible = False

                UltraButton_Redoslijed.Visible = False
                UltraButton_Upis.Visible = False
                UltraButton_Izmjena.Visible = False
                UltraButton_Brisi.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Keyboard.Visible = False
                UltraButton_PregledPodataka.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                ' In PC mode these labels carry the key hints in place of the hidden buttons.
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else

                '-----------------------------------------------------------------------------------
                'CHECK CONFIGURATION AND SHOW HIDE BUTTONS
                UltraButton_Redoslijed.Visible = True
                UltraButton_Upis.Visible = True
                UltraButton_Izmjena.Visible = True
                UltraButton_Brisi.Visible = True
                UltraButton_Tisak.Visible = True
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931006" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        ' Stacks the five buttons of the side panel from top to bottom (page up, up, down, page
        ' down, keyboard). They get equal heights with a gap of var_RazmakIzmedjuBotuna between
        ' them, and the layout is recomputed on every resize.
        Try
            ' ******************************************************************************************
            '/////////////////// POSTAVI BOTUNE UP  i DOWN na pravu velicinu ///////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////

            Dim _NumberOfButtons As Integer = 5
            Dim _PanelHeight As Integer = Panel_Buttons_UpDown.Height
            Dim _SingleButtonHeight As Integer

            ' In VB, / gives a Double, and assigning it to an Integer rounds to the nearest whole
            ' number rather than cutting off the fraction. Example with a gap of 5: a height of
            ' 300 gives (300 - 4*5)/5 = 56, and a height of 303 gives 283/5 = 56.6, which rounds
            ' to 57.
            _SingleButtonHeight = (_PanelHeight - (_NumberOfButtons - 1) * var_RazmakIzmedjuBotuna) / _NumberOfButtons


            UltraButton_page_up.Height = _SingleButtonHeight
            UltraButton_up.Height = _SingleButtonHeight
            UltraButton_down.Height = _SingleButtonHeight
            UltraButton_page_down.Height = _SingleButtonHeight
            UltraButton_Keyboard.Height = _SingleButtonHeight

            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            ' Button n, counting from 0, starts at n*(height + gap). With a height of 57 and a gap
            ' of 5, the tops are 0, 62, 124, 186 and 248.
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, 1 * _SingleButtonHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * _SingleButtonHeight + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * _SingleButtonHeight + 3 * var_RazmakIzmedjuBotuna)
            ' The keyboard button is placed last, and its height is then reset to whatever remains
            ' of the panel, which absorbs the rounding. For a panel of 303 that is 303 - 248 = 55,
            ' so the stack ends exactly at the bottom edge.
            UltraButton_Keyboard.Location = New Point(UltraButton_Keyboard.Location.X, 4 * _SingleButtonHeight + 4 * var_RazmakIzmedjuBotuna)

            ' Do not change HEIGHT - fix bug in resize Visual Basic
            UltraButton_Keyboard.Height = _PanelHeight - UltraButton_Keyboard.Location.Y

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Lays out the seven bottom buttons from left to right in the order sort, add, edit, delete,
    ''' view, output, cancel, with equal widths and gaps, using the same scheme as the side panel.
    ''' Example with a width of 700 and a gap of 5: (700 - 30)/7 = 95.7, which rounds to 96, giving
    ''' left edges of 0, 101, 202, 303, 404, 505 and 606.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try

            Dim _NumberOfButtons As Integer = 7
            Dim _PanelWidth As Integer = Panel_Bottom_Buttons.Width
            Dim _PanelHeight As Integer = Panel_Bottom_Buttons.Height
            Dim _SingleButtonWidth As Integer

            ' There are six gaps between seven buttons, and the Double result is rounded on
            ' assignment, as in the side panel.
            _SingleButtonWidth = (_PanelWidth - (_NumberOfButtons - 1) * var_RazmakIzmedjuBotuna) / _NumberOfButtons

            UltraButton_Redoslijed.Width = _SingleButtonWidth
            UltraButton_Upis.Width = _SingleButtonWidth
            UltraButton_Izmjena.Width = _SingleButtonWidth
            UltraButton_Brisi.Width = _SingleButtonWidth
            UltraButton_PregledPodataka.Width = _SingleButtonWidth
            UltraButton_Tisak.Width = _SingleButtonWidth
            UltraButton_Cancel.Width = _SingleButtonWidth

            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_Upis.Location = New Point(1 * _SingleButtonWidth + var_RazmakIzmedjuBotuna, UltraButton_Upis.Location.Y)
            UltraButton_Izmjena.Location = New Point(2 * _SingleButtonWidth + 2 * var_RazmakIzmedjuBotuna, UltraButton_Izmjena.Location.Y)
            UltraButton_Brisi.Location = New Point(3 * _SingleButtonWidth + 3 * var_RazmakIzmedjuBotuna, UltraButton_Brisi.Location.Y)
            UltraButton_PregledPodataka.Location = New Point(4 * _SingleButtonWidth + 4 * var_RazmakIzmedjuBotuna, UltraButton_PregledPodataka.Location.Y)
            UltraButton_Tisak.Location = New Point(5 * _SingleButtonWidth + 5 * var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            ' Cancel is placed last, and its width is then reset to the rest of the panel (700 -
            ' 606 = 94 in the example), so the row of buttons reaches the right edge.
            UltraButton_Cancel.Location = New Point(6 * _SingleButtonWidth + 6 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)

            ' Do not change WIDTH - fix bug in resize Visual Basic
            UltraButton_Cancel.Width = _PanelWidth - UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931008" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the search panel into two halves, with the search caption on the left and the typed
    ''' text on the right. Example: a width of 400 gives each label 400/2 - 10 = 190, with the
    ''' caption at x 5 and the text at x 205.
    ''' </summary>
    Private Sub Panel_Search_Resize(sender As Object, e As EventArgs) Handles panel_pretraga.Resize
        Try
            ' ******************************************************************************************
            '///////////////////////////// AUTOSETUP SEARCH BOTTOM //////////////////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////

            Dim _PanelWidth As Integer
            _PanelWidth = panel_pretraga.Width
            ' Halving gives a Double, and an odd width is rounded on assignment with ties going to
            ' the even number. A width of 401 gives 190.5 - 0 → 190 for each label.
            lbl_stat_2.Width = _PanelWidth / 2 - 10
            lbl_search.Width = _PanelWidth / 2 - 10

            lbl_stat_2.Location = New Point(5, 0)
            ' With a width of 401, the text label's x is 205.5, which rounds to 206.
            lbl_search.Location = New Point(_PanelWidth / 2 + 5, 0)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931009" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' All four scroll buttons share this handler. The helper receives only the grid and the
    ''' button's Name, so the Name is the only thing that tells the buttons apart, and renaming a
    ''' button changes what it does.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' ******************************************************************************************
            '////////////////////////// CLICK NAVIGATION BUTTON /////////////////////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////

            Dim btn As Infragistics.Win.Misc.UltraButton = sender
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, btn.Name)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931010" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' This handler and the touch-button handlers after it only call the same StartOption_ methods
    ''' as the function keys, and each logs under its own code string.
    ''' </summary>
    Private Sub UltraButton_Redoslijed_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            StartOption_DJELATNICI_REDOSLJED()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Upis_Click(sender As Object, e As EventArgs) Handles UltraButton_Upis.Click
        Try
            StartOption_DJELATNICI_UPIS()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931012" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Izmjena_Click(sender As Object, e As EventArgs) Handles UltraButton_Izmjena.Click
        Try
            StartOption_DJELATNICI_IZMJENA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Brisi_Click(sender As Object, e As EventArgs) Handles UltraButton_Brisi.Click
        Try
            StartOption_DJELATNICI_BRISI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_DJELATNICI_TISAK()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931015" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' ******************************************************************************************
            '//////////////////////////// POKAZI KEYBOARD ///////////////////////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_Admin_ListBig_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()

            ' The keyboard result is used only when the dialog returns OK. Otherwise the search
            ' text and the selection stay as they were.
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then

                If varConfig_ADVANCED_SEARCH Then
                    ' Advanced search replaces the whole search text with the keyboard string,
                    ' rather than appending to it as typing does, and then refilters.
                    lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                Else
                    ' Without advanced search, only the first character is used to move the
                    ' selection. The empty check keeps Substring(0, 1) from throwing on an empty
                    ' string.
                    If memFrm_Touch_Keyboard_FULL.keyboard_string <> "" Then
                        mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "dj_name", memFrm_Touch_Keyboard_FULL.keyboard_string.Substring(0, 1))
                    End If

                End If


            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931016" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraButton_PregledPodataka_Click(sender As Object, e As EventArgs) Handles UltraButton_PregledPodataka.Click
        Try
            StartOption_DJELATNICI_PREGLED_PODATAKA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931017" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Closing through this button returns Cancel to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931018" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////////////////////// GRID EVENTS ////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try


            ' With advanced search, each printable character is appended to the search text and
            ' the whole filter is rebuilt. Control characters, including Backspace, are ignored
            ' here, and Backspace is handled in KeyUp. Without advanced search, every key
            ' character goes to the first-letter jump on dj_name.
            If varConfig_ADVANCED_SEARCH = True Then
                If Char.IsControl(e.KeyChar) = False Then
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                End If
            Else
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "dj_name", e.KeyChar)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            ' Backspace removes the last character of the search text and refilters. KeyPress
            ' never adds it, because it is a control character.
            If varConfig_ADVANCED_SEARCH = True Then

                Dim numericKey As Integer
                numericKey = e.KeyValue

                Select Case numericKey

                    Case Keys.Back
                        ' The empty check keeps Substring(0, -1) from throwing when nothing has
                        ' been typed.
                        If lbl_search.Text <> "" Then
                            lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                            Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                        End If

                    Case Else
                        'DO NOTHING!
                End Select

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Grid_START_SEARCH_ADVANCED_MAIN(ByVal search_text As String)
        Try
            ' Stores the search text on the list object and narrows Lista_DView to rows whose
            ' dj_name contains that text anywhere. The grid and its row-count caption follow the
            ' filtered view.
            Var_CurrentList_Obj.Filter_Search_Text = search_text
            ' The text is escaped for the DataView filter syntax. A ' is doubled so it stays
            ' inside the quoted literal, and [, * and % are wrapped in brackets so they match
            ' literally instead of acting as wildcards. The [ is replaced before * and %, so the
            ' brackets those later replacements add are not escaped again. Example: O'B* becomes
            ' dj_name LIKE'%O''B[*]%'.
            Var_CurrentList_Obj.Lista_DView.RowFilter = "dj_name LIKE'%" & Replace(Replace(Replace(Replace(Var_CurrentList_Obj.Filter_Search_Text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]") & "%'"
            ' Rows.Count here is the filtered count, so the caption shows how many matches remain.
            UltraGrid_Main.Text = str_Admin_ListBig_gridCaption_DJELATNICI & " " & UltraGrid_Main.Rows.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the active row, so the row that arrow keys or the navigation
            ' buttons move to is also the highlighted one. That is the same row the edit, view and
            ' delete actions read through ActiveRow.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' ******************************************************************************************
            '//////////////////////// INICIJALIZACIJA LAY-OUT ZA GRID  - MAIN //////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////

            '//////////////////////////// SET ALL COLUMNS TO NOT VISIBLE - STATUS /////////////
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            '//////////////// INIT LAY-OUT FOR ULTRA GRID
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' SHOW GRID 
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_IME_DJELATNIKA, "", 210, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_oznaka", str_GridHeader_OZNAKA, "", 74, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_oib", str_GridHeader_OIB, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_adresa", str_GridHeader_ADRESA, "", 140, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_mjesto", str_GridHeader_MJESTO, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_tel", str_GridHeader_TEL, "", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_mob", str_GridHeader_MOB, "", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_status", str_GridHeader_STATUS, "", 64, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            ' Add and edit keep dj_active_string in step with dj_active by writing str_AKTIVNO or
            ' str_NEAKTIVNO.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_active_string", str_GridHeader_AKTIVAN, "", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            ' -------------------------------------------------------------------------------------------------------------
            UltraGrid_Main.Text = str_Admin_ListBig_gridCaption_DJELATNICI & " " & UltraGrid_Main.Rows.Count

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////// GRID OPTIONS ////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub StartOption_DJELATNICI_REDOSLJED()
        Try
            ' ******************************************************************************************
            '/////////////////////////////////// StartOption_DJELATNICI_REDOSLJED /////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////

            Dim formSelect As New frm_Pub_LIST_SELECT_SORTBY
            ' The picker is filled from CreateSortByList_Djelatnici. On OK, the chosen row's
            ' SortIndex becomes SortBy_Index and the sort is applied at once; closing without OK
            ' keeps the current order.
            formSelect.SetData(CreateSortByList_Djelatnici)
            formSelect.ShowDialog()

            If formSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                Var_CurrentList_Obj.SortBy_Index = formSelect.sel_SortByRow.Cells("SortIndex").Value
                Apply_GridListSort()
            End If

        Catch ex As Exception
            Dim _Message As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931024" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_DJELATNICI_UPIS()
        Try

            ' ******************************************************************************************
            '//////////////////////////////////////// StartOption_DJELATNICI_UPIS /////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////
            Dim formItem As New frm_Osnovno_DJELATNICI_Item
            ' Opens the item dialog empty, in new mode. Nothing is added to the list unless it
            ' returns OK.
            formItem.SetData(Nothing, Enum_DialogMode.VIEW_NEW)
            ' frmParent gives the dialog a reference back to this list form. Edit sets it too, but
            ' the read-only view does not.
            formItem.frmParent = Me
            formItem.ShowDialog()

            If formItem.DialogResult = Windows.Forms.DialogResult.OK Then

                '///////////////2) DODAJ NOVI REDAK U OBJEKT
                Dim varNewObj As cls_osn_DJELATNIK_Item
                ' The new row is built from the dialog's varCurrentDjelatnik, including the ID it
                ' holds after the dialog closes. It is added through the DataView, so it goes into
                ' the same table, sort and filter that the grid shows.
                varNewObj = formItem.varCurrentDjelatnik
                Dim varViewNewRow As DataRowView = Var_CurrentList_Obj.Lista_DView.AddNew

                varViewNewRow("dj_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(varNewObj.ID)
                varViewNewRow("dj_name") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Naziv)
                varViewNewRow("dj_oib") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.OIB)
                varViewNewRow("dj_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Lozinka)
                varViewNewRow("dj_barcode") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.BarCode)

                varViewNewRow("dj_adresa") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Adresa)
                varViewNewRow("dj_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Mjesto)
                varViewNewRow("dj_tel") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Tel1)
                varViewNewRow("dj_mob") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Tel2)

                varViewNewRow("dj_work_start") = mod_convert_data_APP_To_DB_Get_DATE(varNewObj.Datum_PocetakRada)
                varViewNewRow("dj_work_end") = mod_convert_data_APP_To_DB_Get_DATE(varNewObj.Datum_ZavrsetakRada)

                ' dj_active is stored as the Boolean itself, without a conversion helper. The
                ' matching display text for dj_active_string is set below.
                varViewNewRow("dj_active") = varNewObj.Aktivan
                varViewNewRow("dj_note") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Zabiljeska)

                varViewNewRow("dj_oznaka") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Oznaka)
                varViewNewRow("dj_status") = mod_convert_data_APP_To_DB_Get_TEXT(varNewObj.Status)

                varViewNewRow("dj_active") = varNewObj.Aktivan

                ' Once the active text is set, EndEdit commits the AddNew row into the table.
                ' Until then it is a pending row, and the view's sort and filter take it into
                ' account only after the commit.
                If varNewObj.Aktivan = True Then
                    varViewNewRow("dj_active_string") = str_AKTIVNO
                Else
                    varViewNewRow("dj_active_string") = str_NEAKTIVNO
                End If

                '////////////////////////////  DOVRSI PROMJENU REDKA U VIEW  //////////////////////////////////////
                varViewNewRow.EndEdit()


                '////////////////////////////////// PODESI FOCUS NA ULTRA GRID
                mod_ultra_grid_SelectRow(UltraGrid_Main, "dj_id_pk", formItem.varCurrentDjelatnik.ID)
                ' After the commit, the new row is selected by its dj_id_pk and the caption count
                ' is refreshed. If a search filter is active and the new name does not match it,
                ' the row is in the table but not among the grid's rows.
                UltraGrid_Main.Text = str_Admin_ListBig_gridCaption_DJELATNICI & " " & UltraGrid_Main.Rows.Count

            End If

        Catch ex As Exception
            Dim _Message As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931025" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_DJELATNICI_IZMJENA()

        Try

            ' ******************************************************************************************
            '////////////////////////////////// StartOption_DJELATNICI_IZMJENA ///////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////

            Dim activeRow As UltraGridRow
            Dim formItem As New frm_Osnovno_DJELATNICI_Item

            ' Does nothing when no row is active. The dialog edits a copy built from the row's
            ' cells, so cancelling it leaves the row untouched.
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                activeRow = UltraGrid_Main.ActiveRow

                '////////////////////////// DEFINIRAJ NOVI OBJEKT - TEMP.
                Dim varTempObj As New cls_osn_DJELATNIK_Item
                varTempObj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("dj_id_pk").Value)
                varTempObj.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_name").Value)
                varTempObj.Lozinka = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_sifra").Value)
                varTempObj.OIB = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_oib").Value)
                varTempObj.BarCode = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_barcode").Value)

                varTempObj.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_adresa").Value)
                varTempObj.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_mjesto").Value)
                varTempObj.Tel1 = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_tel").Value)
                varTempObj.Tel2 = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_mob").Value)

                varTempObj.Datum_PocetakRada = mod_convert_data_DB_To_APP_Get_DATE(activeRow.Cells("dj_work_start").Value)
                varTempObj.Datum_ZavrsetakRada = mod_convert_data_DB_To_APP_Get_DATE(activeRow.Cells("dj_work_end").Value)
                varTempObj.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_note").Value)
                varTempObj.Aktivan = activeRow.Cells("dj_active").Value

                varTempObj.Oznaka = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_oznaka").Value)
                varTempObj.Status = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_status").Value)

                formItem.SetData(varTempObj, Enum_DialogMode.VIEW_EDIT)
                formItem.frmParent = Me
                formItem.ShowDialog()

                ' On OK, every field, including the ID, is written back to the same grid row from
                ' the dialog's object.
                If formItem.DialogResult = Windows.Forms.DialogResult.OK Then

                    '///////////////2) Podesi redak i u view view 
                    Dim varObj As cls_osn_DJELATNIK_Item
                    varObj = formItem.varCurrentDjelatnik

                    ' The cells are written through the grid row, so the values reach the bound
                    ' DataView only when UltraGrid_Main.UpdateData commits the row after the last
                    ' cell. The row is then selected again by ID and scrolled into view, because a
                    ' changed name or address can move it under the current sort.
                    activeRow.Cells("dj_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(varObj.ID)
                    activeRow.Cells("dj_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Naziv)
                    activeRow.Cells("dj_sifra").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Lozinka)
                    activeRow.Cells("dj_oib").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.OIB)
                    activeRow.Cells("dj_barcode").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.BarCode)

                    activeRow.Cells("dj_adresa").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Adresa)
                    activeRow.Cells("dj_mjesto").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Mjesto)
                    activeRow.Cells("dj_tel").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Tel1)
                    activeRow.Cells("dj_mob").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Tel2)

                    activeRow.Cells("dj_work_start").Value = mod_convert_data_APP_To_DB_Get_DATE(varObj.Datum_PocetakRada)
                    activeRow.Cells("dj_work_end").Value = mod_convert_data_APP_To_DB_Get_DATE(varObj.Datum_ZavrsetakRada)
                    activeRow.Cells("dj_note").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Zabiljeska)
                    activeRow.Cells("dj_active").Value = varObj.Aktivan

                    activeRow.Cells("dj_oznaka").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Oznaka)
                    activeRow.Cells("dj_status").Value = mod_convert_data_APP_To_DB_Get_TEXT(varObj.Status)

                    activeRow.Cells("dj_active").Value = varObj.Aktivan

                    If varObj.Aktivan = True Then
                        activeRow.Cells("dj_active_string").Value = str_AKTIVNO
                    Else
                        activeRow.Cells("dj_active_string").Value = str_NEAKTIVNO
                    End If

                    '////////////////////////////  DOVRSI PROMJENU REDKA U VIEW  //////////////////////////////////////
                    UltraGrid_Main.UpdateData()

                    '/////////////////////  2.) PODESI FOKUS NA ULTRA GRID
                    mod_ultra_grid_SelectRow(UltraGrid_Main, "dj_id_pk", formItem.varCurrentDjelatnik.ID)

                    UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(activeRow)

                End If


            End If


        Catch ex As Exception
            Dim _Message As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931026" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_DJELATNICI_PREGLED_PODATAKA()

        Try

            ' ******************************************************************************************
            '//////////////////////////////////// StartOption_DJELATNICI_PREGLED_PODATAKA //////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////

            Dim activeRow As UltraGridRow
            Dim formItem As New frm_Osnovno_DJELATNICI_Item

            ' Builds the same copy of the active row as edit, but opens the dialog read-only. The
            ' dialog's result is not read, and the row is never written back. Nothing happens when
            ' no row is active.
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                activeRow = UltraGrid_Main.ActiveRow


                '////////////////////////////////// TEMPORARY OBJECT FOR VIEW
                Dim varTempObj As New cls_osn_DJELATNIK_Item
                varTempObj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("dj_id_pk").Value)
                varTempObj.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_name").Value)
                varTempObj.OIB = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_oib").Value)
                varTempObj.Lozinka = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_sifra").Value)
                varTempObj.BarCode = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_barcode").Value)
                varTempObj.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_adresa").Value)
                varTempObj.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_mjesto").Value)
                varTempObj.Tel1 = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_tel").Value)
                varTempObj.Tel2 = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_mob").Value)
                varTempObj.Datum_PocetakRada = mod_convert_data_DB_To_APP_Get_DATE(activeRow.Cells("dj_work_start").Value)
                varTempObj.Datum_ZavrsetakRada = mod_convert_data_DB_To_APP_Get_DATE(activeRow.Cells("dj_work_end").Value)
                varTempObj.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_note").Value)
                varTempObj.Aktivan = activeRow.Cells("dj_active").Value

                varTempObj.Oznaka = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_oznaka").Value)
                varTempObj.Status = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_status").Value)
                ' -----------------------------------------------------------------------------------------------------

                formItem.SetData(varTempObj, Enum_DialogMode.VIEW_READONLY)
                formItem.ShowDialog()


            End If ' Kraj da li je objekat prazan

        Catch ex As Exception
            Dim _Message As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931027" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_DJELATNICI_BRISI()

        Try

            ' ******************************************************************************************
            '//////////////////////////////////////// StartOption_DJELATNICI_BRISI ///////////////////////
            '////////////////////////////////////////////////////////////////////////////////////////////

            Dim activeRow As UltraGridRow

            ' Deletes the active employee in two stages. First DBase_DeleteInfo_DJELATNIK is
            ' queried; only an empty first table leads to the confirmation and the actual delete.
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                activeRow = UltraGrid_Main.ActiveRow
                ' The row's position is saved before the delete, so mod_ultra_grid_SelectRow can
                ' be given that index once the row is gone.
                Dim _ListIndex As Integer = activeRow.Index
                '//////////     1  //////// GET DATA ABOUT ROW
                Dim _DjelatnikID As Integer
                Dim _DjelatnikNaziv As String

                _DjelatnikID = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("dj_id_pk").Value)
                _DjelatnikNaziv = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("dj_name").Value)


                '//////////     2  //////// EXECUTE SQL STATEMENT
                Dim tbl As DataSet = var_DatabaseObject.DBase_DeleteInfo_DJELATNIK(_DjelatnikID)

                '//////////     2 /////// UPOZORENJE AKO NE MOZE BRISAT STAVI SE GREŠKA U BRISANJU
                If tbl.Tables(0).Rows.Count <> 0 Then

                    ' A non-empty first table refuses the delete. Its data and the employee name
                    ' go to the delete-error form, and the method returns without asking or
                    ' deleting anything.
                    Dim var_formDeleteErrors = New frm_Osn_DELETE_Error
                    var_formDeleteErrors.DisplayData(_DjelatnikNaziv, Enum_Form_Data_DeleteError.DJELATNIK, tbl)
                    var_formDeleteErrors.ShowDialog()
                    Exit Sub

                Else

                    ' The yes/no question appears only when nothing was reported, and the delete
                    ' runs only if that dialog returns OK.
                    Dim MsgBoxYesNo = New frm_Pub_MESSAGEBOX(str_Admin_ListBig_DJELATNICI_list_AskDelete, Enum_MessageBox.MSG_QUESTION)
                    MsgBoxYesNo.ShowDialog()

                    ' Order matters here. The database delete runs before the grid row is removed,
                    ' so an exception there reaches the Catch while the row is still listed.
                    ' Delete(False) then drops the grid row without the grid asking again.
                    If MsgBoxYesNo.DialogResult = Windows.Forms.DialogResult.OK Then

                        '//////////////// 1) Brisi stvarno sa dataBase
                        var_DatabaseObject.DBase_Delete_DJELATNIK(_DjelatnikID)

                        '////////////////// 2) Brisi VIEW (Next.....)
                        '//// Remove from Grid
                        activeRow.Delete(False)

                        '///////////////////// 4 //////// SET LIST FOCUS ON GRID 
                        mod_ultra_grid_SelectRow(UltraGrid_Main, _ListIndex)
                        UltraGrid_Main.Text = str_Admin_ListBig_gridCaption_DJELATNICI & " " & UltraGrid_Main.Rows.Count

                    End If

                End If
                '//////////////////////////////////////////////////////////////////

            End If


        Catch ex As Exception
            Dim _Message As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931028" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_DJELATNICI_TISAK()
        Try

            '////////////////// DISPLAY FORM
            Dim formPrint As New frm_Pub_PRINT_SELECT
            ' The output picker returns a number in v_Selected_Index: 1 for the POS printer, 2 for
            ' A4, 3 for PDF, 4 for Excel and 5 for e-mail. Any other value runs nothing.
            formPrint.ShowDialog()

            ' The list form is repainted and pending messages are processed, so the area the
            ' picker covered is redrawn before the chosen output starts.
            Me.Refresh()
            Application.DoEvents()

            Select Case formPrint.v_Selected_Index

                Case 1
                    StartOption_DJELATNICI_PRINT_POS()
                Case 2
                    StartOption_DJELATNICI_PRINT_A4()
                Case 3
                    StartOption_DJELATNICI_CREATE_PDF()
                Case 4
                    StartOption_DJELATNICI_CREATE_EXCEL()
                Case 5
                    StartOption_DJELATNICI_EMAIL_SEND()
            End Select


        Catch ex As Exception
            ' Errors reaching this Catch are only logged; no message box is shown here.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_DJELATNICI_PRINT_POS()
        Try

            ' The POS print form receives the list object, not the grid, together with the
            ' configured POS printer and the employee-list print index.
            Dim formPOSPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, -1)
            formPOSPrint.SetPrintObjectAndIndex(Var_CurrentList_Obj, Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DJELATNIKA)
            formPOSPrint.ShowDialog()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931030" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_DJELATNICI_PRINT_A4()
        Try
            ' The A4 output also receives the list object. Of the outputs here, only Excel is also
            ' given UltraGrid_Main.
            Dim formA4 As New frm_Pub_PRINT_A4
            formA4.StartPrint(Var_CurrentList_Obj, Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DJELATNIKA)
            formA4.ShowDialog()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931031" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_DJELATNICI_CREATE_PDF()

        Try
            ' The file label joins the trimmed v_PoslProstor and v_NapUredaj values with an
            ' underscore, then adds a space and the report title. For example, " P1 " and "2" give
            ' "P1_2" followed by a space and the title. Excel and e-mail build the same label.
            Dim _FileInfo As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DJELATNICI
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DJELATNIKA, _FileInfo, Var_CurrentList_Obj)

        Catch ex As Exception
            ' The export handlers show ex.Message directly, rather than the database message
            ' helper used by the list actions.
            Dim _Message As String = ex.Message
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931032" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOption_DJELATNICI_CREATE_EXCEL()

        Try
            Dim _FileInfo As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DJELATNICI
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DJELATNIKA, _FileInfo, Var_CurrentList_Obj, UltraGrid_Main)

        Catch ex As Exception
            Dim _Message As String = ex.Message
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931033" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOption_DJELATNICI_EMAIL_SEND()
        Try

            Dim _FileInfo As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DJELATNICI
            ' E-mail uses the same label and list object as the PDF export.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DJELATNIKA, _FileInfo, Var_CurrentList_Obj)

        Catch ex As Exception
            Dim _Message As String = ex.Message
            Dim msgBox = New frm_Pub_MESSAGEBOX(_Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961931034" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
