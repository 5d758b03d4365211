' Shows an opening-stock list of articles in an Infragistics grid, lets the user add, change,
' remove and reorder rows, and writes the whole list to the database in one save. The caller
' builds the form with a dialog mode, hands it a list object through SetData and shows it modally.
' Every edit works on that object's DataView, and RecalculateAndRedisplay_Total_Data then sums six
' money columns back into the object and the total labels. IsFormDirty is set by each edit and
' cleared only by a successful save, and it decides whether closing asks for confirmation.
' Keyboard keys and touch buttons call the same StartOption methods, and the printed, PDF, Excel
' and e-mail outputs all read that same object.
Imports Infragistics.Win

''' <summary>
''' Modal dialog driven from outside: construct it with a mode, call SetData, then ShowDialog.
''' CurObj is Nothing until SetData runs, and the grid is bound to its ArtikliDView, so grid edits,
''' totals, printing and saving all read and change that one object. DialogResult OK means either
''' the save succeeded or there was nothing to save; Cancel comes from Escape or the Cancel button.
''' Every handler catches and logs its own exceptions under its own code, so no error leaves the
''' form.
''' </summary>
Public Class frm_Skladiste_POCETNO_STANJE_List
    '
    ' CurrentObject
    '
    Public CurObj As cls_sklad_POCETNO_STANJE_List
    '
    ' public vars
    '
    Public enum_FormMode As mod_CONSTANTS.Enum_DialogMode
    ''' <summary>
    ''' Holds 1 to 5, the order picked in the sort dialog. SetData resets it to 1 (article name),
    ''' and Apply_SortByCurrentIndex maps it to a sort column; any other value matches no case and
    ''' leaves the current sort unchanged.
    ''' </summary>
    Public var_CurrentSortByIndex As Integer
    '
    ' internal vars
    '
    Private IsFormDirty As Boolean = False
    Private AskOnExit As Boolean = False
    ''' <summary>
    ''' Article catalogue for the add dialog. It is loaded from the database on the first add only
    ''' and reused for every later add while this form lives, so articles created in the meantime
    ''' won't be offered until a new form is built.
    ''' </summary>
    Private ARTIKLIlist As cls_osn_ARTIKAL_List
    '
    ' Constructor
    '
    Public Sub New(ByVal in_enum_FormMode As mod_CONSTANTS.Enum_DialogMode)
        '
        ' This call is required by the designer.
        '
        Try
            InitializeComponent()
            '
            ' set passed enums
            '
            enum_FormMode = in_enum_FormMode
            '
            ' setup form for display - only GUI changes
            '
            Call Display_GUI()
            '
            ' Add any initialization after the InitializeComponent() call.
            '
            Call SetAllStaticStrings()
            ' SetAllStaticStrings and this call both read enum_FormMode, which is why the mode is
            ' stored first. This call must also come after Display_GUI: on a touch install
            ' Display_GUI makes every bottom button visible, and only this call hides the four
            ' editing buttons again when the mode is not VIEW_EDIT. Swapping the two calls would
            ' show edit buttons in a read-only view.
            Call SetView_by_EnumForm()
            '
            ' set boder to fixed single, if in admin mode, no borders, no system butons
            '
            If (varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS) Then
                ' The border follows a global toolbar setting, not the dialog mode. When the flag
                ' is on the form keeps a fixed single border; otherwise it has no border and no
                ' system buttons at all.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
            '
            ' error
            '
        Catch ex As Exception
            ' On failure the constructor only logs the code and the full exception. The form is
            ' still returned to the caller, possibly only partly set up.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ' 
    ' KEY DOWN
    ''
    Private Sub frm_skladiste_pocetno_stanje_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F2 (sort) and F7 (output) work in both modes. F5, Enter, F8 and F12 act only in
            ' VIEW_EDIT, the same actions whose buttons are hidden in read-only mode. Escape
            ' closes with Cancel, which still passes through the FormClosing dirty check. F3, F4,
            ' F6 and F9 have empty cases and, like any unlisted key, do nothing.
            Select Case e.KeyCode
                Case Keys.F2 ' Redoslijed
                    Call StartOption_REDOSLIJED()
                Case Keys.F5 ' upis artikla
                    If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_EDIT Then
                        StartOption_ADD_ARTIKAL()
                    End If
                Case Keys.Enter ' izmjena artikla
                    If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_EDIT Then
                        StartOption_IZMJENA_ARTIKAL()
                    End If
                Case Keys.F8 ' brisi artikla
                    If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_EDIT Then
                        StartOption_BRISI_ARTIKAL()
                    End If
                Case Keys.F7
                    Call StartOption_PRINT()
                Case Keys.F10 ' calculator
                    ' F10 and F11 open the memFrm_Calculator and memFrm_Calendar dialogs modally
                    ' over this form; neither reads nor changes the list here.
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11 ' calendar
                    memFrm_Calendar.ShowDialog()
                Case Keys.F12 ' closing
                    If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_EDIT Then
                        Call StartOption_EXIT_AND_SAVE()
                    End If
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F3
                Case Keys.F4
                Case Keys.F6
                Case Keys.F9
            End Select
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' FORM CLOSING
    '
    Private Sub frm_skladiste_pocetno_stanje_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Every way out comes through here: Escape, Cancel, the window's close box, and the
            ' close triggered by a successful save. While edits are unsaved, the user must answer
            ' OK to close and lose them; any other answer cancels the close, and the form stays
            ' open with its edits. StartOption_EXIT_AND_SAVE clears IsFormDirty before setting
            ' DialogResult, which is why a finished save doesn't ask again.
            If (IsFormDirty) Then
                Dim msgDialog As frm_Pub_MESSAGEBOX
                msgDialog = New frm_Pub_MESSAGEBOX(frm_Sklad_List_PocStanje_ASK_Exit, mod_CONSTANTS.Enum_MessageBox.MSG_QUESTION)
                Call msgDialog.ShowDialog()
                If msgDialog.DialogResult <> Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                End If
            End If
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' Set up all STATIC strings on form = TEXTs
    '
    Public Sub SetAllStaticStrings()
        Try
            '
            ' MAIN Label
            '
            Me.Text = frm_Sklad_PocStanje_MainLabel
            ' The same main text goes to the window caption and to the headline label, so both
            ' always read alike.
            lbl_main.Text = frm_Sklad_PocStanje_MainLabel
            '
            ' TEXT STATIC
            '
            lbl_Stat_1.Text = str_PT_VPC_ZADUZENJE
            lbl_Stat_2.Text = str_PT_PDV_ZADUZENJE
            lbl_Stat_3.Text = str_PT_MPC_ZADUZENJE
            lbl_Stat_4.Text = str_PT_UK_POV_NAK
            lbl_Stat_5.Text = str_PT_UK_NABAVA_VPC
            lbl_Stat_6.Text = str_PT_UK_NABAVA_PDV
            '
            ' buttons
            '
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_BrisanjeStavke.Text = str_Btn_BRISANJE_ARTIKLA
            UltraButton_IzmjenaStavke.Text = str_Btn_IZMJENA_ARTIKLA
            UltraButton_UpisStavke.Text = str_Btn_UnosStavke
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_SaveAndExit.Text = str_Btn_SAVE_AND_EXIT
            '
            ' Foptions
            '
            If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_EDIT Then
                ' The F-key hint texts differ by mode, so a read-only view doesn't advertise the
                ' edit keys. Display_GUI decides whether these labels are visible at all: they are
                ' shown only for the PC program type.
                lbl_F_opt_1.Text = frm_Sklad_PocStanje_Foption_EDIT_1
                lbl_F_opt_2.Text = frm_Sklad_PocStanje_Foption_EDIT_2
            Else
                lbl_F_opt_1.Text = frm_Sklad_PocStanje_Foption_READONLY_1
                lbl_F_opt_2.Text = frm_Sklad_PocStanje_Foption_READONLY_2
            End If
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' Start display and fill data
    '
    Public Sub SetData(ByVal InObj As cls_sklad_POCETNO_STANJE_List)
        Try
            '
            ' set current object
            '
            CurObj = InObj
            '
            ' set total grid counts
            '
            lbl_Count_Nabava_VPC.Text = CurObj.count_nabava_VPC.ToString("####,##0.00")
            lbl_Count_Nabava_PDV.Text = CurObj.count_nabava_PDV.ToString("####,##0.00")
            lbl_Count_Pov_Naknada.Text = CurObj.count_zad_POV_NAK.ToString("####,##0.00")
            lbl_Count_Zad_VPC.Text = CurObj.count_zad_VPC.ToString("####,##0.00")
            lbl_Count_Zad_PDV.Text = CurObj.count_zad_PDV.ToString("####,##0.00")
            lbl_Count_Zad_MPC.Text = CurObj.count_zad_MPC.ToString("####,##0.00")
            '
            ' fill GRID ---------------------------------------------------------
            '
            UltraGrid_Main.DataSource = CurObj.ArtikliDView
            ' Every SetData starts sorted by article name, whatever order was in use before.
            ' Apply_SortByCurrentIndex also writes the choice into CurObj.SortBy_Index and
            ' SortBy_Description. The grid caption set just below is the title plus the view's row
            ' count, so a title followed by 12 rows reads "title 12".
            var_CurrentSortByIndex = 1
            Call Apply_SortByCurrentIndex()
            '
            ' if there is rows in grid then select last one
            ' if there is no rows in grids, then disable butons
            '
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow_Last(UltraGrid_Main)
            '
            ' set grid label
            '
            UltraGrid_Main.Text = frm_Sklad_List_PocStanje_Grid_Title & " " & CurObj.ArtikliDView.Count
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' recalculations
    '
    Public Sub RecalculateAndRedisplay_Total_Data()
        ' Totals are rebuilt from scratch rather than adjusted, so add, change and delete all
        ' share this one routine. Each run zeroes the six sums, then adds each row's value through
        ' the DB-to-app converter. For example, two rows with ps_zaduzenje_mpc of 10.50 and 4.25
        ' give count_zad_MPC 14.75. An empty view leaves all six totals at 0.00. The labels and
        ' the grid caption are then redrawn exactly as in SetData.
        Try
            '
            ' define vars
            '
            Dim Idx As Integer
            '
            ' PREPARE
            CurObj.count_nabava_VPC = 0
            CurObj.count_nabava_PDV = 0
            CurObj.count_zad_POV_NAK = 0
            CurObj.count_zad_VPC = 0
            CurObj.count_zad_PDV = 0
            CurObj.count_zad_MPC = 0
            For Idx = 0 To CurObj.ArtikliDView.Count - 1
                ' These column-to-total pairs must match the labels in SetData. The two nabava
                ' totals come from ps_nabava_ukupno_vpc and ps_nabava_ukupno_pdv, the return fee
                ' from ps_uk_pov_naknada, and the three zaduzenje totals from ps_zaduzenje_vpc,
                ' _pdv and _mpc.
                CurObj.count_nabava_VPC += mod_convert_data_DB_To_APP_Get_DOUBLE(CurObj.ArtikliDView(Idx).Item("ps_nabava_ukupno_vpc"))
                CurObj.count_nabava_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(CurObj.ArtikliDView(Idx).Item("ps_nabava_ukupno_pdv"))
                CurObj.count_zad_POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(CurObj.ArtikliDView(Idx).Item("ps_uk_pov_naknada"))
                CurObj.count_zad_VPC += mod_convert_data_DB_To_APP_Get_DOUBLE(CurObj.ArtikliDView(Idx).Item("ps_zaduzenje_vpc"))
                CurObj.count_zad_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(CurObj.ArtikliDView(Idx).Item("ps_zaduzenje_pdv"))
                CurObj.count_zad_MPC += mod_convert_data_DB_To_APP_Get_DOUBLE(CurObj.ArtikliDView(Idx).Item("ps_zaduzenje_mpc"))
            Next
            '
            ' set total grid counts
            '
            lbl_Count_Nabava_VPC.Text = CurObj.count_nabava_VPC.ToString("####,##0.00")
            lbl_Count_Nabava_PDV.Text = CurObj.count_nabava_PDV.ToString("####,##0.00")
            lbl_Count_Pov_Naknada.Text = CurObj.count_zad_POV_NAK.ToString("####,##0.00")
            lbl_Count_Zad_VPC.Text = CurObj.count_zad_VPC.ToString("####,##0.00")
            lbl_Count_Zad_PDV.Text = CurObj.count_zad_PDV.ToString("####,##0.00")
            lbl_Count_Zad_MPC.Text = CurObj.count_zad_MPC.ToString("####,##0.00")
            '
            ' set grid label
            '
            UltraGrid_Main.Text = frm_Sklad_List_PocStanje_Grid_Title & " " & CurObj.ArtikliDView.Count
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' bool, if article already added in BUSINESS object
    '
    Public Function ArticleExistsInList(ArticleID As Integer) As Boolean
        ' A linear scan of the view that compares ps_ar_id_fk with the given id, so the add loop
        ' pays one full pass for each article picked. A failure is logged and reported as False,
        ' which means the article would then be treated as not yet listed.
        Try
            '
            ' define vars
            Dim Idx As Integer
            '
            For Idx = 0 To CurObj.ArtikliDView.Count - 1
                If (ArticleID = mod_convert_data_DB_To_APP_Get_INTEGER(CurObj.ArtikliDView(Idx).Item("ps_ar_id_fk"))) Then
                    Return True
                End If
            Next
            Return False
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547007" & vbNewLine & ex.ToString)
            Return False
        End Try
    End Function
