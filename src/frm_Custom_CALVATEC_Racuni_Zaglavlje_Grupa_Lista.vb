' Shows a modal list of bill headers for one article group and date range in an Infragistics
' UltraGrid, with sorting, five column views, bill details, Excel export and batch printing. The
' caller constructs the form and then calls SetData, which stores the list object, binds its
' DataTable default view to the grid, applies sort index 1 and fills the date, group, row count
' and total labels. That list object is the shared state: the sort picker, the Excel file name,
' the details lookup and the multi-print form all read it, and sorting writes back to it. Binding
' triggers InitializeLayout, which hides all columns and starts the view cycle. The two resize
' handlers spread their buttons evenly and let the last button absorb rounding leftovers.
Imports Infragistics.Win.UltraWinGrid
Public Class frm_Custom_CALVATEC_Racuni_Zaglavlje_Grupa_Lista
    'DATA HANDELING
    Public var_CurrentObj As cls_preg_Racuni_POSEBNA_List 'Reference to List object 
    ''' <summary>
    ''' Holds the view that the next StartOption_PRIKAZ call will apply, not the one currently
    ''' shown; InitializeLayout resets it to VIEW_1.
    ''' </summary>
    Private enum_RacuniListView As Enum_Racuni_View_Index 'odredjuje formatiranje i koje celije su nam vidljive   


