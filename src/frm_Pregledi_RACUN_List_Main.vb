''' <summary>
''' Pregled liste racuna: svi racuni, dnevna lista, racuni za tvrtke, za kreditne kartice, za nacin
''' placanja, za pojedinu tvrtku i stornirani racuni. Svaka lista dolazi u svojoj klasi
''' (cls_preg_Racuni_*), a enum uz podatke kaze koja je (isti raspored kao posebna lista racuna):
''' pretraga po broju racuna, redoslijed, prikazi stupaca, detalji racuna i tisak.
''' Sve klase lista imaju ListaRacuna_DTable/DView, TOT_Total i SortBy_*; ostala polja se citaju
''' prema enumu.
''' </summary>
Public Class frm_Pregledi_RACUN_List_Main

    ''' <summary>
    ''' The list kind shown. It drives the title, the period text and the print layout, and SVI has
    ''' no print layout at all.
    ''' </summary>
    Public var_DataIndex As Enum_Racuni_MailList_Data
    ''' <summary>
    ''' List object bound late. ListaRacuna_DTable/DView, SortBy_Index, SortBy_Description and
    ''' TOT_Total are read for every kind. Selected_Day, Selected_Day_START/END, NacinPlacanja_Name
    ''' and Tvrtka_Obj are read only for the kinds that use them, so an object needs just the
    ''' members its kind touches.
    ''' </summary>
    Public var_CurrentObj As Object
    ''' <summary>
    ''' The next layout StartOption_PRIKAZ will apply. InitializeLayout applies layout 1 and leaves
    ''' VIEW_2 pending.
    ''' </summary>
    Private enum_RacuniListView As Enum_Racuni_View_Index

    ''' <summary>
    ''' Construct, then call SetData before showing. Until SetData runs, var_CurrentObj is Nothing
    ''' and every option that reads it fails into the log.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The border follows the toolbar setting: fixed single with it, none without.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keys mirror the buttons one to one by calling the same StartOption methods. In the PC
    ''' edition, where the button panels are hidden, they are the main input path.
    ''' </summary>
    Private Sub frm_Pregledi_RACUN_List_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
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
                    ' Returns Cancel to a ShowDialog caller and closes the form; Cancel is the
                    ' only result this form sets.
                    Me.DialogResult = DialogResult.Cancel
                Case Windows.Forms.Keys.F10
                    ' Shared calculator and calendar forms open modally over the list.
                    memFrm_Calculator.ShowDialog()
                Case Windows.Forms.Keys.F11
                    memFrm_Calendar.ShowDialog()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' Keep this legend in step with the keys handled in KeyDown.
            Me.lab_F_options.Text = "F1 - Pretraga    F2 - Redoslijed    F7 - Tisak    F9 - Prikaz    ENTER - Detalji računa    ESC - Izlaz"
            Me.lbl_Stat3.Text = str_PT_UKUPNO
            Me.UltraButton_Search.Text = str_Btn_PRETRAGA
            Me.UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            Me.UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            Me.UltraButton_TisakRacuna.Text = str_Btn_ISPIS
            Me.UltraButton_PregledSadrzaja.Text = str_Btn_DETALJI_RACUNA
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    Public Sub SetData(ByVal inDataIndex As Enum_Racuni_MailList_Data, ByVal inObj As Object)
        ' Stores the list kind and object, builds title and description, binds the grid, applies
        ' the default order, then fills the row count, print button state and total. Call it once
        ' per form.
        Try
            Me.var_DataIndex = inDataIndex
            Me.var_CurrentObj = inObj

            Dim v_Naslov As String = ""
            Dim v_Opis As String = ""
            ' An enum value matching no case leaves the title empty and, unless it is SVI or
            ' DNEVNO, still gets a period line.
            Select Case inDataIndex
                Case Enum_Racuni_MailList_Data.SVI
                    v_Naslov = str_UC_Admin_tool_racuni_SVI
                Case Enum_Racuni_MailList_Data.DNEVNO
                    v_Naslov = str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_DNEVNA_LISTA
                    ' The daily list shows a single day in dd.MM.yyyy form.
                    v_Opis = str_ZA_DAN & " " & CDate(inObj.Selected_Day).ToString("dd.MM.yyyy")
                Case Enum_Racuni_MailList_Data.TVRTKE
                    v_Naslov = str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_ZA_TVRTKE
                Case Enum_Racuni_MailList_Data.KREDITNE_KARTICE
                    v_Naslov = str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_ZA_KRED_KARTICE
                Case Enum_Racuni_MailList_Data.NACIN_PLACANJA
                    ' The payment method's name is appended to the title after " - ".
                    v_Naslov = str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_ZA_NACIN_PLACANJA & " - " & CStr(inObj.NacinPlacanja_Name)
                Case Enum_Racuni_MailList_Data.POJEDINE_TVRTKE
                    ' The company's Naziv is appended. If Tvrtka_Obj is Nothing, the late-bound
                    ' call throws and SetData stops here with only a log entry.
                    v_Naslov = str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_POJEDINA_TVRTKA & " - " & CStr(inObj.Tvrtka_Obj.Naziv)
                Case Enum_Racuni_MailList_Data.STORNO
                    v_Naslov = str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_STORNO
            End Select
            ' liste za razdoblje nose pocetni i zavrsni dan
            If inDataIndex <> Enum_Racuni_MailList_Data.SVI And inDataIndex <> Enum_Racuni_MailList_Data.DNEVNO Then
                ' SVI keeps an empty description, and DNEVNO keeps its single-day text from above.
                ' An empty description also drops out of Get_FileName.
                v_Opis = str_ZA_PERIOD & " " & CDate(inObj.Selected_Day_START).ToString("dd.MM.yyyy") & " - " & CDate(inObj.Selected_Day_END).ToString("dd.MM.yyyy")
            End If
            Me.Text = v_Naslov
            Me.lbl_main_description.Text = v_Naslov
            Me.lbl_period.Text = v_Opis

            ' The view goes back on the list object, so the grid, the sort and the print routines
            ' share one DataView.
            inObj.ListaRacuna_DView = CType(inObj.ListaRacuna_DTable, DataTable).DefaultView
            ' The grid shows the view itself, so later sorting reorders rows without rebinding.
            UltraGrid_Main.DataSource = inObj.ListaRacuna_DView

            ' lista se otvara slozena po broju racuna
            inObj.SortBy_Index = 1
            ' Uses the same routine as the sort picker, so the label and SortBy_Description are
            ' set from the start.
            Apply_SortByCurrentIndex()

            ' Counted after binding and sorting.
            Me.UltraGrid_Main.Text = frmPregledi_GridCaption & ": " & Me.UltraGrid_Main.Rows.Count
            ' The print button is disabled only where Get_PrintIndex yields 0, which among the
            ' listed kinds is SVI alone. StartOption_PRINT repeats the test, so F7 does nothing
            ' there either.
            Me.UltraButton_TisakRacuna.Enabled = (Get_PrintIndex() <> 0)
            ' Grouped with two decimals in the current culture: 98765.432 shows as 98,765.43 under
            ' an English culture.
            Me.lbl_TOTAL.Text = CDbl(inObj.TOT_Total).ToString("####,##0.00")
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Display_GUI()
        ' Styles the form, labels, grid and all ten buttons through the shared skin helpers, then
        ' picks keyboard or button mode from the program type.
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main_description)
            SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_SortByDescription)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat3)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {UltraButton_Search, UltraButton_Redoslijed, UltraButton_Prikaz, UltraButton_TisakRacuna, UltraButton_PregledSadrzaja, UltraButton_Cancel, UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
            Next
            ' PC izdanje radi s F tipkama, ostala s gumbima i strelicama
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' Only the PC edition docks the grid to fill the form.
            If isPC Then Me.UltraGrid_Main.Dock = Windows.Forms.DockStyle.Fill
            Me.Panel_Buttons_UpDown.Visible = Not isPC
            Me.Panel_Bottom_Buttons.Visible = Not isPC
            Me.lab_F_options.Visible = isPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same equal-size layout as the bottom row, but vertical: four buttons and three gaps.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
            ' With height 300 and gap 6: (300-18)/4 = 70.5, which CInt rounds half to even as 70,
            ' giving tops 0, 76, 152, 228.
            Dim h As Integer = CInt((Me.Panel_Buttons_UpDown.Height - (buttons.Length - 1) * var_RazmakIzmedjuBotuna) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Height = h
                buttons(i).Location = New System.Drawing.Point(buttons(i).Location.X, i * (h + var_RazmakIzmedjuBotuna))
            Next
            ' The last button fills to the bottom edge: 300-228 = 72, absorbing the 2 pixels that
            ' rounding left.
            Me.UltraButton_page_down.Height = Me.Panel_Buttons_UpDown.Height - Me.UltraButton_page_down.Location.Y
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Six buttons across the panel width. The array order Redoslijed, Prikaz, details, Search,
    ''' print, Cancel is the left-to-right order, independent of the order styled in Display_GUI.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_Redoslijed, UltraButton_Prikaz, UltraButton_PregledSadrzaja, UltraButton_Search, UltraButton_TisakRacuna, UltraButton_Cancel}
            ' With width 500 and gap 5: (500-25)/6 = 79.17, rounded to 79, giving lefts 0, 84,
            ' 168, 252, 336, 420.
            Dim w As Integer = CInt((Me.Panel_Bottom_Buttons.Width - (buttons.Length - 1) * var_RazmakIzmedjuBotuna) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Width = w
                buttons(i).Location = New System.Drawing.Point(i * (w + var_RazmakIzmedjuBotuna), buttons(i).Location.Y)
            Next
            ' Cancel is widened to the panel edge: 500-420 = 80.
            Me.UltraButton_Cancel.Width = Me.Panel_Bottom_Buttons.Width - Me.UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click
        Try
            ' The helper gets the grid and the pressed button's Name as its only hint of
            ' direction.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Search.Click
        StartOption_PRETRAGA()
    End Sub

    Private Sub UltraButton_Redoslijed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        StartOption_REDOSLIJED()
    End Sub

    Private Sub UltraButton_Prikaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Prikaz.Click
        StartOption_PRIKAZ()
    End Sub

    Private Sub UltraButton_TisakRacuna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_TisakRacuna.Click
        StartOption_PRINT()
    End Sub

    Private Sub UltraButton_PregledSadrzaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_PregledSadrzaja.Click
        StartOption_DETALJI_RACUNA()
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        ' Same result as Escape.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   PRETRAGA: po kratkom (rz_broj) ili punom broju racuna (rz_broj_full), prvi pogodak se otvara
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_PRETRAGA()
        ' Prompts for a bill number and finds the first row whose rz_broj or rz_broj_full equals
        ' it as text. That row is activated and its details opened; otherwise the user is told no
        ' bill was found.
        Try
            Dim var_BrojRacuna As New frm_Input_RACUN_BROJ
            var_BrojRacuna.ShowDialog()
            ' A cancelled input ends here without a message.
            If var_BrojRacuna.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Redraws the form where the input dialog was, before the next dialog or details form
            ' appears.
            Me.Refresh()
            Application.DoEvents()

            Dim var_BRN_TO_FIND As String = var_BrojRacuna.SelBillNumberText
            ' An empty number is reported without searching.
            If var_BRN_TO_FIND = "" Then
                Dim x_msgbox_EMPTY As New frm_Pub_MESSAGEBOX_TIMER(str_frmSearchBill_Msg_EMPTY_BILL_NUMBER, Enum_MessageBox.MSG_ERROR)
                x_msgbox_EMPTY.ShowDialog()
                Exit Sub
            End If

            ' The scan follows the grid's current order, so when two rows carry the same number,
            ' the higher one opens.
            For i As Integer = 0 To Me.UltraGrid_Main.Rows.Count - 1
                If var_BRN_TO_FIND = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(i).Cells("rz_broj").Value) Or _
                   var_BRN_TO_FIND = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(i).Cells("rz_broj_full").Value) Then
                    Me.UltraGrid_Main.Rows(i).Selected = True
                    ' Activate is required because details read ActiveRow, not the selection.
                    Me.UltraGrid_Main.Rows(i).Activate()
                    Me.Refresh()
                    Application.DoEvents()
                    ' Only the first match is used; the search ends once its details form closes.
                    StartOption_DETALJI_RACUNA()
                    Exit Sub
                End If
            Next
            ' Shown only after every row was compared without a match.
            Dim x_msgbox_noBill As New frm_Pub_MESSAGEBOX_TIMER(str_frmSearchBill_Msg_NO_BILL_PRESENT, Enum_MessageBox.MSG_ERROR)
            x_msgbox_noBill.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   REDOSLIJED
    '------------------------------------------------------------------------------------------------------------------------
    Public Function GetDatatable_REDOSLIJED() As System.Data.DataTable
        ' Rows 1 to 7 are the picker's choices. Their SortIndex values are the codes
        ' Apply_SortByCurrentIndex understands, so change both together.
        Dim var_Result As New DataTable
        var_Result.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        var_Result.Columns.Add("SortByName", Type.GetType("System.String"))
        var_Result.Rows.Add(1, str_SortBy_BROJU_RACUNA)
        var_Result.Rows.Add(2, str_SortBy_PLACANJA)
        var_Result.Rows.Add(3, str_SortBy_IZNOS)
        var_Result.Rows.Add(4, str_SortBy_DJELATNIK)
        var_Result.Rows.Add(5, str_SortBy_POPUST)
        var_Result.Rows.Add(6, str_SortBy_TVRTKA)
        var_Result.Rows.Add(7, str_SortBy_OSOBA)
        Return var_Result
    End Function

    Public Sub Apply_SortByCurrentIndex()
        ' Turns SortBy_Index into a DataView.Sort column and label text. For example, index 3
        ' sorts ascending by rz_iznos and labels the order by amount.
        Try
            Dim v_Column As String = ""
            Dim v_Name As String = ""
            Select Case CInt(var_CurrentObj.SortBy_Index)
                Case 1
                    v_Column = "rz_broj" : v_Name = str_SortBy_BROJU_RACUNA
                Case 2
                    v_Column = "np_name" : v_Name = str_SortBy_PLACANJA
                Case 3
                    v_Column = "rz_iznos" : v_Name = str_SortBy_IZNOS
                Case 4
                    v_Column = "dj_name" : v_Name = str_SortBy_DJELATNIK
                Case 5
                    v_Column = "rz_popust" : v_Name = str_SortBy_POPUST
                Case 6
                    v_Column = "tv_ime" : v_Name = str_SortBy_TVRTKA
                Case 7
                    v_Column = "na_ime" : v_Name = str_SortBy_OSOBA
            End Select
            ' An unknown index keeps the previous order and texts.
            If v_Column = "" Then Exit Sub
            ' A single column name sorts ascending. DataView throws for a column the table lacks,
            ' and the error is only logged.
            CType(var_CurrentObj.ListaRacuna_DView, DataView).Sort = v_Column
            ' The same order text goes on the list object and on the label.
            var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & v_Name
            Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & v_Name
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_REDOSLIJED()
        ' Opens the picker with the seven choices; only OK applies a new order.
        Try
            Dim var_SortBySet As New frm_Pub_LIST_SELECT_SORTBY
            var_SortBySet.SetData(GetDatatable_REDOSLIJED)
            var_SortBySet.ShowDialog()
            If var_SortBySet.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The chosen row's SortIndex overwrites the list object's index, then the order is
                ' applied.
                Me.var_CurrentObj.SortBy_Index = CInt(var_SortBySet.sel_SortByRow.Cells("SortIndex").Value)
                Apply_SortByCurrentIndex()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   DETALJI RACUNA: racun se ucitava iz baze po rz_id_pk aktivnog retka
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_DETALJI_RACUNA()
        Try
            ' Without an active row, for example on an empty list, nothing happens.
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Only the bill's key is taken from the row; the bill itself is reloaded from the
            ' database.
            Dim var_RACUN_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("rz_id_pk").Value)
            Dim var_Racun As cls_main_RACUN = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(var_RACUN_ID)
            ' A bill not found opens no form and shows no message.
            If var_Racun IsNot Nothing Then
                Dim var_Form As New frm_Pregledi_RACUN_Item
                var_Form.SetData(var_Racun)
                var_Form.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   PRIKAZ: ciklus izgleda stupaca VIEW_1 ... VIEW_6
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_PRIKAZ()
        ' Applies the pending layout, then moves on. VIEW_1 to VIEW_5 advance by one; any other
        ' value applies layout 6 and wraps to VIEW_1. From opening, F9 shows layouts 2, 3, 4, 5,
        ' 6, then 1 again.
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
                Case Else
                    mod_ultra_grid_racun_SetAppereance_BillList_MAIN_6(UltraGrid_Main)
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selection follows activation, so the highlighted row is the one details and search
            ' act on.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns start hidden and read-only; the full appearance and then layout 1 are
            ' applied after that.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_racun_SetAppereance_BillList_FULL(UltraGrid_Main)
            ' Starting at VIEW_1 makes the call below show layout 1 and leave VIEW_2 pending.
            enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            StartOption_PRIKAZ()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813250014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   TISAK: svaka lista ima svoj ispis; za listu svih racuna ispis ne postoji
    '------------------------------------------------------------------------------------------------------------------------
    Private Function Get_PrintIndex() As Enum_PrintIndex
        ' Maps the list kind to its print layout; SVI matches no case.
        Select Case var_DataIndex
            Case Enum_Racuni_MailList_Data.DNEVNO
                Return Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA
            Case Enum_Racuni_MailList_Data.TVRTKE
                Return Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE
            Case Enum_Racuni_MailList_Data.KREDITNE_KARTICE
                Return Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE
            Case Enum_Racuni_MailList_Data.NACIN_PLACANJA
                Return Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA
            Case Enum_Racuni_MailList_Data.POJEDINE_TVRTKE
                Return Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE
            Case Enum_Racuni_MailList_Data.STORNO
                Return Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_STORNO
        End Select
        ' 0 means this list has no print. SetData and StartOption_PRINT both test for it.
        Return 0
    End Function

    Private Function Get_FileName() As String
        ' Output name from trimmed premises and device values joined by an underscore, then title,
        ' then period if any. For SVI it is just <premises>_<device> <title>.
        Dim v_Naziv As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & Me.lbl_main_description.Text
        If Me.lbl_period.Text <> "" Then v_Naziv &= " " & Me.lbl_period.Text
        Return v_Naziv
    End Function

    Public Sub StartOption_PRINT()
        Try
            Dim v_PrintIndex As Enum_PrintIndex = Get_PrintIndex()
            ' No print layout for this list kind: leave before the output dialog opens.
            If v_PrintIndex = 0 Then Exit Sub

            Dim var_SelectPrintType As New frm_Pub_PRINT_SELECT
            var_SelectPrintType.ShowDialog()
            ' Repaints after the selection dialog closes, before output work starts.
            Me.Refresh()
            Application.DoEvents()
            ' A selection matching none of the cases produces nothing.
            Select Case var_SelectPrintType.v_Selected_Index
                Case Enum_PrintSelect.PRINT_POS
                    ' The POS form gets the printer configuration and the total converted to
                    ' Double.
                    Dim var_Form_print_POS As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, CDbl(Me.var_CurrentObj.TOT_Total))
                    var_Form_print_POS.SetPrintObjectAndIndex(Me.var_CurrentObj, v_PrintIndex)
                    var_Form_print_POS.ShowDialog()
                Case Enum_PrintSelect.PRINT_A4
                    Dim var_Form_print_A4 As New frm_Pub_PRINT_A4
                    var_Form_print_A4.StartPrint(Me.var_CurrentObj, v_PrintIndex)
                    var_Form_print_A4.ShowDialog()
                Case Enum_PrintSelect.PRINT_PDF
                    mod_print_pdf_CREATE_PDF(v_PrintIndex, Get_FileName(), Me.var_CurrentObj)
                Case Enum_PrintSelect.PRINT_EXCEL_FILE
                    ' Excel also receives the grid, unlike the other outputs.
                    mod_print_excel_CREATE_EXCEL(v_PrintIndex, Get_FileName(), Me.var_CurrentObj, UltraGrid_Main)
                Case Enum_PrintSelect.PRINT_EMAIL
                    mod_print_email_EMAIL_SEND(v_PrintIndex, Get_FileName(), Me.var_CurrentObj)
            End Select
        Catch ex As Exception
            ' Print failures are shown to the user and logged, unlike the other handlers, which
            ' only log.
            Dim x_msgbox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            x_msgbox.ShowDialog()
            mod_log_ErrorFileWrite("8813250015" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