#Region "GUI"
    ''' <summary>
    ''' Visual setup only. It applies the shared skin to every label, button and the grid, then
    ''' picks a layout by program type. The PC layout is driven by the keyboard: the grid fills the
    ''' form, the button panels are hidden and the F-key hints are shown. Every other program type
    ''' shows the bottom and arrow buttons and hides the hints. SetView_by_EnumForm adjusts the edit
    ''' buttons afterwards according to the mode.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            '
            ' form background
            '
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            '
            ' Labels  
            '
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_SORTBY(lbl_sortby)
            '
            ' Labels Grid - COUNTs
            '
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Nabava_VPC)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Nabava_PDV)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Pov_Naknada)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Zad_VPC)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Zad_PDV)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Zad_MPC)
            '
            ' Labels Grid - STATIC TEXt
            '
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_2)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_3)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_4)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_5)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_6)
            '
            ' Labels Grid - F-options
            '
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_opt_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_opt_2)
            '
            ' ultra grid 
            '
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            '
            ' ultra buttons - bottom
            '
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_BrisanjeStavke)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IzmjenaStavke)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_UpisStavke)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SaveAndExit)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            '
            ' UP-DOWN BUTTONS - right
            '
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)
            '
            ' OPTION --------------------------------------------------------------------------------------------------
            '
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                '
                ' EXCEPTION - set ultra grid full size
                '
                UltraGrid_Main.Dock = DockStyle.Fill
                '
                ' up-down buttons
                '
                Panel_Buttons_UpDown.Visible = False
                '
                ' bottom butons
                '
                Panel_Bottom_Buttons.Visible = False
                ' All seven bottom buttons and all four arrow buttons are hidden one by one as
                ' well as their panels. SetView_by_EnumForm shows edit buttons again only for
                ' TOUCH, so on PC the F keys remain the only way to edit.
                UltraButton_Redoslijed.Visible = False
                UltraButton_BrisanjeStavke.Visible = False
                UltraButton_IzmjenaStavke.Visible = False
                UltraButton_UpisStavke.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_SaveAndExit.Visible = False
                UltraButton_Cancel.Visible = False
                '
                ' up-down buttons ------------- only visible for touchscreen
                '
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False
                '
                ' f options
                lbl_F_opt_1.Visible = True
                lbl_F_opt_2.Visible = True
                '
            Else
                '
                ' bottom butons
                '
                UltraButton_Redoslijed.Visible = True
                ' On any program type other than PC, all eleven buttons start out visible; in
                ' read-only mode SetView_by_EnumForm then hides four of them.
                UltraButton_BrisanjeStavke.Visible = True
                UltraButton_IzmjenaStavke.Visible = True
                UltraButton_UpisStavke.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_SaveAndExit.Visible = True
                UltraButton_Cancel.Visible = True
                '
                ' up-down buttons
                '
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                '
                ' f options
                lbl_F_opt_1.Visible = False
                lbl_F_opt_2.Visible = False
                '
            End If
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547008" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' set view - enum form
    '
    Private Sub SetView_by_EnumForm()
        Try
            ' Only the four editing buttons are touched. In VIEW_EDIT they are shown again only
            ' for the TOUCH program type, which leaves PC layouts without them. In any other mode
            ' they are hidden on every program type, while sort, print and cancel keep whatever
            ' visibility Display_GUI gave them.
            If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_EDIT Then
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                    UltraButton_BrisanjeStavke.Visible = True
                    UltraButton_IzmjenaStavke.Visible = True
                    UltraButton_UpisStavke.Visible = True
                    UltraButton_SaveAndExit.Visible = True
                End If
            Else
                UltraButton_BrisanjeStavke.Visible = False
                UltraButton_IzmjenaStavke.Visible = False
                UltraButton_UpisStavke.Visible = False
                UltraButton_SaveAndExit.Visible = False
            End If
            '
            ' errors
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("63344423008" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "BOTTOM PANEL"
    '
    ' resize
    '
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            '
            ' DEFINE VARS
            Dim ButtonCount As Integer
            Dim TotalHeight As Integer
            Dim ButtonHeight As Integer
            '
            ' CALC
            ButtonCount = 4
            TotalHeight = Me.Panel_Buttons_UpDown.Height
            ' Splits the panel height into four equal buttons separated by fixed gaps. With a
            ' height of 400 and a gap of 5: (400 - 3*5)/4 = 96.25, which rounds to 96, giving tops
            ' at 0, 101, 202 and 303. Math.Round sends halves to the even neighbour, so a share of
            ' 96.5 would also give 96.
            ButtonHeight = Math.Round((TotalHeight - (ButtonCount - 1) * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna) / ButtonCount)
            '
            ' SET HEIGHT
            UltraButton_page_up.Height = ButtonHeight
            UltraButton_up.Height = ButtonHeight
            UltraButton_down.Height = ButtonHeight
            UltraButton_page_down.Height = ButtonHeight
            '
            ' SET LOCATION
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, ButtonHeight + mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * ButtonHeight + 2 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna)
            ' After placement, the last button's height is stretched to the bottom of the panel,
            ' which absorbs the rounding: 400 - 303 = 97 instead of 96.
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * ButtonHeight + 3 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna)
            '
            ' SIZE LAST
            UltraButton_page_down.Height = TotalHeight - UltraButton_page_down.Location.Y
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' Chooses the slot layout by mode. In VIEW_EDIT seven buttons share the width;
            ' otherwise only sort, print and cancel are placed.
            If enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_EDIT Then
                Call Panel_Bottom_Buttons_Resize_EDIT()
            Else
                Call Panel_Bottom_Buttons_Resize_READ_ONLY()
            End If
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547010" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' EDIT BUTTONS - Rezise
    '
    Private Sub Panel_Bottom_Buttons_Resize_EDIT()
        Try
            '
            ' DEFINE VARS
            Dim ButtonCount As Integer
            Dim TotalWidth As Integer
            Dim ButtonWidth As Integer
            '
            ' CALC
            ButtonCount = 7
            TotalWidth = Me.Panel_Bottom_Buttons.Width
            ' Seven equal widths share the panel width minus six gaps. With a width of 800 and a
            ' gap of 5: (800 - 30)/7 = 110, giving left edges of 0, 115, 230, 345, 460, 575 and
            ' 690.
            ButtonWidth = Math.Round((TotalWidth - (ButtonCount - 1) * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna) / ButtonCount)
            '
            ' SET WIDTH
            UltraButton_Redoslijed.Width = ButtonWidth
            UltraButton_BrisanjeStavke.Width = ButtonWidth
            UltraButton_IzmjenaStavke.Width = ButtonWidth
            UltraButton_UpisStavke.Width = ButtonWidth
            UltraButton_Tisak.Width = ButtonWidth
            UltraButton_SaveAndExit.Width = ButtonWidth
            UltraButton_Cancel.Width = ButtonWidth
            '
            ' REDESING = EXCEPTION FOR ADMIN
            '
            ' also set location of two buttons
            '
            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            ' The left-to-right order is sort, add, change, delete, save, print, cancel, fixed
            ' here by position whatever the designer placement. Only X changes; each button keeps
            ' its own Y.
            UltraButton_UpisStavke.Location = New Point(ButtonWidth + mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_UpisStavke.Location.Y)
            UltraButton_IzmjenaStavke.Location = New Point(2 * ButtonWidth + 2 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_IzmjenaStavke.Location.Y)
            UltraButton_BrisanjeStavke.Location = New Point(3 * ButtonWidth + 3 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_BrisanjeStavke.Location.Y)
            UltraButton_SaveAndExit.Location = New Point(4 * ButtonWidth + 4 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_SaveAndExit.Location.Y)
            UltraButton_Tisak.Location = New Point(5 * ButtonWidth + 5 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            ' Cancel, in the last slot, is then widened to the right edge so rounding never leaves
            ' a gap. A width of 803 gives 773/7 ≈ 110.4, which rounds to 110, and Cancel gets 803
            ' - 690 = 113.
            UltraButton_Cancel.Location = New Point(6 * ButtonWidth + 6 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            '
            ' SIZE LAST
            UltraButton_Cancel.Width = TotalWidth - UltraButton_Cancel.Location.X
            '
            ' errors
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547061" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' READ_ONLY BUTTONS - REDESING
    '
    Private Sub Panel_Bottom_Buttons_Resize_READ_ONLY()
        Try
            '
            ' DEFINE VARS
            Dim ButtonCount As Integer
            Dim TotalWidth As Integer
            Dim ButtonWidth As Integer
            '
            ' CALC
            ButtonCount = 5
            TotalWidth = Me.Panel_Bottom_Buttons.Width
            ' Five slots are computed, but only three buttons are placed, in slots 2 to 4. The two
            ' left slots stay empty and the buttons sit on the right. With a width of 800 and a
            ' gap of 5: (800 - 20)/5 = 156, left edges of 322, 483 and 644, and Cancel widened to
            ' 800 - 644 = 156.
            ButtonWidth = Math.Round((TotalWidth - (ButtonCount - 1) * var_RazmakIzmedjuBotuna) / ButtonCount)
            '
            ' SET WIDTH
            UltraButton_Redoslijed.Width = ButtonWidth
            UltraButton_Tisak.Width = ButtonWidth
            UltraButton_Cancel.Width = ButtonWidth
            '
            ' REDESING
            '
            UltraButton_Redoslijed.Location = New Point(2 * ButtonWidth + 2 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_SaveAndExit.Location.Y)
            UltraButton_Tisak.Location = New Point(3 * ButtonWidth + 3 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point(4 * ButtonWidth + 4 * mod_PUBLIC_VARIABLES.var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            '
            ' SIZE LAST
            UltraButton_Cancel.Width = TotalWidth - UltraButton_Cancel.Location.X
            '
            ' errors
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547070" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "ULTRA GRID MAIN"

    '
    ' after row activated
    '
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            '
            ' VAZNO - OZNACITI DA JE ROW SELECTED = TRUE
            '
            UltraGrid_Main.ActiveRow.Selected = True
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547011" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' layout
    '
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' Every column is first hidden and made non-editable. The calls below then give fifteen
        ' columns a caption, format, width, alignment and position, where the last argument runs
        ' from 0 to 14. Bound columns that are not listed, such as ps_ar_id_fk, ar_jmj and the PDV
        ' id, stay in the data for the edit dialog but are not configured here.
        Try
            '
            ' set all columns
            '
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines fit the captions below, each of which joins two language strings
            ' with vbNewLine so they stack in one header.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2
            '
            ' header font
            '
            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 9
            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.[False]
            '
            ' set appearance of columns
            '
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", mod_LANGUAGE.str_GridHeader_SIFRA, "", 60, HAlign.Left, HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", mod_LANGUAGE.str_GridHeader_NAZIV_ARTIKLA_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_NAZIV_ARTIKLA_2, "", 210, HAlign.Left, HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", mod_LANGUAGE.str_GridHeader_GRUPA_ARTIKLA_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_GRUPA_ARTIKLA_2, "", 80, HAlign.Left, HAlign.Left, 2)
            ' N2 gives money columns two decimals. The quantity column uses N3, so a fractional
            ' quantity such as 1.250 shows in full.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_vpc_nabavna", mod_LANGUAGE.str_GridHeader_PROS_NAB_VPC_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_PROS_NAB_VPC_2, "N2", 70, HAlign.Right, HAlign.Right, 3)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_nabava_ukupno_pdv", mod_LANGUAGE.str_GridHeader_UK_NAB & vbNewLine & mod_LANGUAGE.str_GridHeader_PDV, "N2", 70, HAlign.Right, HAlign.Right, 4)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_nabava_ukupno_vpc", mod_LANGUAGE.str_GridHeader_UK_NAB & vbNewLine & mod_LANGUAGE.str_GridHeader_VPC, "N2", 70, HAlign.Right, HAlign.Right, 5)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_vpc", mod_LANGUAGE.str_GridHeader_VPC & vbNewLine & mod_LANGUAGE.str_GridHeader_CIJENA, "N2", 70, HAlign.Right, HAlign.Right, 6)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", mod_LANGUAGE.str_GridHeader_PDV & vbNewLine & mod_LANGUAGE.str_GridHeader_GRUPA, "", 90, HAlign.Right, HAlign.Right, 7)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_mpc", mod_LANGUAGE.str_GridHeader_MPC & vbNewLine & mod_LANGUAGE.str_GridHeader_CIJENA, "N2", 70, HAlign.Right, HAlign.Right, 8)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_pov_naknada", mod_LANGUAGE.str_GridHeader_POVR_NAK_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_POVR_NAK_2, "N2", 50, HAlign.Right, HAlign.Right, 9)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_kolicina", mod_LANGUAGE.str_GridHeader_POCETNA_KOLICINA_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_POCETNA_KOLICINA_2, "N3", 80, HAlign.Right, HAlign.Right, 10)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_uk_pov_naknada", mod_LANGUAGE.str_GridHeader_POVR_NAK_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_POVR_NAK_2, "N2", 60, HAlign.Right, HAlign.Right, 11)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_vpc", mod_LANGUAGE.str_GridHeader_RAZDUZENJE_VPC_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_ZADUZENJE_VPC_2, "N2", 80, HAlign.Right, HAlign.Right, 12)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_pdv", mod_LANGUAGE.str_GridHeader_RAZDUZENJE_PDV_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_ZADUZENJE_PDV_2, "N2", 80, HAlign.Right, HAlign.Right, 13)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_mpc", mod_LANGUAGE.str_GridHeader_RAZDUZENJE_MPC_1 & vbNewLine & mod_LANGUAGE.str_GridHeader_ZADUZENJE_MPC_2, "N2", 80, HAlign.Right, HAlign.Right, 14)
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547012" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "NAVIGATION"
    '
    ' NAVIGATION
    '
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            '
            ' click on normal button
            '
            Dim ob_ultra_button As Infragistics.Win.Misc.UltraButton
            ob_ultra_button = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' One handler serves all four arrow buttons. The helper learns which button was
            ' pressed from its Name, so renaming any of these buttons in the designer changes what
            ' the helper receives.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, ob_ultra_button.Name)
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547013" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "CLICKS LISTS"
    '
    ' REDOSLIJED
    '
    Private Sub UltraButton_Redoslijed_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            Call StartOption_REDOSLIJED()
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' BRISANJE
    '
    Private Sub UltraButton_BrisanjeStavke_Click(sender As Object, e As EventArgs) Handles UltraButton_BrisanjeStavke.Click
        Try
            ' Unlike the F8 key, this click does not check the mode; it relies on the button being
            ' hidden outside VIEW_EDIT. The add, change and save buttons work the same way.
            StartOption_BRISI_ARTIKAL()
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' IZMJENA
    '
    Private Sub UltraButton_IzmjenaStavke_Click(sender As Object, e As EventArgs) Handles UltraButton_IzmjenaStavke.Click
        Try
            StartOption_IZMJENA_ARTIKAL()
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547016" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' UPIS
    '
    Private Sub UltraButton_UpisStavke_Click(sender As Object, e As EventArgs) Handles UltraButton_UpisStavke.Click
        Try
            Call StartOption_ADD_ARTIKAL()
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547017" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' PRINT
    '
    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            Call StartOption_PRINT()
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547018" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' EXIT AND snimanje
    '
    Private Sub UltraButton_SaveAndExit_Click(sender As Object, e As EventArgs) Handles UltraButton_SaveAndExit.Click
        Try
            Call StartOption_EXIT_AND_SAVE()
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547019" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' CANCEL
    '
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Setting DialogResult closes the modal form, so FormClosing still asks first when
            ' there are unsaved edits.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547020" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "Redoslijed"
    '
    ' Apply sortby current index
    '
    Public Sub Apply_SortByCurrentIndex()
        ' Each case sets four things together: the view's Sort column, the on-screen label, and
        ' CurObj's SortBy_Index and SortBy_Description, so the object always carries the order the
        ' grid shows. Each sort is ascending on a single column; for example, 3 sorts by
        ' ps_kolicina and 5 by ps_zaduzenje_mpc.
        Try
            '
            ' pa na kraju sortiramo DataTable tj. order by
            '
            Select Case var_CurrentSortByIndex
                Case 1
                    CurObj.ArtikliDView.Sort = "ar_naziv"
                    lbl_sortby.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                    CurObj.SortBy_Index = 1
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 2
                    CurObj.ArtikliDView.Sort = "ar_sifra"
                    lbl_sortby.Text = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA
                    CurObj.SortBy_Index = 2
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA
                Case 3
                    CurObj.ArtikliDView.Sort = "ps_kolicina"
                    lbl_sortby.Text = str_REDOSLIJED & " " & str_SortBy_KOLICINA
                    CurObj.SortBy_Index = 3
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_KOLICINA
                Case 4
                    CurObj.ArtikliDView.Sort = "ps_mpc"
                    lbl_sortby.Text = str_REDOSLIJED & " " & str_SortBy_CIJENA
                    CurObj.SortBy_Index = 4
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_CIJENA
                Case 5
                    CurObj.ArtikliDView.Sort = "ps_zaduzenje_mpc"
                    lbl_sortby.Text = str_REDOSLIJED & " " & str_SortBy_ZADUZENJE
                    CurObj.SortBy_Index = 5
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_ZADUZENJE
            End Select
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547021" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' Get DataTable - prepare sortby list
    '
    Public Function GetOrderDatatable() As DataTable
        ' The SortIndex values are the case numbers used in Apply_SortByCurrentIndex. A new order
        ' needs both a row here and a case there with the same number. The table is built fresh on
        ' each call, so the language strings are read when the dialog opens.
        Try
            '
            ' define vars
            '
            Dim MyOrderList As DataTable
            '
            ' PREPARE columns for sort list
            ' 
            MyOrderList = New DataTable
            '
            ' columns
            '
            MyOrderList.Columns.Add("SortIndex", Type.GetType("System.Int32"))
            MyOrderList.Columns.Add("SortByName", Type.GetType("System.String"))
            '
            ' rows
            '
            MyOrderList.Rows.Add(1, str_SortBy_NAZIV_ARTIKLA)
            MyOrderList.Rows.Add(2, str_SortBy_SIFRA)
            MyOrderList.Rows.Add(3, str_SortBy_KOLICINA)
            MyOrderList.Rows.Add(4, str_SortBy_CIJENA)
            MyOrderList.Rows.Add(5, str_SortBy_ZADUZENJE)
            '
            ' return value
            '
            Return MyOrderList
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547022" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function
    '
    ' Start option REDOSLIJED
    '
    Public Sub StartOption_REDOSLIJED()
        Try
            '
            ' define vars
            '
            Dim frmSelectList As frm_Pub_LIST_SELECT_SORTBY
            '
            ' Open new FORM - list and select
            '
            frmSelectList = New frm_Pub_LIST_SELECT_SORTBY()
            frmSelectList.SetData(GetOrderDatatable)
            frmSelectList.ShowDialog()
            '
            ' get SELECTED data
            '
            If (frmSelectList.DialogResult = Windows.Forms.DialogResult.OK) Then
                ' Only OK changes the order. The picked row's SortIndex goes through CInt and is
                ' applied at once, re-sorting the bound view and with it the grid. Sorting does
                ' not mark the form dirty, so it is never saved as a change.
                var_CurrentSortByIndex = CInt(frmSelectList.sel_SortByRow.Cells("SortIndex").Value)
                Call Apply_SortByCurrentIndex()
            End If
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547023" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "Artikli Add - remove"
    '
    ' Add article - select from list
    '
    Public Sub StartOption_ADD_ARTIKAL()
        Try
            '
            ' define vars
            '
            Dim frm_ListSelect_Artikli As frm_Pub_LIST_SELECT_MULTISELECT
            Dim SingleRow As DataRowView
            Dim idx_artikl_fk As Integer
            '
            ' OBJECT Inicijaliziraj GRUPA ARTIKALA
            '
            If ARTIKLIlist Is Nothing Then
                ' The catalogue is loaded once and cached. The Is Nothing check also keeps the
                ' IsSelected column from being added twice, which a DataTable would reject as a
                ' duplicate name.
                ARTIKLIlist = New cls_osn_ARTIKAL_List
                ARTIKLIlist.Query_ar_is_active = 1
                ARTIKLIlist.Query_ar_kat_id_fk = 1  ' - saporno je artikle lista dohvatiti samo proizvode jer u skladištu je samo proizvodi
                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ARTIKLIlist)
                ARTIKLIlist.Lista_DTable.Columns.Add("IsSelected", Type.GetType("System.String"))
                ARTIKLIlist.Lista_DView = ARTIKLIlist.Lista_DTable.DefaultView
            End If
            '
            ' Open new FORM - checkboxes - select mutil checklistbox
            '
            frm_ListSelect_Artikli = New frm_Pub_LIST_SELECT_MULTISELECT(Enum_MultiSelectList.ARTIKLI)
            frm_ListSelect_Artikli.SetData(ARTIKLIlist.Lista_DView)
            frm_ListSelect_Artikli.ShowDialog()
            '
            ' get SELECTED data
            '
            If (frm_ListSelect_Artikli.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim Result_DTable As DataTable = frm_ListSelect_Artikli.sel_DTable
                ' OK with nothing ticked shows a timed error and leaves without touching the list.
                If (Result_DTable.Rows.Count = 0) Then
                    Dim msgDialog As frm_Pub_MESSAGEBOX_TIMER
                    msgDialog = New frm_Pub_MESSAGEBOX_TIMER(frm_admin_TSGrupe_DetArtikli_Msg_NoSelected, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    Call msgDialog.ShowDialog()
                    Exit Sub
                End If
                '
                ' Loop trough all rows and check if row already in table
                '
                Dim sel_index As Integer
                Dim sel_count As Integer
                Dim row_already_in_list As Boolean
                sel_count = Result_DTable.Rows.Count
                row_already_in_list = False
                ' Articles already listed, found by matching the picked ar_id_pk against
                ' ps_ar_id_fk, are skipped without a message: picking five articles when two are
                ' already listed adds three rows. Totals are recalculated once after the loop,
                ' even when every pick was a duplicate, and the form becomes dirty only if at
                ' least one row was added.
                For sel_index = 0 To sel_count - 1
                    idx_artikl_fk = mod_convert_data_DB_To_APP_Get_INTEGER(Result_DTable.Rows(sel_index).Item("ar_id_pk"))
                    row_already_in_list = ArticleExistsInList(idx_artikl_fk)
                    If (Not row_already_in_list) Then
                        ' AddNew returns an uncommitted row in the bound view. Names, group, PDV
                        ' and prices are copied from the catalogue, with ps_mpc taken from
                        ' ar_cijena_mpc_1. Quantity and all purchase and charge amounts start at 0
                        ' until the row is edited.
                        SingleRow = CurObj.ArtikliDView.AddNew
                        SingleRow("ps_ar_id_fk") = Result_DTable.Rows(sel_index).Item("ar_id_pk")
                        ' added all data because of autosort
                        SingleRow("ar_sifra") = Result_DTable.Rows(sel_index).Item("ar_sifra")
                        SingleRow("ar_naziv") = Result_DTable.Rows(sel_index).Item("ar_naziv")
                        SingleRow("ar_jmj") = Result_DTable.Rows(sel_index).Item("ar_jmj")
                        SingleRow("ar_grupa_fk") = Result_DTable.Rows(sel_index).Item("ar_grupa_fk")
                        SingleRow("ga_name") = Result_DTable.Rows(sel_index).Item("ga_name")
                        SingleRow("ps_pov_naknada") = Result_DTable.Rows(sel_index).Item("ar_povratna_naknada")
                        SingleRow("ps_vpc") = Result_DTable.Rows(sel_index).Item("ar_cijena_vpc")
                        SingleRow("ps_pdv_id_fk") = Result_DTable.Rows(sel_index).Item("ar_pdv_fk")
                        SingleRow("gpdv_name") = Result_DTable.Rows(sel_index).Item("gpdv_name")
                        SingleRow("gpdv_postotak") = Result_DTable.Rows(sel_index).Item("gpdv_postotak")
                        SingleRow("ps_mpc") = Result_DTable.Rows(sel_index).Item("ar_cijena_mpc_1")
                        SingleRow("ps_kolicina") = 0
                        SingleRow("ps_vpc_nabavna") = 0
                        SingleRow("ps_nabava_ukupno_pdv") = 0
                        SingleRow("ps_nabava_ukupno_vpc") = 0
                        SingleRow("ps_uk_pov_naknada") = 0
                        SingleRow("ps_zaduzenje_vpc") = 0
                        SingleRow("ps_zaduzenje_pdv") = 0
                        SingleRow("ps_zaduzenje_mpc") = 0
                        ' EndEdit commits the new row to the table; only after that does the view
                        ' count it and place it in the current sort order.
                        SingleRow.EndEdit()
                        '
                        ' set as dirty form
                        '
                        IsFormDirty = True
                        '
                        ' update data in grid
                        '
                        UltraGrid_Main.UpdateData()
                        '
                        ' select row
                        '
                        Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, "ps_ar_id_fk", idx_artikl_fk)
                        ' Refresh and DoEvents repaint the grid after each new row, so a long
                        ' selection visibly fills in; DoEvents also lets other queued window
                        ' messages run in the meantime.
                        Me.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                Next
                '
                ' recalculate all current data
                '
                Call RecalculateAndRedisplay_Total_Data()
            End If
            '
            ' ERRORS
            '
        Catch ex As Exception
            ' Unlike most handlers here, the three edit actions also show the error to the user,
            ' with the full exception text.
            Dim msgDialog As frm_Pub_MESSAGEBOX
            msgDialog = New frm_Pub_MESSAGEBOX(ex.ToString, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            msgDialog.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547024" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' IZMJENA ARTIKAL
    '
    Public Sub StartOption_IZMJENA_ARTIKAL()
        Try
            '
            ' define vars
            '
            Dim ActiveRow As UltraWinGrid.UltraGridRow
            Dim ValueItem As cls_sklad_POCETNO_STANJE_Item
            Dim InputFORM As frm_Skladiste_POCETNO_STANJE_Item
            '
            ' CHECK
            '
            If (UltraGrid_Main.ActiveRow Is Nothing) Then
                ' With no active row, as in an empty grid, nothing happens.
                Exit Sub
            End If
            '
            ' fill object
            '
            ActiveRow = UltraGrid_Main.ActiveRow
            ' Every field the item dialog may need is copied from the active grid row into a fresh
            ' item object. The dialog works on this copy, and the row stays unchanged unless the
            ' dialog returns OK.
            ValueItem = New cls_sklad_POCETNO_STANJE_Item
            ValueItem.Article_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ps_ar_id_fk").Value)
            ValueItem.Article_Name = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("ar_naziv").Value)
            ValueItem.Article_JMJ = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("ar_jmj").Value)
            ValueItem.Article_Group_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ar_grupa_fk").Value)
            ValueItem.Article_Group_Name = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("ga_name").Value)
            ValueItem.pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_pov_naknada").Value)
            ValueItem.VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_vpc").Value)
            ValueItem.PDV_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ps_pdv_id_fk").Value)
            ValueItem.PDV_name = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("gpdv_name").Value)
            ValueItem.PDV_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("gpdv_postotak").Value)
            ValueItem.MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_mpc").Value)
            ValueItem.Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_kolicina").Value)
            ValueItem.Nabava_Cijena_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_vpc_nabavna").Value)
            ValueItem.Nabava_Ukupno_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_nabava_ukupno_vpc").Value)
            ValueItem.Nabava_Ukupno_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_nabava_ukupno_pdv").Value)
            ValueItem.TOT_zaduzenje_pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_uk_pov_naknada").Value)
            ValueItem.TOT_zaduzenje_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_zaduzenje_vpc").Value)
            ValueItem.TOT_zaduzenje_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_zaduzenje_pdv").Value)
            ValueItem.TOT_zaduzenje_mpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_zaduzenje_mpc").Value)
            '
            ' call input form
            '
            InputFORM = New frm_Skladiste_POCETNO_STANJE_Item
            InputFORM.SetData(ValueItem)
            InputFORM.ShowDialog()
            '
            '  UPDATE VALUES IN GRID /// NOT IN DATABASE 
            '
            If (InputFORM.DialogResult = Windows.Forms.DialogResult.OK) Then
                '
                ' UPDATE IN GRID - SELECTED ROW
                ' ps_kolicina = @ps_kolicina
                '
                ActiveRow.Cells("ps_kolicina").Value = InputFORM.CurrentObject.Kolicina
                ' Only the quantity and the seven purchase and charge amounts come back into the
                ' row. Article names, unit prices, the PDV group and the per-unit return fee are
                ' never written back, whatever the dialog holds.
                ActiveRow.Cells("ps_uk_pov_naknada").Value = InputFORM.CurrentObject.TOT_zaduzenje_pov_nak
                ActiveRow.Cells("ps_zaduzenje_vpc").Value = InputFORM.CurrentObject.TOT_zaduzenje_vpc
                ActiveRow.Cells("ps_zaduzenje_pdv").Value = InputFORM.CurrentObject.TOT_zaduzenje_pdv
                ActiveRow.Cells("ps_zaduzenje_mpc").Value = InputFORM.CurrentObject.TOT_zaduzenje_mpc
                ActiveRow.Cells("ps_vpc_nabavna").Value = InputFORM.CurrentObject.Nabava_Cijena_VPC
                ActiveRow.Cells("ps_nabava_ukupno_vpc").Value = InputFORM.CurrentObject.Nabava_Ukupno_VPC
                ActiveRow.Cells("ps_nabava_ukupno_pdv").Value = InputFORM.CurrentObject.Nabava_Ukupno_PDV
                ' UpdateData pushes these cell edits into the bound view, and only then are the
                ' totals summed from it. Recalculating first would still read the old amounts.
                UltraGrid_Main.UpdateData()
                '
                ' recalculate all current data
                '
                Call RecalculateAndRedisplay_Total_Data()
                '
                ' set dirty
                '
                IsFormDirty = True
            End If
            '
            ' errors
            '
        Catch ex As Exception
            Dim msgDialog As frm_Pub_MESSAGEBOX
            msgDialog = New frm_Pub_MESSAGEBOX(ex.ToString, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            msgDialog.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547025" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ' 
    ' Start option DELETE row
    '
    Public Sub StartOption_BRISI_ARTIKAL()
        Try
            '
            ' define vars
            '
            Dim msgDialog As frm_Pub_MESSAGEBOX
            Dim ActiveRowIndex As Integer
            '
            ' CHECK
            '
            If (UltraGrid_Main.ActiveRow Is Nothing) Then
                Exit Sub
            End If
            '
            ' get confirmation
            '
            msgDialog = New frm_Pub_MESSAGEBOX(frm_Sklad_List_PocStanje_DelArtikal_ASK, mod_CONSTANTS.Enum_MessageBox.MSG_QUESTION)
            ' Deleting needs an active row and an explicit OK; any other answer leaves the list as
            ' it was. Delete(False) then removes the row without the grid's own prompt, since this
            ' dialog has already asked.
            msgDialog.ShowDialog()
            If (msgDialog.DialogResult <> Windows.Forms.DialogResult.OK) Then
                Exit Sub
            End If
            '
            ' get active row index
            '
            ActiveRowIndex = UltraGrid_Main.ActiveRow.Index
            '
            ' DELETE ROW
            '
            UltraGrid_Main.ActiveRow.Delete(False)
            '
            ' mark dirty, update grid and recalculate and display total
            '
            IsFormDirty = True
            ' The index saved before the delete lets the helper select whatever row now sits at
            ' that position, normally the next one down. Totals are rebuilt right after the
            ' delete, so the labels stop including the removed row.
            UltraGrid_Main.UpdateData()
            Call RecalculateAndRedisplay_Total_Data()
            '
            ' select row
            '
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, ActiveRowIndex)
            '
            ' set dirty
            '
            IsFormDirty = True
            '
            ' error
            '
        Catch ex As Exception
            Dim msgDialog As frm_Pub_MESSAGEBOX
            msgDialog = New frm_Pub_MESSAGEBOX(ex.ToString, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            msgDialog.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547026" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "SAVE DATA"
    '
    ' SAVE START
    '
    Public Sub StartOption_EXIT_AND_SAVE()
        Try
            '
            ' define vars
            '
            Dim msgDialog As frm_Pub_MESSAGEBOX
            '
            ' CHECK DIRTY - no save needed
            '
            If (Not IsFormDirty) Then
                ' With nothing changed, the form closes with OK straight away, with no question
                ' and no database call.
                AskOnExit = False
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            End If
            '
            ' ASK
            '
            msgDialog = New frm_Pub_MESSAGEBOX(frm_Sklad_List_PocStanje_ASK_Save, mod_CONSTANTS.Enum_MessageBox.MSG_QUESTION)
            msgDialog.ShowDialog()
            ' Any answer other than OK keeps the form open and still dirty.
            If (msgDialog.DialogResult <> Windows.Forms.DialogResult.OK) Then
                Exit Sub
            End If
            '
            ' SAVE
            '
            Me.Refresh()
            ' Repainting first clears the question dialog from the screen while the database call
            ' runs.
            System.Windows.Forms.Application.DoEvents()
            ' Adds, edits and deletes made on this form reach the database only here, in one call
            ' that takes the whole CurObj. If the call throws, the catch shows and logs it, so the
            ' form stays open and stays dirty.
            var_DatabaseObject.DBase_Skladiste_Update_POCETNO_STANJE(CurObj)
            '
            ' mark form as cleared and exit
            '
            AskOnExit = False
            ' IsFormDirty is cleared before DialogResult is set, because setting DialogResult
            ' closes the form and FormClosing would otherwise ask about unsaved edits again.
            IsFormDirty = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
            '
            ' error
            '
        Catch ex As Exception
            Dim msgDialog As frm_Pub_MESSAGEBOX
            ' Only the exception message is shown to the user here, while the log receives the
            ' full text.
            msgDialog = New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            msgDialog.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("82547028" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "PRINT"
    '
    ' Print OPTION - START
    '
    Public Sub StartOption_PRINT()
        Try
            '
            ' prepare document for report
            '
            If (UltraGrid_Main.ActiveRow Is Nothing) Then
                ' With no active row, as in an empty grid, no output is offered at all. Before the
                ' chooser opens, the tax recap is refilled from the current rows, so all five
                ' outputs share the same figures.
                Exit Sub
            End If
            '
            ' prepare rekapitualcija
            '
            CurObj.Refill_REKAPITULACIJA_POREZA()
            '
            ' print option
            '
            Dim FrmPrintSelect As New frm_Pub_PRINT_SELECT
            FrmPrintSelect.ShowDialog()
            '
            ' slect printing
            '
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ' Choices 1 to 5 select POS print, A4 report, PDF, Excel or e-mail. Any other index,
            ' for example after closing the chooser without a choice, does nothing.
            Select Case FrmPrintSelect.v_Selected_Index
                Case 1 ' print
                    Call StartOption_PRINT_POS()
                Case 2 ' izvjestaj
                    Call StartOption_PRINT_A4()
                Case 3 ' pdf
                    Call StartOption_CREATE_PDF()
                Case 4 ' excel
                    Call StartOption_CREATE_EXCEL()
                Case 5 ' email
                    Call StartOption_EMAIL_SEND()
            End Select
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076700" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' POS
    '
    Public Sub StartOption_PRINT_POS()
        Try
            Dim frm_OutputPrinter As frm_Pub_PRINT_POS
            '
            ' open print form and send data for print
            '
            frm_OutputPrinter = New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, CurObj.count_zad_MPC)
            ' The POS form receives the configured POS printer and CurObj.count_zad_MPC. That
            ' total is as current as the last SetData or recalculation, not recomputed here.
            frm_OutputPrinter.SetPrintObjectAndIndex(CurObj, Enum_PrintIndex.PRINT_SKLADISTE_POCETNO_STANJE)
            frm_OutputPrinter.ShowDialog()
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076701" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' A4
    '
    Public Sub StartOption_PRINT_A4()
        Try
            Dim frm_OutputPrinter As frm_Pub_PRINT_A4
            '
            ' open print form and send data for print
            '
            frm_OutputPrinter = New frm_Pub_PRINT_A4()
            ' The A4 form gets the whole object and the opening-stock print index through
            ' StartPrint before its dialog is shown.
            frm_OutputPrinter.StartPrint(CurObj, Enum_PrintIndex.PRINT_SKLADISTE_POCETNO_STANJE)
            frm_OutputPrinter.ShowDialog()
            '
            ' error
            '
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076702" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' PDF
    '
    Public Sub StartOption_CREATE_PDF()
        ' The file name joins the trimmed v_PoslProstor and v_NapUredaj values with an underscore,
        ' then adds a space and the report title. For example, "A1" and "2" give "A1_2 " followed
        ' by the title.
        Try
            '
            ' set file name automatically
            '
            Dim pdf_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_POCETNO_STANJE
            '
            ' OPEN PDF reader preview
            '
            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_POCETNO_STANJE, pdf_FileName, CurObj)
            '
            ' error
            '
        Catch ex As Exception
            Dim msgDialog As frm_Pub_MESSAGEBOX
            msgDialog = New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            msgDialog.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076703" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' EXCEL
    '
    Public Sub StartOption_CREATE_EXCEL()
        ' Uses the same file-name rule as the PDF, but the helper receives the grid as well as
        ' CurObj.
        Try
            '
            ' set file name automatically
            '
            Dim xl_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_POCETNO_STANJE
            '
            ' CREATE EXCEL
            '
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_POCETNO_STANJE, xl_FileName, CurObj, UltraGrid_Main)
            '
            ' error
            '
        Catch ex As Exception
            Dim msgDialog As frm_Pub_MESSAGEBOX
            msgDialog = New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            msgDialog.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076704" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' EMAIL
    '
    Public Sub StartOption_EMAIL_SEND()
        ' The e-mail helper gets the same file name the PDF option builds, together with CurObj
        ' and the opening-stock print index.
        Try
            '
            ' set file name automatically
            '
            Dim pdf_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_POCETNO_STANJE
            '
            ' SEND EMAIL
            '
            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_POCETNO_STANJE, pdf_FileName, CurObj)
            '
            ' error
            '
        Catch ex As Exception
            Dim msgDialog As frm_Pub_MESSAGEBOX
            msgDialog = New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            msgDialog.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076705" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
End Class