#Region "INIT FORM"
    ''' <summary>
    ''' Theme and language text are applied after InitializeComponent because they set properties on
    ''' controls that exist only after that call.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Display_GUI() 'Apply current theme parameters to GUI
            SetAllStaticStrings() 'Apply current language to static text
            ' With the toolbar option on, the form keeps a fixed single border; otherwise it is
            ' shown borderless.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Painting is suspended while the grid scrolls to its last column; DoEvents lets pending
    ''' window messages run before the grid is redrawn once at EndUpdate.
    ''' </summary>
    Private Sub frm_Pregledi_SpecialList_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            UltraGrid_Main.BeginUpdate()
            Application.DoEvents()
            UltraGrid_Main.PerformAction(UltraGridAction.LastColumn)
            UltraGrid_Main.EndUpdate()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Escape sets DialogResult to Cancel, which closes the form when it was opened with
    ''' ShowDialog; F10 and F11 open the shared calculator and calendar forms modally over this one.
    ''' </summary>
    Private Sub frm_Pregledi_SpecialList_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240003" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "SET ALL STATIC STRINGS and GUI"
    ''' <summary>
    ''' Only these four controls take language text here; the other buttons keep their designer
    ''' text.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            lbl_Stat3.Text = str_PT_UKUPNO
            'Buttons
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            UltraButton_PregledSadrzaja.Text = str_Btn_DETALJI_RACUNA

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Call once before showing the form; every later action depends on var_CurrentObj being set
    ''' here.
    ''' </summary>
    Public Sub SetData(inObj As cls_preg_Racuni_POSEBNA_List)
        Try
            var_CurrentObj = inObj

            'Label with starttime and end time 
            lbl_dateStartEnd.Text = var_CurrentObj.var_QueryDetails.var_UseTime_Start.ToString("dd.MM.yyyy") & " - " & var_CurrentObj.var_QueryDetails.var_UseTime_End.ToString("dd.MM.yyyy")

            lbl_grupa_name.Text = var_CurrentObj.var_QueryDetails.var_UseArtikalGrupa_Name

            'Datatable data source
            var_CurrentObj.ListaRacuna_DView = var_CurrentObj.ListaRacuna_DTable.DefaultView
            UltraGrid_Main.DataSource = var_CurrentObj.ListaRacuna_DView

            'Organise data in list by order 
            var_CurrentObj.SortBy_Index = 1
            Apply_SortByCurrentIndex()

            'Fill up bottom
            UltraGrid_Main.Text = frmPregledi_GridCaption & ": " & UltraGrid_Main.Rows.Count
            ' The format gives group separators and two decimals, for example 12345.6 becomes
            ' "12,345.60" and 0 becomes "0.00"; the separator characters follow the current
            ' culture.
            lbl_TOTAL.Text = var_CurrentObj.TOT_Total.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each control is passed to a shared styling helper by role; a control added to the form stays
    ''' unstyled until it is listed here.
    ''' </summary>
    Private Sub Display_GUI() 'Apply current theme parameters to GUI
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main_description)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_SortByDescription)
            SET_GUI_FORMS_LABEL_MAIN(lbl_dateStartEnd)
            SET_GUI_FORMS_LABEL_MAIN(lbl_grupa_name)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat3)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL)

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Excel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Prikaz)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_TisakRacuna)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PregledSadrzaja)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240007" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Events Panel Buttons UP/DOWN"
    ''' <summary>
    ''' Splits the panel's height into four equal buttons with gaps; panel_width holds the Height.
    ''' Example: height 400, gap 10 gives (400 - 30) / 4 = 92.5, which converts to the Integer 92,
    ''' so the tops are 0, 102, 204 and 306.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim Num_Of_Buttons As Integer = 4 'Number of buttons from top to bottom, page UP, up, down, page DOW            
            Dim panel_width As Integer = Panel_Buttons_UpDown.Height
            Dim btn_height As Integer = (panel_width - (Num_Of_Buttons - 1) * var_RazmakIzmedjuBotuna) / Num_Of_Buttons

            UltraButton_page_up.Height = btn_height
            UltraButton_up.Height = btn_height
            UltraButton_down.Height = btn_height
            UltraButton_page_down.Height = btn_height

            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, btn_height + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * btn_height + 2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * btn_height + 3 * var_RazmakIzmedjuBotuna))
            ' Stretching the last button to the bottom absorbs rounding: with the numbers above it
            ' gets 400 - 306 = 94 instead of 92, so no strip is left uncovered.
            UltraButton_page_down.Height = panel_width - UltraButton_page_down.Location.Y

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240548" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all four navigation buttons; the button's Name is what tells the grid
    ''' helper which move to make, so renaming a button changes the value the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As System.EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click
        Try
            Dim tmpBtnObj As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, tmpBtnObj.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56478833" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Events Bottom Buttons"
    ''' <summary>
    ''' Same layout scheme across the width for six buttons, left to right: Redoslijed, Prikaz,
    ''' PregledSadrzaja, Excel, TisakRacuna, Cancel. Example: width 600, gap 5 gives (600 - 25) / 6
    ''' = 95.83, converted to 96, so the lefts are 0, 101, 202, 303, 404 and 505.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim Num_Of_Buttons As Integer = 6 'Number of buttons from left to right
            Dim panel_width As Integer = Panel_Bottom_Buttons.Width
            Dim btn_width As Integer = (panel_width - (Num_Of_Buttons - 1) * var_RazmakIzmedjuBotuna) / Num_Of_Buttons

            UltraButton_Redoslijed.Width = btn_width
            UltraButton_Prikaz.Width = btn_width
            UltraButton_Excel.Width = btn_width
            UltraButton_PregledSadrzaja.Width = btn_width
            UltraButton_TisakRacuna.Width = btn_width
            UltraButton_Cancel.Width = btn_width

            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_Prikaz.Location = New Point(btn_width + var_RazmakIzmedjuBotuna, UltraButton_Prikaz.Location.Y)
            UltraButton_PregledSadrzaja.Location = New Point((2 * btn_width + 2 * var_RazmakIzmedjuBotuna), UltraButton_TisakRacuna.Location.Y)
            UltraButton_Excel.Location = New Point((3 * btn_width + 3 * var_RazmakIzmedjuBotuna), UltraButton_Excel.Location.Y)
            UltraButton_TisakRacuna.Location = New Point((4 * btn_width + 4 * var_RazmakIzmedjuBotuna), UltraButton_TisakRacuna.Location.Y)
            UltraButton_Cancel.Location = New Point((5 * btn_width + 5 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)
            ' Cancel takes whatever width remains, here 600 - 505 = 95, so the row of buttons ends
            ' exactly at the panel edge even when rounding went up.
            UltraButton_Cancel.Width = panel_width - UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240549" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The button handlers only delegate to the public StartOption methods, which hold the logic
    ''' and can also be called directly on the form.
    ''' </summary>
    Private Sub UltraButton_Excel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Excel.Click
        Try
            StartOption_CREATE_EXCEL()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813247713" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Redoslijed_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            StartOption_REDOSLIJED()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Prikaz_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Prikaz.Click
        Try
            StartOption_PRIKAZ()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_TisakRacuna_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_TisakRacuna.Click
        Try
            StartOption_PRINT()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_PregledSadrzaja_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_PregledSadrzaja.Click
        Try
            StartOption_DETALJI_RACUNA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240016" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Setting DialogResult closes the modal form and returns Cancel to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240017" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Events Ultragrid"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the activated row keeps the highlight on the row that keyboard or
            ' navigation buttons moved to.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("81340002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when the grid builds its layout after the data source is bound in SetData.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            'ONemogucava usera da klikne na polje grida, mijenja tekst i spasi promjenu
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)


            ' The band caption is hidden while column headers stay visible.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' The full appearance is applied first and the first main view on top of it;
            ' StartOption_PRIKAZ applies view 1 and advances the state to VIEW_2, so the first
            ' Prikaz click shows view 2.
            mod_ultra_grid_racun_SetAppereance_BillList_FULL(UltraGrid_Main)
            enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            StartOption_PRIKAZ()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("81340001" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Sort By Function and Start Option Function"
    ''' <summary>
    ''' Maps SortBy_Index to a DataView sort column and writes the same description to the list
    ''' object and the label. Indexes 1, 2, 3, 5, 6 and 7 are handled; any other value, 4 included,
    ''' leaves the sort, the stored description and the label unchanged.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()
        Try
            Select Case var_CurrentObj.SortBy_Index
                Case 1
                    var_CurrentObj.ListaRacuna_DView.Sort = "rz_broj"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_BROJU_RACUNA
                    lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_BROJU_RACUNA
                Case 2
                    var_CurrentObj.ListaRacuna_DView.Sort = "np_name"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PLACANJA
                    lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_PLACANJA
                Case 3
                    var_CurrentObj.ListaRacuna_DView.Sort = "rz_iznos"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS
                    lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_IZNOS
                Case 5
                    var_CurrentObj.ListaRacuna_DView.Sort = "rz_popust"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_POPUST
                    lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_POPUST
                Case 6
                    var_CurrentObj.ListaRacuna_DView.Sort = "tv_ime"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_TVRTKA
                    lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_TVRTKA
                Case 7
                    var_CurrentObj.ListaRacuna_DView.Sort = "na_ime"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_OSOBA
                    lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_OSOBA
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240026" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the choices for the sort picker; the SortIndex values are the same numbers matched in
    ''' Apply_SortByCurrentIndex, so a new option needs a row here and a Case there.
    ''' </summary>
    Public Function GetDatatable_REDOSLIJED() As System.Data.DataTable
        GetDatatable_REDOSLIJED = New DataTable

        GetDatatable_REDOSLIJED.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        GetDatatable_REDOSLIJED.Columns.Add("SortByName", Type.GetType("System.String"))
        GetDatatable_REDOSLIJED.Rows.Add(1, str_SortBy_BROJU_RACUNA)
        GetDatatable_REDOSLIJED.Rows.Add(2, str_SortBy_PLACANJA)
        GetDatatable_REDOSLIJED.Rows.Add(3, str_SortBy_IZNOS)
        GetDatatable_REDOSLIJED.Rows.Add(5, str_SortBy_POPUST)
        GetDatatable_REDOSLIJED.Rows.Add(6, str_SortBy_TVRTKA)
        GetDatatable_REDOSLIJED.Rows.Add(7, str_SortBy_OSOBA)

    End Function
    ''' <summary>
    ''' Only an OK result changes the order; the chosen row's SortIndex cell becomes the object's
    ''' index and the view is re-sorted at once.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try
            Dim MyFrm As New frm_Pub_LIST_SELECT_SORTBY
            MyFrm.SetData(GetDatatable_REDOSLIJED)
            MyFrm.ShowDialog()
            If MyFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                var_CurrentObj.SortBy_Index = MyFrm.sel_SortByRow.Cells("SortIndex").Value
                Apply_SortByCurrentIndex()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240018" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing without an active row. The hidden key column rz_id_pk is converted to an
    ''' integer, the full bill is loaded through the database object, and the detail form opens only
    ''' when that lookup returns an object.
    ''' </summary>
    Public Sub StartOption_DETALJI_RACUNA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                Dim id_racun As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("rz_id_pk").Value)
                Dim RacunObj As cls_main_RACUN
                RacunObj = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(id_racun)
                If RacunObj Is Nothing = False Then
                    Dim MyFrm As New frm_Pregledi_RACUN_Item
                    MyFrm.SetData(RacunObj)
                    MyFrm.ShowDialog()
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240019" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each call applies the view named by the current state and moves the state one step on,
    ''' cycling 1, 2, 3, 4, 5 and back to 1; the grid always shows the view before the one stored in
    ''' enum_RacuniListView.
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
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240020" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the suggested name from the business premises and device settings, the group name and
    ''' both dates as yyyyMMdd, then strips all spaces. For premises "P1", device "2" and group
    ''' "Grupa A" the name starts "P1_2_ZaglavljeRacuna_GrupaA_" followed by the two dates and
    ''' ".xls".
    ''' </summary>
    Public Sub StartOption_CREATE_EXCEL()
        Try

            'Create FILE NAME 
            Dim tmpFilename As String
            tmpFilename = varConfig_FISKALIZACIJA.v_PoslProstor.Trim
            tmpFilename = tmpFilename & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim
            tmpFilename = tmpFilename & "_ZaglavljeRacuna"
            tmpFilename = tmpFilename & "_" & var_CurrentObj.var_QueryDetails.var_UseArtikalGrupa_Name
            tmpFilename = tmpFilename & "_" & var_CurrentObj.var_QueryDetails.var_UseTime_Start.ToString("yyyyMMdd") & "_" & var_CurrentObj.var_QueryDetails.var_UseTime_End.ToString("yyyyMMdd")
            tmpFilename = tmpFilename & ".xls"
            tmpFilename = tmpFilename.Replace(" ", "")

            'Create file
            Dim tmpFilepath As String = ""
            Dim tmpExtension As String = "xls"
            ' Only the corrected name is offered in the save dialog; the uncorrected tmpFilename
            ' is still what is passed as the last export argument further down.
            Dim tmpFilenameCorrected As String = mod_public_Check_And_CorrectFileName(tmpFilename)


            Dim dlg As New SaveFileDialog
            dlg.DefaultExt = "." & tmpExtension
            dlg.Filter = tmpExtension & " Files|*." & tmpExtension
            dlg.FileName = tmpFilenameCorrected
            ' An empty default folder leaves the dialog's own starting folder in place.
            If mod_custom_CALVATEC_DEFAULT_FOLDER <> "" Then
                dlg.InitialDirectory = mod_custom_CALVATEC_DEFAULT_FOLDER
            End If

            ' Cancelling the dialog ends the export before any file is written.
            If dlg.ShowDialog() = DialogResult.OK Then
                tmpFilepath = dlg.FileName
            Else
                Exit Sub
            End If

            ' CREATE EXCEL FROM GRID
            ExcelExporterObj.mod_excel_SAVE(UltraGrid_Main, tmpFilepath, "BLUE POS SHEET", tmpFilename)

            'OPEN FILE
            If varConfig_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_XLS = True Then
                'Message question.
                Dim MyMsg As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & tmpFilepath & ". " & str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
                MyMsg.ShowDialog()

                ' The open question appears only when the print options ask for it; otherwise an
                ' information box just reports the path.
                If MyMsg.DialogResult = Windows.Forms.DialogResult.OK Then
                    'OPEN FILE
                    Try
                        ' Opens the file with the program registered for its extension; a failure
                        ' here is shown in its own message box and is not written to the error
                        ' log, unlike failures caught by the outer block.
                        Process.Start(tmpFilepath)
                    Catch ex As Exception
                        Dim MyMsgError As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
                        MyMsgError.ShowDialog()
                    End Try
                End If
            Else
                'Message question.
                Dim MyMsg As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & tmpFilepath & ".", Enum_MessageBox.MSG_INFO)
                MyMsg.ShowDialog()
            End If

        Catch ex As Exception
            ' Errors from building the name, saving or the dialogs are shown to the user and also
            ' logged.
            Dim MyMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MyMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813246702" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' After the user confirms the question about printing each bill from the list separately on
    ''' the POS printer, the whole list object, not only the grid rows, is handed to the multi-print
    ''' form.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            Dim MyMsgB As New frm_Pub_MESSAGEBOX("Ispis posebno svakog računa iz liste na POS pisač?", Enum_MessageBox.MSG_QUESTION)
            MyMsgB.ShowDialog()
            If MyMsgB.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Dim MyFrmMultiPrint As New frm_Custom_CALVATEC_Racuni_MultiPrint
                MyFrmMultiPrint.SetData(var_CurrentObj)
                MyFrmMultiPrint.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8813240021" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region


End Class
