' Shows a filtered list of bills in a modal form. SetData receives a cls_preg_Racuni_POSEBNA_List,
' marks which of its query filters are active, binds the grid to its table's default view and
' shows the total. User actions arrive through function keys (PC program type) or on-screen
' buttons (other types), and both routes call the same StartOption_ methods, so behaviour changes
' belong in those methods rather than in the handlers. Sorting is shared state between the table
' from GetDatatable_REDOSLIJED, the object's SortBy_Index and Apply_SortByCurrentIndex, which
' rewrites the view's Sort string. Printing and export pass the same list object to shared POS,
' A4, PDF, Excel and e-mail routines.
Option Explicit On
Option Strict On

''' <summary>
''' Most actions read var_CurrentObj, so SetData has to run before the user can act. Without it,
''' those calls fail inside their Try blocks and the failure is only logged.
''' </summary>
Public Class frm_Pregledi_RACUN_List_Special

    '------------------------------------------------------------------------------------------------------------------------
    ' constructor
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New
        ' The order matters. InitializeComponent must create the controls before Display_GUI
        ' styles them and picks the PC or touchscreen layout, and before SetAllStaticStrings fills
        ' their captions. An exception is logged and swallowed, so the form is still built,
        ' possibly only partly styled.
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' With the config flag on, the form gets a fixed single border with a title bar.
            ' Otherwise it is borderless, with no caption bar, and Escape or the Cancel button are
            ' left as the ways to close it.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            ' Every handler in this form writes its own numeric tag ahead of the exception text,
            ' so a log entry can be traced back to its method. Nothing is rethrown to the caller.
            mod_log_ErrorFileWrite("8813240000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pregledi_SpecialList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Painting is suspended around the startup grid action so the grid redraws once at
            ' EndUpdate. DoEvents first lets pending window messages run. The action itself is
            ' given as a plain number cast to UltraGridAction.
            UltraGrid_Main.BeginUpdate()
            System.Windows.Forms.Application.DoEvents()
            Me.UltraGrid_Main.PerformAction(CType(32, Infragistics.Win.UltraWinGrid.UltraGridAction))
            UltraGrid_Main.EndUpdate()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pregledi_SpecialList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' F1, F2, F7, F9 and Enter map to the same StartOption_ methods that the touchscreen
            ' buttons call. F3 to F6 and F8 have empty cases, so pressing them does nothing.
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F1
                    StartOption_PRETRAGA()
                Case Windows.Forms.Keys.F2
                    StartOption_REDOSLIJED()
                Case Windows.Forms.Keys.F7
                    StartOption_PRINT()
                Case Windows.Forms.Keys.F9
                    StartOption_PRIKAZ()
                Case Windows.Forms.Keys.Enter
                    StartOption_DETALJI_RACUNA()
                Case Windows.Forms.Keys.Escape
                    ' On a form shown with ShowDialog, setting DialogResult closes it and returns
                    ' Cancel to the caller, the same as the Cancel button.
                    Me.DialogResult = DialogResult.Cancel
                Case Windows.Forms.Keys.F10
                    ' F10 and F11 open the shared calculator and calendar instances modally, and
                    ' control comes back here when they close.
                    memFrm_Calculator.ShowDialog()
                Case Windows.Forms.Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Windows.Forms.Keys.F3
                Case Windows.Forms.Keys.F4
                Case Windows.Forms.Keys.F5
                Case Windows.Forms.Keys.F6
                Case Windows.Forms.Keys.F8
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    Public Sub SetAllStaticStrings()
        ' Every caption comes from global language strings, and the form title and the headline
        ' label both use the same main string. Calling this again after those strings change
        ' relabels the form without rebuilding it.
        Try
            Me.Text = frmPreg_Special_MainString
            Me.GroupBox_QueryDetails.Text = frmPreg_Special_GBox_QueryDetails
            Me.lbl_stat1_time.Text = str_PT_INTERVAL
            Me.lbl_stat1_djelatnik.Text = str_PT_DJELATNIK
            Me.lbl_stat1_nacin_placanja.Text = str_PT_PLACANJE
            Me.lbl_stat1_tvrtka.Text = str_PT_TVRTKA
            Me.lbl_stat1_narucitelj.Text = str_PT_OSOBA
            Me.lbl_stat1_kasa.Text = str_PT_KASA
            Me.lbl_stat1_artikal.Text = str_PT_ARTIKAL
            Me.lbl_stat1_napojnica.Text = str_PT_NAPOJNICA
            Me.lbl_stat1_grupa.Text = str_PT_GRUPA
            Me.lbl_stat1_popust.Text = str_PT_POPUST
            Me.lbl_stat1_fiskal.Text = str_PT_FISKAL
            Me.lab_F_options.Text = frmPreg_Special_Fopt
            Me.lbl_Stat3.Text = str_PT_UKUPNO
            Me.lbl_main_description.Text = frmPreg_Special_MainString
            Me.UltraButton_Search.Text = str_Btn_PRETRAGA       ' x Trazi
            Me.UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED       ' x Redoslijed
            Me.UltraButton_Prikaz.Text = str_Btn_PRIKAZ  ' x Prikaz
            Me.UltraButton_TisakRacuna.Text = str_Btn_ISPIS       ' Tisak racuna
            Me.UltraButton_PregledSadrzaja.Text = str_Btn_DETALJI_RACUNA      ' Pregled sadrzaja

        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The list object currently shown. SetData replaces it, and sorting, printing and export all
    ''' work on it, so its DataView, SortBy fields and total must match what the grid displays.
    ''' </summary>
    Public var_CurrentObj As cls_preg_Racuni_POSEBNA_List

    '------------------------------------------------------------------------------------------------------------------------
    Public Sub SetData(ByVal inObj As cls_preg_Racuni_POSEBNA_List)
        ' Each filter block below follows the same rule. An ID of -1 means the filter was not
        ' used, so the marker shows str_NE in the error colour and the name label is blanked. Any
        ' other ID shows str_DA in the OK colour plus the stored name. A new filter needs a block
        ' in this pattern, plus matching labels in Display_GUI and SetAllStaticStrings.
        Try
            Me.var_CurrentObj = inObj
            ' TIME
            If Me.var_CurrentObj.var_QueryDetails.var_UseTime_Start.Year <> 1 Then
                ' A start date whose year is 1 is the DateTime default, so it is read as no time
                ' filter. Only the start is tested. When it is set, the end date is printed beside
                ' it as two dd.MM.yyyy values joined by " - ".
                Me.lbl_time_DA_NE.Text = str_DA
                Me.lbl_time_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_dateStartEnd.Text = Me.var_CurrentObj.var_QueryDetails.var_UseTime_Start.ToString("dd.MM.yyyy") & " - " & Me.var_CurrentObj.var_QueryDetails.var_UseTime_End.ToString("dd.MM.yyyy")
            Else
                Me.lbl_time_DA_NE.Text = str_NE
                Me.lbl_time_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_dateStartEnd.Text = ""
            End If
            ' DJELATNIK
            If Me.var_CurrentObj.var_QueryDetails.var_UseDjelatnik_ID <> -1 Then
                Me.lbl_djelatnik_DA_NE.Text = str_DA
                Me.lbl_djelatnik_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_djelatnik_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseDjelatnik_Name
            Else
                Me.lbl_djelatnik_DA_NE.Text = str_NE
                Me.lbl_djelatnik_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_djelatnik_name.Text = ""
            End If
            ' NACIN PLACANJA
            If Me.var_CurrentObj.var_QueryDetails.var_UseNacinPlacanja_ID <> -1 Then
                Me.lbl_nacin_placanja_DA_NE.Text = str_DA
                Me.lbl_nacin_placanja_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_nacin_placanja_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseNacinPlacanja_Name
            Else
                Me.lbl_nacin_placanja_DA_NE.Text = str_NE
                Me.lbl_nacin_placanja_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_nacin_placanja_name.Text = ""
            End If
            ' TVRTKA
            If Me.var_CurrentObj.var_QueryDetails.var_UseTvrtka_ID <> -1 Then
                Me.lbl_tvrtka_DA_NE.Text = str_DA
                Me.lbl_tvrtka_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_tvrtka_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseTvrtka_Name
            Else
                Me.lbl_tvrtka_DA_NE.Text = str_NE
                Me.lbl_tvrtka_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_tvrtka_name.Text = ""
            End If
            ' NARUCITELJ
            If Me.var_CurrentObj.var_QueryDetails.var_UseNarucitelj_ID <> -1 Then
                Me.lbl_narucitelj_DA_NE.Text = str_DA
                Me.lbl_narucitelj_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_narucitelj_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseNarucitelj_Name
            Else
                Me.lbl_narucitelj_DA_NE.Text = str_NE
                Me.lbl_narucitelj_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_narucitelj_name.Text = ""
            End If
            ' KASA
            If Me.var_CurrentObj.var_QueryDetails.var_UseKasa_ID <> -1 Then
                Me.lbl_kasa_DA_NE.Text = str_DA
                Me.lbl_kasa_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_kasa_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseKasa_Name
            Else
                Me.lbl_kasa_DA_NE.Text = str_NE
                Me.lbl_kasa_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_kasa_name.Text = ""
            End If
            ' ARTIKAL
            If Me.var_CurrentObj.var_QueryDetails.var_UseArtikal_ID <> -1 Then
                Me.lbl_artikal_DA_NE.Text = str_DA
                Me.lbl_artikal_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_artikal_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseArtikal_Name
            Else
                Me.lbl_artikal_DA_NE.Text = str_NE
                Me.lbl_artikal_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_artikal_name.Text = ""
            End If
            ' NAPOJNICA
            If Me.var_CurrentObj.var_QueryDetails.var_UseNapojnica_ID <> -1 Then
                Me.lbl_napojnica_DA_NE.Text = str_DA
                Me.lbl_napojnica_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_napojnica_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseNapojnica_Name
            Else
                Me.lbl_napojnica_DA_NE.Text = str_NE
                Me.lbl_napojnica_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_napojnica_name.Text = ""
            End If
            ' ARTIKAL GRUPA
            If Me.var_CurrentObj.var_QueryDetails.var_UseArtikalGrupa_ID <> -1 Then
                Me.lbl_grupa_DA_NE.Text = str_DA
                Me.lbl_grupa_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_grupa_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseArtikalGrupa_Name
            Else
                Me.lbl_grupa_DA_NE.Text = str_NE
                Me.lbl_grupa_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_grupa_name.Text = ""
            End If
            ' POPUST
            If Me.var_CurrentObj.var_QueryDetails.var_UsePopust_ID <> -1 Then
                Me.lbl_popust_DA_NE.Text = str_DA
                Me.lbl_popust_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_popust_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UsePopust_Name
            Else
                Me.lbl_popust_DA_NE.Text = str_NE
                Me.lbl_popust_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_popust_name.Text = ""
            End If
            ' FISKAL
            If Me.var_CurrentObj.var_QueryDetails.var_UseFiskalizacija_ID <> -1 Then
                ' The fiscal filter uses the same -1 rule as the ID filters above, even though its
                ' value comes from a separate field pair.
                Me.lbl_fiskal_DA_NE.Text = str_DA
                Me.lbl_fiskal_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_fiskal_name.Text = Me.var_CurrentObj.var_QueryDetails.var_UseFiskalizacija_Name
            Else
                Me.lbl_fiskal_DA_NE.Text = str_NE
                Me.lbl_fiskal_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_fiskal_name.Text = ""
            End If

            ' SETUP SORT BY SUPPORT
            Me.var_CurrentObj.ListaRacuna_DView = Me.var_CurrentObj.ListaRacuna_DTable.DefaultView

            ' SET GRID DATA
            UltraGrid_Main.DataSource = Me.var_CurrentObj.ListaRacuna_DView

            ' The grid is bound to the table's DefaultView, so changing that view's Sort in
            ' Apply_SortByCurrentIndex reorders the grid without rebinding. Each SetData call
            ' resets the order to bill number (index 1), discarding any order chosen for an
            ' earlier object.
            Me.var_CurrentObj.SortBy_Index = 1 ' broj_racuna
            Apply_SortByCurrentIndex()

            ' The caption counts the grid's top-level rows after binding, so 42 bills gives the
            ' grid caption followed by ": 42". The total then uses the "####,##0.00" pattern:
            ' 1234567.5 shows as 1,234,567.50 where the culture groups with commas and uses a
            ' decimal point, and 0 shows as 0.00.
            Me.UltraGrid_Main.Text = frmPregledi_GridCaption & ": " & Me.UltraGrid_Main.Rows.Count
            ' TOTAL
            Me.lbl_TOTAL.Text = Me.var_CurrentObj.TOT_Total.ToString("####,##0.00")

        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Display_GUI()
        ' SETUP GUI
        Try
            ' FORM
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            ' FONTS FORMS
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main_description)
            ' Each label gets a shared styling helper by role. Filter captions and DA/NE markers
            ' use the static style, filter values and the total use the main style, and the F-key
            ' hint and sort description have their own styles.
            SET_GUI_FORMS_LABEL_SORTBY(lbl_SortByDescription)
            SET_GUI_FORMS_GROUPBOX(GroupBox_QueryDetails)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_time)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_djelatnik)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_nacin_placanja)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_tvrtka)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_narucitelj)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_kasa)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_fiskal)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_artikal)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_napojnica)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_grupa)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_popust)
            SET_GUI_FORMS_LABEL_STATIC(lbl_time_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_djelatnik_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_nacin_placanja_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_tvrtka_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_narucitelj_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_kasa_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_artikal_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_napojnica_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_grupa_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_fiskal_DA_NE)
            ' The value labels styled here are the ones SetData fills or blanks for each filter,
            ' plus the date range.
            SET_GUI_FORMS_LABEL_MAIN(lbl_dateStartEnd)
            SET_GUI_FORMS_LABEL_MAIN(lbl_djelatnik_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_nacin_placanja_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_tvrtka_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_narucitelj_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_kasa_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_grupa_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_popust_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_napojnica_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_fiskal_name)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat3)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            ' GRID
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            ' BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Search)
            ' The four arrow buttons get the same button style as the action buttons, so both
            ' panels look alike in touchscreen mode.
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Prikaz)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_TisakRacuna)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PregledSadrzaja)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            ' NAV BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)
            ' DISPLAY - F OPTIONS OR BUTTONS
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' PC program type: both button panels are hidden and the grid fills the form. The
                ' function keys handled in frm_Pregledi_SpecialList_KeyDown become the way to
                ' reach the actions, and lab_F_options tells the user which keys to press.
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                Me.UltraGrid_Main.Dock = Windows.Forms.DockStyle.Fill
                ' PC MODUS - KORISTIMO F 1,2,3,4,5 opcije
                Me.UltraButton_Search.Visible = True
                ' hide buttons
                Me.UltraButton_Search.Visible = False
                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_Prikaz.Visible = False
                Me.UltraButton_TisakRacuna.Visible = False
                Me.UltraButton_PregledSadrzaja.Visible = False
                Me.UltraButton_Cancel.Visible = False
                ' hide arrows
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                ' Activate F - keys info
                Me.lab_F_options.Visible = True
            Else
                ' TOUCHSCREEN MODUS
                ' SHOW BUTTONS
                Me.UltraButton_Redoslijed.Visible = True
                ' Any other program type is treated as touchscreen. The action and arrow buttons
                ' are shown, the F-key hint is hidden, and the panels keep the visibility set in
                ' the designer.
                Me.UltraButton_Prikaz.Visible = True
                Me.UltraButton_TisakRacuna.Visible = True
                Me.UltraButton_PregledSadrzaja.Visible = True
                Me.UltraButton_Cancel.Visible = True
                ' SHOW ARROWS
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                ' Hide F - keys info
                Me.lab_F_options.Visible = False
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stacks the four arrow buttons vertically to fill the panel, with a gap of
    ''' var_RazmakIzmedjuBotuna between them. For a 401-pixel panel and a gap of 4, each button gets
    ''' CInt((401 - 3*4) / 4) = CInt(97.25) = 97. The tops fall at 0, 101, 202 and 303, and
    ''' page_down is then stretched to 401 - 303 = 98, so rounding never leaves a strip at the
    ''' bottom.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' Setiraj gumbove navigacije
            Dim var_NumberOfDisplayButtons As Integer = 4
            Dim var_DrawAreaSize As Integer = Me.Panel_Buttons_UpDown.Height
            ' CInt rounds the Double to the nearest integer, with ties going to even. The shared
            ' height can therefore be a pixel above or below the exact share, and the last
            ' button's final height makes up the difference.
            Dim var_OneButtonDimension As Integer = CInt((var_DrawAreaSize - (var_NumberOfDisplayButtons - 1) * var_RazmakIzmedjuBotuna) / var_NumberOfDisplayButtons)
            ' set buttons height
            Me.UltraButton_page_up.Height = var_OneButtonDimension
            Me.UltraButton_up.Height = var_OneButtonDimension
            Me.UltraButton_down.Height = var_OneButtonDimension
            Me.UltraButton_page_down.Height = var_OneButtonDimension
            ' set positions
            Me.UltraButton_page_up.Location = New System.Drawing.Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New System.Drawing.Point(Me.UltraButton_up.Location.X, var_OneButtonDimension + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New System.Drawing.Point(Me.UltraButton_down.Location.X, 2 * var_OneButtonDimension + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New System.Drawing.Point(Me.UltraButton_page_down.Location.X, 3 * var_OneButtonDimension + 3 * var_RazmakIzmedjuBotuna)
            ' set height
            Me.UltraButton_page_down.Height = var_DrawAreaSize - Me.UltraButton_page_down.Location.Y
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240548" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lays the six action buttons side by side in the order Redoslijed, Prikaz, PregledSadrzaja,
    ''' Search, TisakRacuna, Cancel, whatever their designer order. For a 600-pixel panel and a gap
    ''' of 4, CInt((600 - 5*4) / 6) = CInt(96.67) = 97. The left edges are 0, 101, 202, 303, 404 and
    ''' 505, and Cancel is narrowed to 600 - 505 = 95 so it ends exactly at the panel's right edge.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' Setiraj gumbove ispod
            Dim var_NumberOfDisplayButtons As Integer = 6
            Dim var_DrawAreaSize As Integer = Me.Panel_Bottom_Buttons.Width
            Dim var_OneButtonDimension As Integer = CInt((var_DrawAreaSize - (var_NumberOfDisplayButtons - 1) * var_RazmakIzmedjuBotuna) / var_NumberOfDisplayButtons)
            ' set buttons width
            Me.UltraButton_Redoslijed.Width = var_OneButtonDimension
            Me.UltraButton_Prikaz.Width = var_OneButtonDimension
            Me.UltraButton_Search.Width = var_OneButtonDimension
            Me.UltraButton_PregledSadrzaja.Width = var_OneButtonDimension
            Me.UltraButton_TisakRacuna.Width = var_OneButtonDimension
            Me.UltraButton_Cancel.Width = var_OneButtonDimension
            ' set positions
            Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(0, Me.UltraButton_Redoslijed.Location.Y)
            Me.UltraButton_Prikaz.Location = New System.Drawing.Point(var_OneButtonDimension + var_RazmakIzmedjuBotuna, Me.UltraButton_Prikaz.Location.Y)
            Me.UltraButton_PregledSadrzaja.Location = New System.Drawing.Point(2 * var_OneButtonDimension + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_TisakRacuna.Location.Y)
            Me.UltraButton_Search.Location = New System.Drawing.Point(3 * var_OneButtonDimension + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_Search.Location.Y)
            Me.UltraButton_TisakRacuna.Location = New System.Drawing.Point(4 * var_OneButtonDimension + 4 * var_RazmakIzmedjuBotuna, Me.UltraButton_TisakRacuna.Location.Y)
            Me.UltraButton_Cancel.Location = New System.Drawing.Point(5 * var_OneButtonDimension + 5 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)
            ' set width
            Me.UltraButton_Cancel.Width = var_DrawAreaSize - Me.UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240549" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    '   BUTTON NAVIGATION
    '
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click
        Try
            ' The four arrow buttons share this handler. It passes the sender's designer Name, not
            ' the button, to the shared grid helper, so renaming one of these buttons changes what
            ' the helper receives.
            Dim var_ButtonObj As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, var_ButtonObj.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("56478833" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    '   MAIN BUTTONS
    '
    '------------------------------------------------------------------------------------------------------------------------
    ' Pretraga
    Private Sub UltraButton_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Search.Click
        ' Each main button only forwards to its StartOption_ method, the same one its function key
        ' calls, so keyboard and touchscreen use behave alike.
        Try
            StartOption_PRETRAGA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813247713" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ' REDOSLIJED
    Private Sub UltraButton_Redoslijed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            StartOption_REDOSLIJED()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ' PRIKAZ
    Private Sub UltraButton_Prikaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Prikaz.Click
        Try
            StartOption_PRIKAZ()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ' TISAK RACUNA
    Private Sub UltraButton_TisakRacuna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_TisakRacuna.Click
        Try
            StartOption_PRINT()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ' PREGLED SADRZAJA RACUNA
    Private Sub UltraButton_PregledSadrzaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_PregledSadrzaja.Click
        Try
            StartOption_DETALJI_RACUNA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240016" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ' CANCEL
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Same effect as Escape in the key handler: the modal form closes with Cancel.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    '   START OPTION - PRETRAGA
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_PRETRAGA()
        ' Asks for a bill number in a modal input form and acts only on OK. An empty entry gets an
        ' error message box and a miss gets a not-found message. A hit selects and activates that
        ' row, then opens its details through StartOption_DETALJI_RACUNA.
        Try
            Dim var_BrojRacuna As New frm_Input_RACUN_BROJ
            var_BrojRacuna.ShowDialog()
            If var_BrojRacuna.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Source: https://www.infragistics.com/community/forums/p/43305/342912.aspx#342912
                ' handeled this way because the infragistics gripper behaives like this
                ' close the infragistics gripper
                Me.Refresh()
                ' Refresh followed by DoEvents makes the repaint run at once, so the area left by
                ' the closed input dialog is redrawn before the search and any later dialog.
                Application.DoEvents()
                ' REORGANIZIRANO - 1.7.2012
                Dim var_RACUN_KEY As String
                Dim var_RACUN_BROJ As String
                Dim var_BRN_TO_FIND As String
                Dim i As Integer
                Dim i_NumberOfRows As Integer
                var_BRN_TO_FIND = var_BrojRacuna.SelBillNumberText
                ' START SEARCH FOR ON SELECTED COMPL
                If var_BrojRacuna.SelBillNumberText <> "" Then
                    ' The loop walks the grid rows in order and stops at the first match. It
                    ' compares the entered text with the = operator against both rz_broj and
                    ' rz_broj_full, so typing either form of the number finds the bill. Because
                    ' the grid is bound to the sorted view, the current sort decides which row is
                    ' found first when several match.
                    i_NumberOfRows = Me.UltraGrid_Main.Rows.Count
                    For i = 0 To i_NumberOfRows - 1
                        var_RACUN_KEY = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(i).Cells("rz_broj").Value)
                        var_RACUN_BROJ = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(i).Cells("rz_broj_full").Value)
                        If var_BRN_TO_FIND = var_RACUN_KEY Or var_BRN_TO_FIND = var_RACUN_BROJ Then
                            ' SELECT AND ACTIVATE PROPER ROW
                            Me.UltraGrid_Main.Rows(i).Selected = True
                            Me.UltraGrid_Main.Rows(i).Activate()
                            ' close the infragistics gripper
                            Me.Refresh()
                            Application.DoEvents()

                            ' PRESENT SELECTED BILL
                            StartOption_DETALJI_RACUNA()

                            ' Leaving here skips the not-found message below, which therefore
                            ' appears only when the loop ends without a match.
                            Exit Sub
                        End If
                    Next i
                    ' NOT FOUND MESSAGE
                    Dim x_msgbox_noBill As New frm_Pub_MESSAGEBOX_TIMER(str_frmSearchBill_Msg_NO_BILL_PRESENT, Enum_MessageBox.MSG_ERROR)
                    x_msgbox_noBill.ShowDialog()
                Else
                    ' EMPTY BILL NUMBER MESSAGE
                    Dim x_msgbox_EMPTY As New frm_Pub_MESSAGEBOX_TIMER(str_frmSearchBill_Msg_EMPTY_BILL_NUMBER, Enum_MessageBox.MSG_ERROR)
                    x_msgbox_EMPTY.ShowDialog()
                End If
                ' REORGANIZIRANO - 1.7.2012
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813246518" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    '   START OPTION - REDOSLIJED
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_REDOSLIJED()
        Try
            ' Shows the choices from GetDatatable_REDOSLIJED in a shared picker. On OK, the chosen
            ' row's SortIndex becomes the object's SortBy_Index and is applied; picking the
            ' payment entry, for example, yields 2, so the view is sorted by np_name. Cancelling
            ' leaves the current order and label as they were.
            Dim var_SortBySet As New frm_Pub_LIST_SELECT_SORTBY
            var_SortBySet.SetData(GetDatatable_REDOSLIJED)
            var_SortBySet.ShowDialog()
            If var_SortBySet.DialogResult = Windows.Forms.DialogResult.OK Then
                Me.var_CurrentObj.SortBy_Index = CInt(var_SortBySet.sel_SortByRow.Cells("SortIndex").Value)
                Apply_SortByCurrentIndex()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240018" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    '
    '   START OPTION - DETALJI_RACUNA
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_DETALJI_RACUNA()
        Try
            ' Works on the active row and does nothing when there is none, for example in an empty
            ' list. The row's rz_id_pk is used to load the whole bill from the database, and the
            ' detail form opens only if that load returned an object.
            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim var_RACUN_ID As Integer = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("rz_id_pk").Value))
                ' This local has the same name as the form's field, so inside this method
                ' var_CurrentObj means the loaded bill, not the list.
                Dim var_CurrentObj As cls_main_RACUN = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(var_RACUN_ID)
                If var_CurrentObj IsNot Nothing Then
                    Dim var_Form As New frm_Pregledi_RACUN_Item
                    var_Form.SetData(var_CurrentObj)
                    var_Form.ShowDialog()
                End If
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    '   START OPTION - PRIKAZ
    '
    '------------------------------------------------------------------------------------------------------------------------
    Private enum_RacuniListView As Enum_Racuni_View_Index
    ''' <summary>
    ''' enum_RacuniListView holds the view the next call will apply, not the one on screen. Each
    ''' call applies the stored view and advances it, wrapping from VIEW_6 back to VIEW_1. After
    ''' InitializeLayout the grid shows view 1 and the field holds VIEW_2, so the first F9 applies
    ''' view 2. A value outside the six cases applies nothing.
    ''' </summary>
    Public Sub StartOption_PRIKAZ()
        Try
            Select Case enum_RacuniListView
                Case Enum_Racuni_View_Index.VIEW_1
                    mod_ultra_grid_racun_SetAppereance_BillList_MAIN_1(UltraGrid_Main)
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_2
                Case Enum_Racuni_View_Index.VIEW_2
                    mod_ultra_grid_racun_SetAppereance_BillList_MAIN_2(UltraGrid_Main)
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_3
                Case Enum_Racuni_View_Index.VIEW_3
                    mod_ultra_grid_racun_SetAppereance_BillList_MAIN_3(UltraGrid_Main)
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_4
                Case Enum_Racuni_View_Index.VIEW_4
                    mod_ultra_grid_racun_SetAppereance_BillList_MAIN_4(UltraGrid_Main)
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_5
                Case Enum_Racuni_View_Index.VIEW_5
                    mod_ultra_grid_racun_SetAppereance_BillList_MAIN_5(UltraGrid_Main)
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_6
                Case Enum_Racuni_View_Index.VIEW_6
                    mod_ultra_grid_racun_SetAppereance_BillList_MAIN_6(UltraGrid_Main)
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240020" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    '
    ' UltraGrid
    '
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps selection in step with activation, so moving with the keyboard or the arrow
            ' buttons highlights the row that StartOption_DETALJI_RACUNA will open.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("81340002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' Runs when the grid builds its layout, as it does once SetData assigns the DataSource.
        ' All columns are first hidden and made read-only, then the shared FULL appearance is
        ' applied. Last, the view cycle is reset to VIEW_1 and advanced once, so every new binding
        ' starts on view 1.
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Set All display options
            mod_ultra_grid_racun_SetAppereance_BillList_FULL(UltraGrid_Main)
            enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            StartOption_PRIKAZ()
        Catch ex As Exception
            mod_log_ErrorFileWrite("81340001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    '   Sort By
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub Apply_SortByCurrentIndex()
        ' Maps SortBy_Index to a column name for the DataView's Sort, which sorts ascending when
        ' no direction is given. The same description goes both to the object, which the print and
        ' export routines receive, and to lbl_SortByDescription. The indices must match those in
        ' GetDatatable_REDOSLIJED. There is no case 4, and an index with no case leaves the
        ' previous sort and label untouched.
        Try
            Select Case var_CurrentObj.SortBy_Index
                Case 1
                    var_CurrentObj.ListaRacuna_DView.Sort = "rz_broj"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_BROJU_RACUNA
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_BROJU_RACUNA
                Case 2 ' PLACANJE
                    var_CurrentObj.ListaRacuna_DView.Sort = "np_name"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PLACANJA
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_PLACANJA
                Case 3
                    var_CurrentObj.ListaRacuna_DView.Sort = "rz_iznos"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_IZNOS
                Case 5 ' POPUST
                    var_CurrentObj.ListaRacuna_DView.Sort = "rz_popust"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_POPUST
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_POPUST
                Case 6
                    var_CurrentObj.ListaRacuna_DView.Sort = "tv_ime"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_TVRTKA
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_TVRTKA
                Case 7
                    var_CurrentObj.ListaRacuna_DView.Sort = "na_ime"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_OSOBA
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_OSOBA
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240026" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    '   Sort order list for the selection form
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Function GetDatatable_REDOSLIJED() As System.Data.DataTable
        ' Builds the picker rows as SortIndex and display-name pairs. StartOption_REDOSLIJED reads
        ' SortIndex back, so each value here needs a matching case in Apply_SortByCurrentIndex;
        ' the list skips 4, just as the cases there do.
        Dim var_Result As New DataTable
        var_Result.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        var_Result.Columns.Add("SortByName", Type.GetType("System.String"))
        var_Result.Rows.Add(1, str_SortBy_BROJU_RACUNA)
        var_Result.Rows.Add(2, str_SortBy_PLACANJA)
        var_Result.Rows.Add(3, str_SortBy_IZNOS)
        var_Result.Rows.Add(5, str_SortBy_POPUST)
        var_Result.Rows.Add(6, str_SortBy_TVRTKA)
        var_Result.Rows.Add(7, str_SortBy_OSOBA)
        Return var_Result
    End Function

    '------------------------------------------------------------------------------------------------------------------------
    '
    '   START OPTION - PRINT
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_PRINT()
        Try
            ' The print-type picker returns its choice in v_Selected_Index: 1 POS slip, 2 A4, 3
            ' PDF, 4 Excel, 5 e-mail. Any other value runs nothing. Refresh and DoEvents repaint
            ' this form after the picker closes and before the chosen output starts.
            Dim var_SelectPrintType As New frm_Pub_PRINT_SELECT
            var_SelectPrintType.ShowDialog()
            Me.Refresh()
            Application.DoEvents()
            Select Case var_SelectPrintType.v_Selected_Index
                Case 1
                    StartOption_PRINT_POS()
                Case 2
                    StartOption_PRINT_A4()
                Case 3
                    StartOption_CREATE_PDF()
                Case 4
                    StartOption_CREATE_EXCEL()
                Case 5
                    StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240021" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print form gets the configured POS printer and the list total when it is
            ' created. It then receives the list object and the
            ' PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA index before it is shown.
            Dim var_Form_print_POS As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Me.var_CurrentObj.TOT_Total)
            var_Form_print_POS.SetPrintObjectAndIndex(Me.var_CurrentObj, Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA)
            var_Form_print_POS.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813246700" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Try
            ' set print form with parameters
            Dim var_Form_print_A4 As New frm_Pub_PRINT_A4
            ' The A4 form receives the same object and print index as the POS path, and its dialog
            ' is shown only after StartPrint returns.
            var_Form_print_A4.StartPrint(Me.var_CurrentObj, Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA)
            var_Form_print_A4.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813246701" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    Public Sub StartOption_CREATE_PDF()
        Try
            ' The document title joins the trimmed v_PoslProstor and v_NapUredaj config values
            ' with an underscore, then adds a space and the report title. With values "PP1" and
            ' "2" it starts "PP1_2 ". The Excel and e-mail paths build the same title.
            Dim var_document_title As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RACUNI_FILTRIRANI
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA, var_document_title, Me.var_CurrentObj)
        Catch ex As Exception
            ' Unlike the other handlers in this form, the PDF, Excel and e-mail paths show the
            ' exception message to the user in a message box before logging it.
            Dim x_msgbox_pdf_error As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            x_msgbox_pdf_error.ShowDialog()
            mod_log_ErrorFileWrite("8813246745" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    Public Sub StartOption_CREATE_EXCEL()
        Try
            Dim var_document_title As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RACUNI_FILTRIRANI
            ' Besides the title and the list object, the Excel export also receives the grid
            ' itself.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA, var_document_title, Me.var_CurrentObj, UltraGrid_Main)
        Catch ex As Exception
            Dim x_msgbox_excel_error As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            x_msgbox_excel_error.ShowDialog()
            mod_log_ErrorFileWrite("8813246702" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim var_document_title As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RACUNI_FILTRIRANI
            ' Uses the same title and list object as the PDF path. A failure is shown to the user
            ' and logged.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA, var_document_title, Me.var_CurrentObj)
        Catch ex As Exception
            Dim x_msgbox_excel_error As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            x_msgbox_excel_error.ShowDialog()
            mod_log_ErrorFileWrite("8813246703" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
