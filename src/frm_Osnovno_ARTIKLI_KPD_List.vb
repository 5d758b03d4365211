Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' KPD šifre artikala: lista artikala s njihovom KPD šifrom i nazivom iz KPD šifrarnika. F2 redoslijed,
''' F6 odabir KPD šifre odabranog artikla iz šifrarnika (frm_Rest_KPD_SIFRARNIK, sprema se odmah u bazu),
''' F7 tisak (POS, A4, PDF, Excel, e-mail), slovo traži po nazivu. SetData mora biti pozvan prije prikaza.
''' </summary>
Public Class frm_Osnovno_ARTIKLI_KPD_List

    ''' <summary>
    ''' Filled only by SetData. Sorting, filtering, header counts, KPD edits and printing all read
    ''' this list object, so each of those paths ends in its Catch block if it runs before SetData.
    ''' </summary>
    Public Var_CurrentList_Obj As cls_osn_ARTIKAL_KPD_List

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            lbl_search.Text = ""
            ' Without advanced search the typed text is never shown. A key press then only jumps
            ' to the first article whose name starts with that letter (see
            ' UltraGrid_Main_KeyPress).
            If varConfig_ADVANCED_SEARCH = False Then
                lbl_stat_2.Visible = False
                lbl_search.Visible = False
            End If
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes with OK, while the Cancel button closes with Cancel, so the caller gets a
    ''' different DialogResult for the two ways out.
    ''' </summary>
    Private Sub frm_Osnovno_ARTIKLI_KPD_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F2
                    StartOption_KPD_REDOSLIJED()
                Case Keys.F6
                    StartOption_KPD_IZMJENA_SIFRE()
                Case Keys.F7
                    StartOption_KPD_TISAK()
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.OK
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal InObj As cls_osn_ARTIKAL_KPD_List)
        Try
            Var_CurrentList_Obj = InObj
            ' The grid is bound to the DataView itself. Later changes to the view's Sort or
            ' RowFilter therefore show in the grid without rebinding.
            UltraGrid_Main.DataSource = Var_CurrentList_Obj.Artikli_KPD_Sifre_DView
            ' Each SetData call resets the order to by-name (index 1), so a sort chosen earlier is
            ' not carried over.
            Var_CurrentList_Obj.SortBy_Index = 1
            Apply_GridListSort()
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            lbl_stat_2.Text = str_PT_PRETRAGA
            Me.Text = "KPD ŠIFRE ARTIKALA"
            lbl_main.Text = "KPD ŠIFRE ARTIKALA"
            lab_F_options_1.Text = "F2 - Redoslijed    F6 - KPD šifra artikla    F7 - Tisak"
            lab_F_options_2.Text = "(slovo) - Traži    ESC - Izlaz"
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Izmjena.Text = "KPD ŠIFRA"
            UltraButton_Tisak.Text = str_Btn_ISPIS
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The SortIndex values 1 to 3 must match the Case values in Apply_GridListSort. A row added
    ''' here without a matching Case is ignored there and leaves the current order unchanged.
    ''' </summary>
    Public Function CreateSortByList_KPD() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        tbl.Columns.Add("SortByName", Type.GetType("System.String"))
        tbl.Rows.Add(1, str_SortBy_NAZIV)
        tbl.Rows.Add(2, "Po šifri artikla")
        tbl.Rows.Add(3, "Po KPD šifri")
        Return tbl
    End Function

    Public Sub Apply_GridListSort()
        Try
            Dim sortText As String = ""
            Select Case Var_CurrentList_Obj.SortBy_Index
                Case 1
                    Var_CurrentList_Obj.Artikli_KPD_Sifre_DView.Sort = "ar_naziv"
                    sortText = str_SortBy_NAZIV
                Case 2
                    Var_CurrentList_Obj.Artikli_KPD_Sifre_DView.Sort = "ar_sifra"
                    sortText = "Po šifri artikla"
                Case 3
                    ' Names are the second key, so articles sharing a KPD code, including those
                    ' with no code, stay in name order within that code.
                    Var_CurrentList_Obj.Artikli_KPD_Sifre_DView.Sort = "ar_kpd_sifra, ar_naziv"
                    sortText = "Po KPD šifri"
                Case Else
                    ' An unknown index leaves both the view's sort and the sort label as they
                    ' were.
                    Exit Sub
            End Select
            ' The description is kept on the list object as well as shown in the label, so it
            ' stays with the list data that is handed to the print routines.
            Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & sortText
            lbl_sortBy.Text = Var_CurrentList_Obj.SortBy_Description
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_sortBy)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            ' On PC all touch buttons are hidden, the grid fills the form and the F-key hint
            ' labels are shown. On other program types the buttons are visible and the hints are
            ' hidden.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Redoslijed, UltraButton_Izmjena, UltraButton_Tisak, UltraButton_Cancel, UltraButton_Keyboard,
                                                                  UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = Not isPC
            Next
            If isPC Then
                PanelMain2.Dock = DockStyle.Fill
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False
            End If
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down, UltraButton_Keyboard}
            ' Five buttons share the panel height with four gaps between them. For a height of 443
            ' and a gap of 10, (443 - 40) / 5 = 80.6, which CInt rounds to 81, giving tops at 0,
            ' 91, 182, 273 and 364.
            Dim height As Integer = CInt((Panel_Buttons_UpDown.Height - (buttons.Length - 1) * var_RazmakIzmedjuBotuna) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Location = New Point(buttons(i).Location.X, i * (height + var_RazmakIzmedjuBotuna))
                buttons(i).Height = height
            Next
            ' The keyboard button, placed last, is stretched to the panel's bottom edge to absorb
            ' rounding. In the example above it gets 443 - 364 = 79, so it can end up shorter than
            ' the others.
            UltraButton_Keyboard.Height = Panel_Buttons_UpDown.Height - UltraButton_Keyboard.Location.Y
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Search_Resize(sender As Object, e As EventArgs) Handles panel_pretraga.Resize
        Try
            ' Each label takes half the width minus 10. For a width of 400 both labels are 190
            ' wide, and the search text starts at x = 205.
            lbl_stat_2.Width = CInt(panel_pretraga.Width / 2 - 10)
            lbl_search.Width = CInt(panel_pretraga.Width / 2 - 10)
            lbl_stat_2.Location = New Point(5, 0)
            lbl_search.Location = New Point(CInt(panel_pretraga.Width / 2 + 5), 0)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' The helper receives the button's Name, so renaming these buttons changes which
            ' movement it performs.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click, UltraButton_Izmjena.Click, UltraButton_Tisak.Click, UltraButton_Cancel.Click
        Try
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Redoslijed" : StartOption_KPD_REDOSLIJED()
                Case "UltraButton_Izmjena" : StartOption_KPD_IZMJENA_SIFRE()
                Case "UltraButton_Tisak" : StartOption_KPD_TISAK()
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_Admin_ListBig_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                ' With advanced search, the keyboard result replaces the search text completely
                ' and the filter is reapplied, even when the entry is empty. Without it, only the
                ' first character is used, and an empty entry does nothing.
                If varConfig_ADVANCED_SEARCH Then
                    lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                ElseIf memFrm_Touch_Keyboard_FULL.keyboard_string <> "" Then
                    mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", memFrm_Touch_Keyboard_FULL.keyboard_string.Substring(0, 1))
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            If varConfig_ADVANCED_SEARCH = True Then
                ' Control characters are not appended here. Backspace is handled in
                ' UltraGrid_Main_KeyUp, which shortens the text and reruns the search.
                If Char.IsControl(e.KeyChar) = False Then
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                End If
            Else
                ' Without advanced search every key character is passed through, control
                ' characters included.
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            ' Backspace on empty search text does nothing, so Substring never receives a negative
            ' length.
            If varConfig_ADVANCED_SEARCH = True And e.KeyCode = Keys.Back And lbl_search.Text <> "" Then
                lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Grid_START_SEARCH_ADVANCED_MAIN(ByVal search_text As String)
        Try
            ' Escapes the text for a DataView RowFilter: quotes are doubled, and [, * and % are
            ' wrapped in brackets so they match literally. For example, 50% becomes 50[%]. The [
            ' replacement runs before the * and % ones, because the brackets those add would
            ' otherwise be escaped again.
            Dim txt As String = Replace(Replace(Replace(Replace(search_text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]")
            ' An article matches if its name or its KPD code contains the text anywhere.
            Var_CurrentList_Obj.Artikli_KPD_Sifre_DView.RowFilter = "ar_naziv LIKE'%" & txt & "%' OR ar_kpd_sifra LIKE'%" & txt & "%'"
            ' The filter changes the visible row count, so the header is rebuilt after every
            ' search.
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayGridHeaderText()
        ' The first number counts the grid's visible rows, so it follows the filter. The with-code
        ' and without-code figures are read from the list object and are not recomputed here.
        UltraGrid_Main.Text = "Broj artikala u listi: " & UltraGrid_Main.Rows.Count & "    sa KPD šifrom: " & Var_CurrentList_Obj.Var_Count_ARTIKLI_Sa_KPD_Sifrom &
                              "    bez KPD šifre: " & Var_CurrentList_Obj.Var_Count_ARTIKLI_Bez_KPD_Sifre
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Activating a row also selects it, so the highlight follows keyboard and button
            ' navigation.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column starts hidden and read-only, and only the four columns below are shown,
            ' in positions 0 to 3. Hidden columns such as ar_id_pk can still be read from the
            ' cells.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 280, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_kpd_sifra", "KPD šifra", "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x00x00_NAZIV", "KPD naziv", "", 420, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_KPD_REDOSLIJED()
        Try
            Dim formSelect As New frm_Pub_LIST_SELECT_SORTBY
            formSelect.SetData(CreateSortByList_KPD)
            formSelect.ShowDialog()
            ' Cancelling the sort dialog keeps the current order.
            If formSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The SortIndex cell is converted implicitly to the index that Apply_GridListSort
                ' switches on.
                Var_CurrentList_Obj.SortBy_Index = formSelect.sel_SortByRow.Cells("SortIndex").Value
                Apply_GridListSort()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' KPD šifra odabranog artikla bira se iz učitanog šifrarnika i odmah sprema u bazu; redak liste
    ''' dobiva šifru i nazive razina šifrarnika, a brojači se preračunavaju.
    ''' </summary>
    Public Sub StartOption_KPD_IZMJENA_SIFRE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Without a loaded code list the user gets an error message, and the KPD dialog never
            ' opens.
            If varPub_KPS_Sifrarnik Is Nothing Then
                Dim msg As New frm_Pub_MESSAGEBOX(DBaseError_Admin_Osnovno_ARTIKLI_NoKPDSifrarnik, Enum_MessageBox.MSG_ERROR)
                msg.ShowDialog()
                Exit Sub
            End If
            ' The article ID is read before the KPD dialog opens. It identifies the article both
            ' in the database update and in the list rows updated below.
            Dim artikal_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_id_pk").Value)

            Dim frm As New frm_Rest_KPD_SIFRARNIK
            frm.SetData(varPub_KPS_Sifrarnik)
            frm.ShowDialog()
            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' Only the ID and the KPD code are set on this item, and these two fields are what the
            ' update call receives.
            Dim artikal As New cls_osn_ARTIKAL_Item
            artikal.id = artikal_ID
            artikal.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_Row.Cells("col_00x00x00_SIFRA").Value)
            ' The database is written before the in-memory rows change. If the update throws, the
            ' Catch shows the error and the list keeps its old code.
            var_DatabaseObject.DBase_Update_ARTIKLI_KPD_Sifra(artikal)

            ' The whole table is scanned rather than the view, so the row is updated even when the
            ' current filter hides it. Deleted rows are skipped because reading a field of a
            ' deleted DataRow throws.
            For Each row As DataRow In Var_CurrentList_Obj.Artikli_KPD_Sifre_DTable.Rows
                If row.RowState <> DataRowState.Deleted AndAlso mod_convert_data_DB_To_APP_Get_INTEGER(row("ar_id_pk")) = artikal_ID Then
                    Var_CurrentList_Obj.Set_KPD_Info(row, artikal.sifra_KPD)
                End If
            Next
            ' The with-code and without-code counts are recalculated before the header is redrawn,
            ' so it shows the new totals.
            Var_CurrentList_Obj.Recalculate_COUNT()
            ' Under the by-KPD-code order the edited row can move in the sorted view, so it is
            ' found again by ID and selected.
            mod_ultra_grid_SelectRow(UltraGrid_Main, "ar_id_pk", artikal_ID)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_KPD_TISAK()
        Try
            Dim formPrint As New frm_Pub_PRINT_SELECT
            formPrint.ShowDialog()
            Me.Refresh()
            Application.DoEvents()
            ' The export file name is built from the trimmed premises and device values plus " KPD
            ' sifrarnik", with an underscore between the two values.
            Dim _FileInfo As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " KPD sifrarnik"
            ' Index 1 prints to the POS printer, 2 to A4, 3 creates a PDF, 4 an Excel file and 5
            ' sends an e-mail. Any other value, for example after the dialog is closed, prints
            ' nothing.
            Select Case formPrint.v_Selected_Index
                Case 1
                    Dim formPOSPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, -1)
                    formPOSPrint.SetPrintObjectAndIndex(Var_CurrentList_Obj, Enum_PrintIndex.PRINT_REST_KPD_SIFRARNIK_ARTIKLI)
                    formPOSPrint.ShowDialog()
                Case 2
                    Dim formA4 As New frm_Pub_PRINT_A4
                    formA4.StartPrint(Var_CurrentList_Obj, Enum_PrintIndex.PRINT_REST_KPD_SIFRARNIK_ARTIKLI)
                    formA4.ShowDialog()
                Case 3
                    mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_REST_KPD_SIFRARNIK_ARTIKLI, _FileInfo, Var_CurrentList_Obj)
                Case 4
                    ' Only the Excel export also receives the grid, in addition to the list
                    ' object.
                    mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_REST_KPD_SIFRARNIK_ARTIKLI, _FileInfo, Var_CurrentList_Obj, UltraGrid_Main)
                Case 5
                    mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_REST_KPD_SIFRARNIK_ARTIKLI, _FileInfo, Var_CurrentList_Obj)
            End Select
        Catch ex As Exception
            ' Unlike the other handlers, this one shows the raw exception message rather than the
            ' database error text.
            Dim msgBox = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961935018" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
