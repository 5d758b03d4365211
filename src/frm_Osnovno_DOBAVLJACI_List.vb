' Shows the supplier list held in a cls_osn_DOBAVLJAC_List in an UltraGrid, and lets the user sort
' it, filter it by name, add, edit, view and delete suppliers, and print or export the list.
' SetData must run first: it binds UltraGrid_Main to Var_CurrentList_Obj.Lista_DView, and every
' later action reads or changes that same DataView. Adds and edits write straight into the view's
' rows, while deletes first call var_DatabaseObject and then remove the grid row. Function keys on
' the form and the on-screen buttons call the same StartOption_* methods. The licence's program
' type decides whether the touch button panels or the F-key hint labels are shown.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Newtonsoft.Json
Public Class frm_Osnovno_DOBAVLJACI_List

#Region "Global class varibles"
    ''' <summary>
    ''' Shared state for the whole form. It stays Nothing until SetData assigns it, so any sort,
    ''' filter, edit or print that runs earlier throws inside its own Try block and is only logged
    ''' or shown as a message.
    ''' </summary>
    Public Var_CurrentList_Obj As cls_osn_DOBAVLJAC_List
#End Region

    ''' <summary>
    ''' InitializeComponent has to run before Display_GUI and SetAllStaticStrings, because both of
    ''' them style and label controls the designer creates.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        Try
            InitializeComponent()

            'GUI
            Display_GUI()

            'dodjeljivanje stringova u labele
            SetAllStaticStrings()

            ' The search text starts empty. KeyPress appends to it and KeyUp trims it, so any
            ' leftover text would carry into the first filter.
            lbl_search.Text = ""
            ' With advanced search off, the search caption and text labels are hidden, and typing
            ' in the grid jumps to rows by first letter instead.
            If varConfig_ADVANCED_SEARCH = False Then
                lbl_stat_2.Visible = False
                lbl_search.Visible = False
            End If

            ' The border style depends on the toolbar setting: a fixed, non-resizable frame when
            ' the toolbar is on, and no frame at all otherwise.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932000" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Maps function keys to the same actions as the buttons: F2 sort, F5 new, F6 edit, F7 print,
    ''' F8 delete, Enter read-only view, and F10 and F11 the shared calculator and calendar dialogs.
    ''' F3, F4 and F9 have empty cases, so pressing them does nothing.
    ''' </summary>
    Private Sub frm_Osnovno_DOBAVLJACI_List_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F2
                    StartOption_DOBAVLJACI_REDOSLJED()
                Case Windows.Forms.Keys.F5
                    StartOption_DOBAVLJACI_UPIS()
                Case Windows.Forms.Keys.F6
                    StartOption_DOBAVLJACI_IZMJENA()
                Case Windows.Forms.Keys.F7
                    StartOption_DOBAVLJACI_TISAK()
                Case Windows.Forms.Keys.F8
                    StartOption_DOBAVLJACI_BRISI()
                Case Windows.Forms.Keys.Enter
                    StartOption_DOBAVLJACI_PREGLED_PODATAKA()
                Case Windows.Forms.Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Windows.Forms.Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Windows.Forms.Keys.Escape
                    ' Escape closes the form with OK, while UltraButton_Cancel closes it with
                    ' Cancel, so a caller can tell the two exits apart.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Case Windows.Forms.Keys.F3
                Case Windows.Forms.Keys.F4
                Case Windows.Forms.Keys.F9
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932001" + vbNewLine + ex.ToString)
        End Try
    End Sub


#Region "Form Public Function"

    ''' <summary>
    ''' The grid is bound to the DataView object itself, so the rows that
    ''' StartOption_DOBAVLJACI_UPIS and StartOption_DOBAVLJACI_IZMJENA change show up in the grid
    ''' without rebinding. Each call resets the sort to index 1 (do_name), whatever SortBy_Index
    ''' held before.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_osn_DOBAVLJAC_List)
        Try
            Var_CurrentList_Obj = InObj
            UltraGrid_Main.DataSource = Var_CurrentList_Obj.Lista_DView

            'select current sort option
            Var_CurrentList_Obj.SortBy_Index = 1

            'apply sort
            Apply_GridListSort()

        Catch ex As Exception
            ' A failure here is shown to the user through the database error text helper and is
            ' also written to the error log.
            Dim str_message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(str_message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932002" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Called once from the constructor. Labels that are set anywhere else, such as lbl_sortBy and
    ''' the grid caption, are refreshed by the methods that change them.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        'PURPOSE: Set all static strings on this form... this helps language translation

        Try
            lbl_stat_2.Text = str_PT_PRETRAGA

            Me.Text = str_Admin_ListBig_MainString_DOBAVLJACI
            lbl_main.Text = str_Admin_ListBig_MainString_DOBAVLJACI

            lab_F_options_1.Text = str_Admin_ListBig_Foption1_DOBAVLJACI
            lab_F_options_2.Text = str_Admin_ListBig_Foption2_DOBAVLJACI

            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_PregledPodataka.Text = str_Btn_DETALJNI_PRIKAZ

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932003" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns SortBy_Index into a DataView sort column and keeps SortBy_Description and lbl_sortBy
    ''' in step with it. For example, index 2 sets Sort to "do_adresa" and both texts to
    ''' str_REDOSLIJED, a space, and str_SortBy_ADRESA. An index outside 1 to 3 matches no case and
    ''' leaves the sort and both texts unchanged.
    ''' </summary>
    Public Sub Apply_GridListSort()
        Try

            ' The case values here must match the SortIndex values built in
            ' CreateSortByList_Dobavljaci. A new sort option needs a row there and a case here.
            Select Case Var_CurrentList_Obj.SortBy_Index
                Case 1
                    Var_CurrentList_Obj.Lista_DView.Sort = "do_name"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV
                Case 2
                    Var_CurrentList_Obj.Lista_DView.Sort = "do_adresa"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_ADRESA
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_ADRESA
                Case 3
                    Var_CurrentList_Obj.Lista_DView.Sort = "do_mjesto"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_MJESTO
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_MJESTO
            End Select

        Catch ex As Exception
            Dim str_message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(str_message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932004" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the choices for the sort dialog. StartOption_DOBAVLJACI_REDOSLJED reads the SortIndex
    ''' cell of the chosen row and passes it to Apply_GridListSort, so each index here must have a
    ''' matching case there.
    ''' </summary>
    Public Function CreateSortByList_Dobavljaci() As DataTable
        Dim mtable As DataTable = New DataTable

        mtable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        mtable.Columns.Add("SortByName", Type.GetType("System.String"))

        mtable.Rows.Add(1, str_SortBy_NAZIV)                        'redoslijed in grid
        mtable.Rows.Add(2, str_SortBy_ADRESA)                       'redoslijed in grid
        mtable.Rows.Add(3, str_SortBy_MJESTO)                       'redoslijed in grid

        Return mtable
    End Function

#End Region

#Region "UI Sizing/Controls/Display -> NO MODIFICATIONS -> ALL Cases"

    ''' <summary>
    ''' Applies the shared skin to the form, labels, grid and buttons, then switches between the
    ''' keyboard (PC) layout and the touch layout based on the licence's program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            'form setings
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)                       'Set labels in controls
            SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_sortBy)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)

            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)                     'Set grid control

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Upis)                 'Set buttons in control
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Izmjena)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Brisi)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_PregledPodataka)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)                   'Set navigation buttons in control
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            'force PC display in case licence TOUCH
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                ' In PC mode the grid fills the form and both button panels are hidden. The user
                ' works with function keys, so the F-option labels that list them are shown
                ' instead.
                PanelMain2.Dock = DockStyle.Fill
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_Upis.Visible = False                 'Set buttons in control
                Me.UltraButton_Izmjena.Visible = False
                Me.UltraButton_Brisi.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Keyboard.Visible = False
                Me.UltraButton_PregledPodataka.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False               'Set navigation buttons in control
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True

            Else

                ' In the touch layout every action and navigation button is visible, and the F-key
                ' hint labels are hidden because there may be no keyboard.
                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Upis.Visible = True                         'Set buttons in control
                Me.UltraButton_Izmjena.Visible = True
                Me.UltraButton_Brisi.Visible = True
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Keyboard.Visible = True
                Me.UltraButton_PregledPodataka.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True                       'Set navigation buttons in control
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932005" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stacks five equal buttons down the panel with a gap of var_RazmakIzmedjuBotuna between them.
    ''' For a height of 500 and a gap of 5: (500 - 4*5) / 5 = 96, and the tops are at 0, 101, 202,
    ''' 303 and 404.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize

        Try

            Dim vButtons_COUNT As Integer = 5
            Dim vPanel_H As Integer = Me.Panel_Buttons_UpDown.Height

            'calculating button height & width & position
            Dim vButtons_H As Integer = Round((vPanel_H - (vButtons_COUNT - 1) * var_RazmakIzmedjuBotuna) / vButtons_COUNT)

            'applying height
            Me.UltraButton_page_up.Height = vButtons_H
            Me.UltraButton_up.Height = vButtons_H
            Me.UltraButton_down.Height = vButtons_H
            Me.UltraButton_page_down.Height = vButtons_H
            ' UltraButton_Keyboard gets this height for now, but it is recalculated below once its
            ' top is known.
            Me.UltraButton_Keyboard.Height = vButtons_H

            'aplying_location
            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, vButtons_H + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * vButtons_H + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * vButtons_H + 3 * var_RazmakIzmedjuBotuna)
            ' Each top is its index times (button height + gap), so button n starts right after n
            ' buttons and n gaps.
            Me.UltraButton_Keyboard.Location = New Point(Me.UltraButton_Keyboard.Location.X, 4 * vButtons_H + 4 * var_RazmakIzmedjuBotuna)

            'aplying_height
            Me.UltraButton_Keyboard.Height = vPanel_H - Me.UltraButton_Keyboard.Location.Y


        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932006" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Lays out seven equal buttons across the bottom panel with var_RazmakIzmedjuBotuna between
    ''' them. The order here sets the order on screen.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize

        Try

            Dim vButtons_COUNT As Integer = 7
            Dim vPanel_W As Integer = Me.Panel_Bottom_Buttons.Width
            Dim vPanel_H As Integer = Me.Panel_Bottom_Buttons.Height

            'calculating button height & width & position
            Dim vButtons_W As Integer = Round((vPanel_W - (vButtons_COUNT - 1) * var_RazmakIzmedjuBotuna) / vButtons_COUNT)

            'applying width
            Me.UltraButton_Redoslijed.Width = vButtons_W
            Me.UltraButton_Upis.Width = vButtons_W
            Me.UltraButton_Izmjena.Width = vButtons_W
            Me.UltraButton_Brisi.Width = vButtons_W
            Me.UltraButton_PregledPodataka.Width = vButtons_W
            Me.UltraButton_Tisak.Width = vButtons_W
            Me.UltraButton_Cancel.Width = vButtons_W

            'aplying_location
            Me.UltraButton_Redoslijed.Location = New Point(0, Me.UltraButton_Redoslijed.Location.Y)
            Me.UltraButton_Upis.Location = New Point(vButtons_W + var_RazmakIzmedjuBotuna, Me.UltraButton_Upis.Location.Y)
            Me.UltraButton_Izmjena.Location = New Point(2 * vButtons_W + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_Izmjena.Location.Y)
            Me.UltraButton_Brisi.Location = New Point(3 * vButtons_W + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_Brisi.Location.Y)
            Me.UltraButton_PregledPodataka.Location = New Point(4 * vButtons_W + 4 * var_RazmakIzmedjuBotuna, Me.UltraButton_PregledPodataka.Location.Y)
            Me.UltraButton_Tisak.Location = New Point(5 * vButtons_W + 5 * var_RazmakIzmedjuBotuna, Me.UltraButton_Tisak.Location.Y)
            ' Cancel starts at 6 * 96 + 6 * 5 = 606 in the example above.
            Me.UltraButton_Cancel.Location = New Point(6 * vButtons_W + 6 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)
            'force last button (far right) in case there is empty error
            Me.UltraButton_Cancel.Width = vPanel_W - Me.UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932007" + vbNewLine + ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Splits the search panel into two halves: the caption on the left and the typed search text
    ''' on the right, each 10 pixels narrower than half the width.
    ''' </summary>
    Private Sub Panel_Search_Resize(sender As Object, e As EventArgs) Handles panel_pretraga.Resize

        Try

            Dim vLabGrid_W As Integer = Me.panel_pretraga.Width

            Me.lbl_stat_2.Width = vLabGrid_W / 2 - 10
            Me.lbl_search.Width = vLabGrid_W / 2 - 10
            Me.lbl_stat_2.Location = New Point(5, 0)
            ' For a panel 400 wide, each label is 190 wide, the caption starts at x 5, and the
            ' search text starts at x 205.
            Me.lbl_search.Location = New Point(vLabGrid_W / 2 + 5, 0)

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932008" + vbNewLine + ex.ToString)
        End Try
    End Sub

#End Region

#Region "UI Control BUTTONS -> NO MODIFICATIONS -> ALL Cases"

    ''' <summary>
    ''' One handler serves all four navigation buttons. Only the button's Name is passed to the grid
    ''' helper, so the name alone decides which way the grid moves, and renaming a button changes
    ''' its behaviour.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_down.Click
        Try

            Dim BtnTemp As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, BtnTemp.Name)

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932009" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each action button below only forwards to the same StartOption_* method that the matching
    ''' function key calls in frm_Osnovno_DOBAVLJACI_List_KeyDown.
    ''' </summary>
    Private Sub UltraButton_Redoslijed_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            StartOption_DOBAVLJACI_REDOSLJED()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932010" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Upis_Click(sender As Object, e As EventArgs) Handles UltraButton_Upis.Click
        Try
            StartOption_DOBAVLJACI_UPIS()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932011" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Izmjena_Click(sender As Object, e As EventArgs) Handles UltraButton_Izmjena.Click
        Try
            StartOption_DOBAVLJACI_IZMJENA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932012" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Brisi_Click(sender As Object, e As EventArgs) Handles UltraButton_Brisi.Click
        Try
            StartOption_DOBAVLJACI_BRISI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932013" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_DOBAVLJACI_TISAK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932014" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try

            ' Opens the shared touch keyboard with empty starting text, 20 and the prompt
            ' str_Admin_ListBig_KeyboardMsg. Its result is read only when it closes with OK.
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_Admin_ListBig_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                ' In advanced search, the typed text replaces the whole current search instead of
                ' being appended to it, and the filter is applied again.
                If varConfig_ADVANCED_SEARCH = True Then
                    lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                Else
                    ' Without advanced search, only the first character is used, to jump to a row
                    ' by do_name. The empty check guards Substring(0, 1), which would throw on an
                    ' empty string.
                    If memFrm_Touch_Keyboard_FULL.keyboard_string <> "" Then
                        mod_ultra_grid_SelectRow_ByFirstLetter(Me.UltraGrid_Main, "do_name", memFrm_Touch_Keyboard_FULL.keyboard_string.Substring(0, 1))
                    End If
                End If
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932015" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_PregledPodataka_Click(sender As Object, e As EventArgs) Handles UltraButton_PregledPodataka.Click
        Try
            StartOption_DOBAVLJACI_PREGLED_PODATAKA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932016" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932017" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' In advanced search, each printable character is appended and the filter is applied again.
    ''' Control characters are skipped here because Backspace is handled in UltraGrid_Main_KeyUp.
    ''' Without advanced search, the pressed character itself is used for a first-letter jump on
    ''' do_name.
    ''' </summary>
    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress

        Try


            If varConfig_ADVANCED_SEARCH = True Then
                If Char.IsControl(e.KeyChar) = False Then
                    lbl_search.Text = lbl_search.Text + e.KeyChar.ToString
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                End If
            Else
                mod_ultra_grid_SelectRow_ByFirstLetter(Me.UltraGrid_Main, "do_name", CStr(e.KeyChar))
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932018" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Backspace drops the last search character and filters again. The empty check keeps Substring
    ''' from getting a length of -1. Delete and every other key are ignored.
    ''' </summary>
    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try

            If varConfig_ADVANCED_SEARCH = True Then
                Select Case e.KeyValue
                    Case Windows.Forms.Keys.Back
                        If lbl_search.Text <> "" Then
                            lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                            Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                        End If
                    Case Windows.Forms.Keys.Delete
                    Case Else
                End Select
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932019" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the search text on the list object and filters the DataView to rows whose do_name
    ''' contains it.
    ''' </summary>
    Public Sub Grid_START_SEARCH_ADVANCED_MAIN(ByVal search_text As String)
        Try

            Var_CurrentList_Obj.Filter_Search_Text = search_text
            ' Escapes the text for a DataView RowFilter LIKE. A single quote is doubled, and the
            ' wildcards [, * and % are wrapped in brackets so they match literally. "[" must be
            ' replaced first, or the brackets added around * and % would be escaped again.
            ' Example: a*b becomes a[*]b, and x'y becomes x''y.
            Dim filterText As String = Replace(Replace(Replace(Replace(Var_CurrentList_Obj.Filter_Search_Text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]")
            ' An empty search gives LIKE '%%', which puts no limit on the name, so clearing the
            ' search shows all the rows again.
            Var_CurrentList_Obj.Lista_DView.RowFilter = "do_name LIKE'%" & filterText & "%'"

            ' The caption count comes from the grid's rows after filtering, so it shows how many
            ' rows match, not the total.
            Me.UltraGrid_Main.Text = str_Admin_ListBig_gridCaption_DOBAVLJACI & " " & Me.UltraGrid_Main.Rows.Count

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932020" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the row as soon as it becomes active, so the highlight follows the arrow keys and
    ''' the navigation buttons.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932021" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the grid binds to the data. It sets captions, widths and alignment for six
    ''' columns, and the last argument runs from 0 to 5 in the order they are listed. Columns such
    ''' as do_fax and do_ziro_racun are not set up here, but their values remain in the rows and the
    ''' edit and view methods still read them.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout

        Try
            'set table views invisible
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_name", str_GridHeader_NAZIV_DOBAVLJACA, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_oib", str_GridHeader_OIB, "", 120, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_maticni_broj", str_GridHeader_MATICNI_BROJ, "", 120, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)

            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_adresa", str_GridHeader_ADRESA, "", 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_mjesto", str_GridHeader_MJESTO, "", 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)

            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_tel", str_GridHeader_TELEFON, "", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)

            'set caption
            Me.UltraGrid_Main.Text = str_Admin_ListBig_gridCaption_DOBAVLJACI & " " & Me.UltraGrid_Main.Rows.Count

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932022" + vbNewLine + ex.ToString)
        End Try

    End Sub

#End Region

#Region "UI Control BUTTONS - MODIFICATIONS for DOBAVLJACI - ALL cases"

    ''' <summary>
    ''' Offers the choices from CreateSortByList_Dobavljaci. Only when the dialog returns OK is the
    ''' chosen SortIndex stored and applied, so cancelling keeps the current sort.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_REDOSLJED()
        Try

            Dim frmSort As New frm_Pub_LIST_SELECT_SORTBY
            frmSort.SetData(CreateSortByList_Dobavljaci)
            frmSort.ShowDialog()
            If frmSort.DialogResult = Windows.Forms.DialogResult.OK Then
                Var_CurrentList_Obj.SortBy_Index = CInt(frmSort.sel_SortByRow.Cells("SortIndex").Value)
                Apply_GridListSort()
            End If

        Catch ex As Exception
            Dim str_message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(str_message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932023" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the item dialog in VIEW_NEW mode with no object. If it returns OK, a matching row is
    ''' added to the DataView from frmItem.varCurrentDobavljac. This method makes no database call,
    ''' and the new row takes its do_id_pk from the object the dialog returns.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_UPIS()
        Try
            Dim frmItem As New frm_Osnovno_DOBAVLJACI_Item
            frmItem.SetData(Nothing, Enum_DialogMode.VIEW_NEW)
            frmItem.ShowDialog()
            If frmItem.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim newDoba As cls_osn_DOBAVLJAC_Item = frmItem.varCurrentDobavljac

                ' AddNew creates a pending row, and EndEdit below commits it to the view. Without
                ' EndEdit the row is not committed and can be dropped by the next AddNew or
                ' CancelEdit.
                Dim mNewRow As DataRowView = Var_CurrentList_Obj.Lista_DView.AddNew
                mNewRow("do_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(newDoba.ID)
                mNewRow("do_name") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.Naziv)
                mNewRow("do_adresa") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.Adresa)
                mNewRow("do_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.Mjesto)
                mNewRow("do_maticni_broj") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.MB)
                mNewRow("do_oib") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.OIB)
                mNewRow("do_tel") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.Tel)
                mNewRow("do_fax") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.Fax)
                mNewRow("do_ziro_racun") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.ZiroRacun)
                mNewRow("do_kontakt_osoba") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.KontaktOsoba)
                mNewRow("do_kontakt_osoba_mob") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.KontaktOsoba_Mob)
                mNewRow("do_biljeska") = mod_convert_data_APP_To_DB_Get_TEXT(newDoba.Zabiljeska)
                mNewRow.EndEdit()

                'select current row
                mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "do_id_pk", CStr(newDoba.ID))
                Me.UltraGrid_Main.Text = str_Admin_ListBig_gridCaption_DOBAVLJACI & " " & Me.UltraGrid_Main.Rows.Count

            End If

        Catch ex As Exception
            Dim str_message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(str_message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932024" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every cell of the active row into a new cls_osn_DOBAVLJAC_Item and opens the dialog
    ''' in VIEW_EDIT mode. Because the dialog works on that copy, cancelling leaves the grid row
    ''' untouched. On OK, the dialog's object is written back to the same cells. With no active row,
    ''' nothing happens.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_IZMJENA()

        Try

            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim SelRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.UltraGrid_Main.ActiveRow

                Dim ExtObjTemp As cls_osn_DOBAVLJAC_Item = New cls_osn_DOBAVLJAC_Item
                ' Each DB value goes through the DB_To_APP helpers, and each value written back
                ' goes through the APP_To_DB helpers. Both directions must stay paired for every
                ' column, including those not shown in the grid.
                ExtObjTemp.ID = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(SelRow.Cells("do_id_pk").Value))
                ExtObjTemp.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_name").Value)
                ExtObjTemp.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_adresa").Value)
                ExtObjTemp.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_mjesto").Value)
                ExtObjTemp.MB = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_maticni_broj").Value)
                ExtObjTemp.OIB = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_oib").Value)
                ExtObjTemp.Tel = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_tel").Value)
                ExtObjTemp.Fax = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_fax").Value)
                ExtObjTemp.ZiroRacun = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_ziro_racun").Value)
                ExtObjTemp.KontaktOsoba = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_kontakt_osoba").Value)
                ExtObjTemp.KontaktOsoba_Mob = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_kontakt_osoba_mob").Value)
                ExtObjTemp.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_biljeska").Value)

                Dim frmItem As New frm_Osnovno_DOBAVLJACI_Item
                frmItem.SetData(ExtObjTemp, Enum_DialogMode.VIEW_EDIT)
                frmItem.ShowDialog()
                If frmItem.DialogResult = Windows.Forms.DialogResult.OK Then

                    Dim subjItem As cls_osn_DOBAVLJAC_Item = frmItem.varCurrentDobavljac

                    'UPDATE data
                    SelRow.Cells("do_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(subjItem.ID)
                    SelRow.Cells("do_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.Naziv)
                    SelRow.Cells("do_adresa").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.Adresa)
                    SelRow.Cells("do_mjesto").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.Mjesto)
                    SelRow.Cells("do_maticni_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.MB)
                    SelRow.Cells("do_oib").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.OIB)
                    SelRow.Cells("do_tel").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.Tel)
                    SelRow.Cells("do_fax").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.Fax)
                    SelRow.Cells("do_ziro_racun").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.ZiroRacun)
                    SelRow.Cells("do_kontakt_osoba").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.KontaktOsoba)
                    SelRow.Cells("do_kontakt_osoba_mob").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.KontaktOsoba_Mob)
                    SelRow.Cells("do_biljeska").Value = mod_convert_data_APP_To_DB_Get_TEXT(subjItem.Zabiljeska)

                    'trigger update in case connected controll on form
                    Me.UltraGrid_Main.UpdateData()

                    'select updated row
                    mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "do_id_pk", CStr(subjItem.ID))
                    Me.UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(SelRow)

                End If

            End If

        Catch ex As Exception
            Dim str_message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(str_message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932025" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills an item object from the active row the same way the edit does, but opens it in
    ''' VIEW_READONLY mode. The dialog result is ignored and nothing is written back.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_PREGLED_PODATAKA()
        Try

            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim SelRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.UltraGrid_Main.ActiveRow

                Dim ExtObjTemp As cls_osn_DOBAVLJAC_Item = New cls_osn_DOBAVLJAC_Item
                ExtObjTemp.ID = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(SelRow.Cells("do_id_pk").Value))
                ExtObjTemp.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_name").Value)
                ExtObjTemp.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_adresa").Value)
                ExtObjTemp.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_mjesto").Value)
                ExtObjTemp.MB = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_maticni_broj").Value)
                ExtObjTemp.OIB = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_oib").Value)
                ExtObjTemp.Tel = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_tel").Value)
                ExtObjTemp.Fax = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_fax").Value)
                ExtObjTemp.ZiroRacun = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_ziro_racun").Value)
                ExtObjTemp.KontaktOsoba = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_kontakt_osoba").Value)
                ExtObjTemp.KontaktOsoba_Mob = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_kontakt_osoba_mob").Value)
                ExtObjTemp.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_biljeska").Value)

                Dim frmItem As New frm_Osnovno_DOBAVLJACI_Item
                frmItem.SetData(ExtObjTemp, Enum_DialogMode.VIEW_READONLY)
                frmItem.ShowDialog()

            End If

        Catch ex As Exception
            Dim str_message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(str_message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932026" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_DOBAVLJACI_BRISI()


        Try
            'get current index
            'get supplier id and name
            'test whether the supplier is used
            'delete from database and grid

            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then
                ' The ID, name and index are read before anything is deleted, because once the row
                ' is deleted the active row no longer refers to it.
                Dim SelRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.UltraGrid_Main.ActiveRow

                Dim SelId As Integer = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(SelRow.Cells("do_id_pk").Value))
                Dim SelName As String = mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("do_name").Value)
                Dim SelIndex As Integer = Me.UltraGrid_Main.ActiveRow.Index

                'check if supplier is used
                Dim varDbTesting As DataSet = var_DatabaseObject.DBase_DeleteInfo_DOBAVLJACI(SelId)
                If varDbTesting.Tables(0).Rows.Count <> 0 Then

                    Dim frmError As New frm_Osn_DELETE_Error
                    frmError.DisplayData(SelName, Enum_Form_Data_DeleteError.DOBAVLJACI, varDbTesting)
                    frmError.ShowDialog()

                Else

                    ' The user must confirm with OK before anything is deleted.
                    Dim frmMsg As New frm_Pub_MESSAGEBOX(str_Admin_ListBig_DOBAVLJACI_AskDelete, Enum_MessageBox.MSG_QUESTION)
                    frmMsg.ShowDialog()
                    If frmMsg.DialogResult = Windows.Forms.DialogResult.OK Then

                        ' The database delete runs before the grid row is removed. If it throws,
                        ' the catch block shows the message and the row stays in the grid.
                        var_DatabaseObject.DBase_Delete_DOBAVLJACI(SelId)

                        'update grid list
                        SelRow.Delete(False)
                        ' Selects by the old index, which now holds the row that moved up into the
                        ' deleted row's place.
                        mod_ultra_grid_SelectRow(Me.UltraGrid_Main, SelIndex)
                        Me.UltraGrid_Main.Text = str_Admin_ListBig_gridCaption_DOBAVLJACI & " " & Me.UltraGrid_Main.Rows.Count

                    End If

                End If

            End If

        Catch ex As Exception
            Dim str_message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(str_message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932027" + vbNewLine + ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick an output: 1 POS printer, 2 A4 print, 3 PDF, 4 Excel, 5 email. Any other
    ''' value of v_Selected_Index runs nothing.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_TISAK()
        Try

            Dim frmPSel As New frm_Pub_PRINT_SELECT
            frmPSel.ShowDialog()

            'call a correct sub for priting
            Me.Refresh()
            Application.DoEvents()

            Select Case frmPSel.v_Selected_Index

                Case 1
                    StartOption_DOBAVLJACI_PRINT_POS()

                Case 2
                    StartOption_DOBAVLJACI_PRINT_A4()

                Case 3
                    StartOption_DOBAVLJACI_CREATE_PDF()

                Case 4
                    StartOption_DOBAVLJACI_CREATE_EXCEL()

                Case 5
                    StartOption_DOBAVLJACI_EMAIL_SEND()

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932028" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the whole list object, not the grid, on the configured POS printer with the list
    ''' print index.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_PRINT_POS()

        Try

            Dim frmPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, -1.0)
            frmPrint.SetPrintObjectAndIndex(Var_CurrentList_Obj, Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DOBAVLJACA)
            frmPrint.ShowDialog()

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932029" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' StartPrint receives the list object and print index before the A4 form is shown modally.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_PRINT_A4()

        Try

            Dim frmPrint As New frm_Pub_PRINT_A4
            frmPrint.StartPrint(Var_CurrentList_Obj, Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DOBAVLJACA)
            frmPrint.ShowDialog()

        Catch ex As Exception
            mod_log_ErrorFileWrite("2961932030" + vbNewLine + ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_DOBAVLJACI_CREATE_PDF()
        'PURPOSE: create pdf
        Try

            ' The file name is made from the two trimmed fiscal config values joined by an
            ' underscore, then a space and the report title. For example, A and B give "A_B "
            ' followed by str_Report_Title_DOBAVLJACI.
            Dim varReportFilename As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DOBAVLJACI
            mod_PRINT_PDF.mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DOBAVLJACA, varReportFilename, Var_CurrentList_Obj)

        Catch ex As Exception
            ' The export paths show ex.Message directly, instead of passing it through the
            ' database error text helper as the data actions do.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932031" + vbNewLine + ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_DOBAVLJACI_CREATE_EXCEL()

        'PURPOSE: create excell

        Try
            Dim varReportFilename As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DOBAVLJACI
            ' Builds the same file name as the PDF path. Unlike the PDF and email paths, the grid
            ' control is passed along with the list object.
            mod_print_excel_CREATE_EXCEL(CType(3, Enum_PrintIndex), varReportFilename, Var_CurrentList_Obj, Me.UltraGrid_Main)



        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932032" + vbNewLine + ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_DOBAVLJACI_EMAIL_SEND()
        Try
            ' Uses the same file name scheme and print index as the PDF export and hands both to
            ' the email routine together with the list object.
            Dim varReportFilename As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DOBAVLJACI
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DOBAVLJACA, varReportFilename, Var_CurrentList_Obj)
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2961932033" + vbNewLine + ex.ToString)
        End Try
    End Sub

#End Region

End Class
