' Drives the article list form's grid: it sets one column layout, runs keyboard search, and
' handles the toolbar options for sorting, filtering, adding, editing, viewing, deleting and
' printing articles. Typed search text is kept in lbl_search. When varConfig_ADVANCED_SEARCH is
' on, that text becomes a RowFilter on the shared Var_CurrentList_Obj.Lista_DView; otherwise it
' only moves the row selection. Var_CurrentList_Obj also carries the sort index, main filter and
' active-state query value that the reload and print helpers read. Each method catches its own
' exceptions and writes them to the error log with a fixed numeric code, and the data-changing
' options also show the message to the user.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Osnovno_ARTIKLI_List
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides every column in band 0, then unhides exactly nine by name and gives each a fixed
    ''' width. If any of the nine names is missing from the band, Columns(name) throws, and the
    ''' Catch only logs it, so the remaining columns after that point stay hidden or keep their old
    ''' width.
    ''' </summary>
    Sub UltraGrid_Main_SETVIEW_5()
        Try
            Dim iCol As Integer
            ' Hiding everything first means that only the columns listed below are visible
            ' afterwards, whatever an earlier layout left shown.
            For iCol = 0 To UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(iCol).Hidden = True
            Next

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_description").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_min_kol").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Hidden = False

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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4340216543" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs one search pass over the whole current text, not an increment, so callers pass the
    ''' complete accumulated string each time. In advanced mode it filters rows by substring in name
    ''' or code; otherwise it hands the text and the ar_naziv column to
    ''' mod_ultra_grid_SelectRow_By_StartText and leaves the row set unchanged.
    ''' </summary>
    Sub Grid_START_SEARCH_MAIN(ByVal search_text As String)
        Try
            If varConfig_ADVANCED_SEARCH = True Then
                ' Single quotes are doubled because the RowFilter expression wraps the text in
                ' single quotes. An unescaped quote typed by the user would break the filter
                ' syntax.
                ' The LIKE wildcards and the opening bracket are wrapped in brackets so they match
                ' as plain characters.
                Dim filter_text As String = Replace(Replace(Replace(Replace(search_text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]")
                ' Worked example: typing 50% gives filter_text 50[%], so the filter becomes
                ' ar_naziv LIKE'%50[%]%'OR ar_sifra LIKE'%50[%]%', which matches a literal percent
                ' sign. An empty search text produces the pattern '%%' in both clauses.
                Var_CurrentList_Obj.Lista_DView.RowFilter = "ar_naziv LIKE'%" & filter_text & "%'OR ar_sifra LIKE'%" & filter_text & "%'"
                ' The caption is rebuilt from the list title and the grid's row count, read after
                ' the new RowFilter has been set.
                UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count
                Me.RedisplayGridForeColor()
            Else
                mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "ar_naziv", search_text)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("622231225" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' In advanced mode, lbl_search is the only place the typed text is stored. Each printable key
    ''' is appended to it, and the full string is searched again. Control characters such as
    ''' Backspace are skipped here; KeyUp handles Backspace. In the other mode, each key is passed
    ''' on alone to mod_ultra_grid_SelectRow_ByFirstLetter and nothing accumulates.
    ''' </summary>
    Private Sub UltraGrid_Main_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress

        Try
            'SEACRCH OPTION 
            If varConfig_ADVANCED_SEARCH = True Then
                If (Char.IsControl(e.KeyChar) = False) Then
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_MAIN(lbl_search.Text)
                End If
            Else
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6223334" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Backspace is handled on KeyUp because KeyPress ignores control characters. Only key value 8
    ''' is acted on, and only in advanced mode.
    ''' </summary>
    Private Sub UltraGrid_Main_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try

            If varConfig_ADVANCED_SEARCH = True Then
                Dim KeyValue As Integer = e.KeyValue
                Select Case KeyValue
                    Case 8
                        ' The emptiness check prevents Substring(0, -1), which would throw.
                        ' Example: "abc" becomes "ab" and the filter is re-run. Removing the last
                        ' character re-runs the search with an empty string.
                        If lbl_search.Text <> "" Then
                            lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                            Grid_START_SEARCH_MAIN(lbl_search.Text)
                        End If
                End Select
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("622004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the sort dialog filled from CreateSortByList. Only on OK does it store the chosen
    ''' row's SortIndex in Var_CurrentList_Obj and call Apply_GridListSort. Cancelling leaves the
    ''' current order untouched.
    ''' </summary>
    Sub StartOption_LISTA_ARTIKALA_REDOSLJED()
        Try

            Dim load_form As New frm_Pub_LIST_SELECT_SORTBY
            load_form.SetData(CreateSortByList)
            load_form.ShowDialog()

            If load_form.DialogResult = Windows.Forms.DialogResult.OK Then
                Var_CurrentList_Obj.SortBy_Index = load_form.sel_SortByRow.Cells("SortIndex").Value
                Apply_GridListSort()
            End If

        Catch ex As Exception
            ' The raw exception text goes through mod_public_Get_DBase_ErrorMessage for the user,
            ' while the full exception is what gets logged.
            Dim err_Message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim vform As New frm_Pub_MESSAGEBOX(err_Message, Enum_MessageBox.MSG_ERROR)
            vform.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4340210026" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Finds an article by barcode or code through a modal dialog and selects the matching grid
    ''' row.
    ''' </summary>
    Sub StartOption_SEARCH_BY_BARCODE()
        Try
            ' In advanced mode, the typed filter and its label are both cleared first, so the
            ' lookup runs over the full list rather than the rows left by the last search.
            If varConfig_ADVANCED_SEARCH = True Then
                lbl_search.Text = ""
                Var_CurrentList_Obj.Lista_DView.RowFilter = ""
            End If

            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count
            ' Repainting and pumping messages before the modal dialog opens lets the grid show the
            ' cleared filter and the new caption.
            Me.Refresh()
            Application.DoEvents()

            Dim load_form As New frm_Osnovno_ARTIKLI_BARCODE_Search
            load_form.ShowDialog()

            If load_form.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim SearchBarCode As String = load_form.CurrentBarCode
                Dim SearchSifra As String = load_form.CurrentSifra

                ' If the dialog returns both values empty, the method exits early and skips the
                ' RedisplayGridForeColor call at the end.
                If (SearchBarCode & SearchSifra) = "" Then
                    Exit Sub
                End If

                Dim searchResult As Boolean = False
                ' Barcode is tried first and code second. Example: barcode "" and code "15" skips
                ' the barcode lookup and searches ar_sifra for "15". If a non-empty barcode is not
                ' found, the ar_sifra lookup still runs, even when SearchSifra is empty. The error
                ' message appears only when both lookups return False.
                If SearchBarCode <> "" Then
                    searchResult = mod_ultra_grid_SelectRow_WithResult(Me.UltraGrid_Main, "ar_barcode", SearchBarCode)
                End If

                If searchResult = False Then
                    searchResult = mod_ultra_grid_SelectRow_WithResult(Me.UltraGrid_Main, "ar_sifra", SearchSifra)
                End If

                If searchResult = False Then
                    Dim LoadFormExists As New frm_Pub_MESSAGEBOX_TIMER(str_frmARTIKLIlist_ArticleWithBarCodeDontExists, Enum_MessageBox.MSG_ERROR)
                    LoadFormExists.ShowDialog()
                End If

            End If

            Me.RedisplayGridForeColor()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5533821884" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Steps the form's enum_RacuniListView through VIEW_1 to VIEW_5 and wraps from VIEW_5 back to
    ''' VIEW_1. Any unexpected value restarts at VIEW_1. Apply_Prikaz then applies whichever view is
    ''' now current.
    ''' </summary>
    Sub StartOption_PRIKAZ()
        Try

            Select Case enum_RacuniListView
                Case Enum_Racuni_View_Index.VIEW_1
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_2
                Case Enum_Racuni_View_Index.VIEW_2
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_3
                Case Enum_Racuni_View_Index.VIEW_3
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_4
                Case Enum_Racuni_View_Index.VIEW_4
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_5
                Case Enum_Racuni_View_Index.VIEW_5
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
                Case Else
                    enum_RacuniListView = Enum_Racuni_View_Index.VIEW_1
            End Select

            Apply_Prikaz()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43402132127" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the main list filter and reloads from the database only when the
    ''' active-state query value actually changes.
    ''' </summary>
    Sub StartOption_FILTER()

        Try

            ' The filter table is built once and kept on the form, so later openings of the dialog
            ' reuse the same table.
            If Me.FILTER_OPTIONS_dtable Is Nothing Then
                Me.FILTER_OPTIONS_dtable = CreateFilter_DTable()
            End If

            Dim load_form As New frm_Pub_LIST_SELECT_SMALL
            load_form.enum_CurFormSelectListSmall = Enum_SelectListSmall.LISTA_ARTIKALA_FILTER
            load_form.SetData(Me.FILTER_OPTIONS_dtable)
            load_form.ShowDialog()

            Me.Refresh()
            Application.DoEvents()

            If load_form.DialogResult = Windows.Forms.DialogResult.OK Then

                ' Both cell values are read as strings. CInt turns FilterIndex into the stored
                ' index; a non-numeric value would throw, and the Catch would log it. Index and
                ' description are saved even when no reload follows.
                Dim sel_FilterIndex As String = load_form.sel_SortByRow.Cells("FilterIndex").Value
                Dim sel_FilterDescription As String = load_form.sel_SortByRow.Cells("FilterName").Value

                Var_CurrentList_Obj.Filter_Main_Index = CInt(sel_FilterIndex)
                Var_CurrentList_Obj.Filter_Main_Description = sel_FilterDescription

                ' "1" maps to query value 1, "2" to 2, and every other index to -1. Example:
                ' choosing "3" while Query_ar_is_active is 1 sets it to -1 and reloads. Choosing
                ' "3" again later does nothing, because the value is already -1.
                Select Case sel_FilterIndex

                    Case "1"
                        If Var_CurrentList_Obj.Query_ar_is_active <> 1 Then
                            Var_CurrentList_Obj.Query_ar_is_active = 1
                            Reload_All_Data_From_Database(-1, -1)
                        End If

                    Case "2"
                        If Var_CurrentList_Obj.Query_ar_is_active <> 2 Then
                            Var_CurrentList_Obj.Query_ar_is_active = 2
                            Reload_All_Data_From_Database(-1, -1)
                        End If

                    Case Else
                        If Var_CurrentList_Obj.Query_ar_is_active <> -1 Then
                            Var_CurrentList_Obj.Query_ar_is_active = -1
                            Reload_All_Data_From_Database(-1, -1)
                        End If

                End Select

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44850076705" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the article item form in new mode, prefilled with the next free code and empty
    ''' touch-group and barcode tables, and reloads the list after a successful save.
    ''' </summary>
    Sub StartOption_LISTA_ARTIKALA_UPIS_ARTIKLA()
        Try

            ' CurrentRowIndex stays -1 when no row is active. It is passed to the reload along
            ' with the new article's id.
            Dim CurrentRowIndex As Integer = -1
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                CurrentRowIndex = UltraGrid_Main.ActiveRow.Index
            End If

            Dim CurrentShChild As Integer = -1
            Dim current_Free_code As Long = GetNextFreeArticlesCode_OverTopMost()

            Dim load_form As New frm_Osnovno_ARTIKLI_Item

            load_form.DisplayCurrentData(Nothing, Enum_DialogMode.VIEW_NEW)
            load_form.var_PNG_path = Me.var_PNG_path
            load_form.var_JPG_path = Me.var_JPG_path

            ' A returned code of -1 means none was found, so txt_sifra keeps whatever the item
            ' form set.
            If current_Free_code <> -1 Then
                load_form.txt_sifra.Text = CStr(current_Free_code)
            End If

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim tmptable As DataTable = mod_datatables_empty_Get_TOUCH_SCREEN_GRUPE()
                load_form.Set_TouchScreenGrupe(tmptable)
            End If

            Dim current_bar_tables As DataTable = mod_datatables_empty_Get_BAR_KODOVI_LISTA()
            load_form.Set_BarKodovi_Lista(current_bar_tables)

            load_form.ShowDialog()

            If load_form.DialogResult = Windows.Forms.DialogResult.OK Then
                ' On OK, the saved article's id is read back from the item form, and the grid is
                ' reloaded with that id and the previous row index.
                Dim curRow As cls_osn_ARTIKAL_Item = load_form.varCurrentArticle
                CurrentShChild = curRow.id
                Reload_All_Data_From_Database(CurrentShChild, CurrentRowIndex)
            End If

            ' The image paths are copied back whether or not the dialog returned OK, so values
            ' changed inside the item form carry over to the next add or edit.
            Me.var_PNG_path = load_form.var_PNG_path
            Me.var_JPG_path = load_form.var_JPG_path

        Catch ex As Exception
            Dim err_Message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim vform As New frm_Pub_MESSAGEBOX(err_Message, Enum_MessageBox.MSG_ERROR)
            vform.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4340210028" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected article in edit mode, loading its touch groups (touch program type only)
    ''' and its barcode list from the database by the article id.
    ''' </summary>
    Sub StartOption_LISTA_ARTIKALA_IZMJENA_PODATAKA()
        Try

            ' GetSelectedArticle returning Nothing ends the method before any use of ActiveRow.
            Dim curRow As cls_osn_ARTIKAL_Item = GetSelectedArticle()
            If curRow Is Nothing Then
                Exit Sub
            End If

            Dim Current_UltraRow As UltraGridRow = UltraGrid_Main.ActiveRow
            Dim CurrentRowIndex As Integer = UltraGrid_Main.ActiveRow.Index

            ' The reload key comes from the ar_id_pk cell of the active row, converted through
            ' mod_convert_data_DB_To_APP_Get_INTEGER. Both it and the row index are captured
            ' before the dialog opens.
            Dim CurrentShChild As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_id_pk").Value)
            Dim load_form As New frm_Osnovno_ARTIKLI_Item
            load_form.DisplayCurrentData(curRow, Enum_DialogMode.VIEW_EDIT)
            load_form.var_PNG_path = Me.var_PNG_path
            load_form.var_JPG_path = Me.var_JPG_path

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim DBaseTouchScreenObj As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(False)
                Dim tmptable As DataTable = DBaseTouchScreenObj.Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(curRow.id)
                load_form.Set_TouchScreenGrupe(tmptable)
            End If

            Dim tmptable_bar As DataTable = var_DatabaseObject.DBase_Get_ARTIKLI_BAR_KODOVI_LISTA(curRow.id, "")
            load_form.Set_BarKodovi_Lista(tmptable_bar)

            load_form.ShowDialog()

            If load_form.DialogResult = Windows.Forms.DialogResult.OK Then
                Reload_All_Data_From_Database(CurrentShChild, CurrentRowIndex)
            End If

            Me.var_PNG_path = load_form.var_PNG_path
            Me.var_JPG_path = load_form.var_JPG_path

        Catch ex As Exception
            Dim err_Message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim vform As New frm_Pub_MESSAGEBOX(err_Message, Enum_MessageBox.MSG_ERROR)
            vform.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4340210029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the same data as the edit option but opens the form read-only. It does not reload the
    ''' grid or copy the image paths back afterwards.
    ''' </summary>
    Sub StartOption_LISTA_ARTIKALA_PREGLED_PODATAKA()
        Try

            Dim curRow As cls_osn_ARTIKAL_Item = GetSelectedArticle()
            If curRow Is Nothing Then
                Exit Sub
            End If

            Dim load_form As New frm_Osnovno_ARTIKLI_Item
            load_form.DisplayCurrentData(curRow, Enum_DialogMode.VIEW_READONLY)

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim DBaseTouchScreenObj As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(False)
                Dim tmptable As DataTable = DBaseTouchScreenObj.Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(curRow.id)
                load_form.Set_TouchScreenGrupe(tmptable)
            End If

            Dim tmptable_bar As DataTable = var_DatabaseObject.DBase_Get_ARTIKLI_BAR_KODOVI_LISTA(curRow.id, "")
            load_form.Set_BarKodovi_Lista(tmptable_bar)

            load_form.ShowDialog()

        Catch ex As Exception
            Dim err_Message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim vform As New frm_Pub_MESSAGEBOX(err_Message, Enum_MessageBox.MSG_ERROR)
            vform.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4340210030" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the active article after dependency checks; nothing happens when no row is active.
    ''' </summary>
    Sub StartOption_LISTA_ARTIKALA_BRISI()
        Try
            Dim Current_UltraRow As UltraGridRow
            Dim CurrentRowIndex As Integer = -1

            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Current_UltraRow = UltraGrid_Main.ActiveRow
                CurrentRowIndex = UltraGrid_Main.ActiveRow.Index

                Dim DeleteObjID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Current_UltraRow.Cells("ar_id_pk").Value)
                Dim DeleteElementName As String = mod_convert_data_DB_To_APP_Get_TEXT(Current_UltraRow.Cells("ar_naziv").Value)

                Dim CountSelectedRow As Integer = UltraGrid_Main.ActiveRow.Index
                ' The delete-info DataSet drives three outcomes. Rows in table 0 show
                ' frm_Osn_DELETE_Error, and nothing is deleted. Otherwise, rows in table 1 show
                ' frm_Osn_DELETE_Ask with the details, and an empty table 1 shows a plain yes/no
                ' question. Any result other than OK exits without deleting.
                Dim DbaseDeleteInfoDs As DataSet = var_DatabaseObject.DBase_DeleteInfo_ARTIKLI(DeleteObjID)

                If DbaseDeleteInfoDs.Tables(0).Rows.Count <> 0 Then
                    Dim load_form As New frm_Osn_DELETE_Error
                    load_form.DisplayData(DeleteElementName, Enum_Form_Data_DeleteError.ARTIKLI, DbaseDeleteInfoDs)
                    load_form.ShowDialog()
                Else

                    If DbaseDeleteInfoDs.Tables(1).Rows.Count <> 0 Then
                        Dim load_form_delete As New frm_Osn_DELETE_Ask
                        load_form_delete.DisplayData(DeleteElementName, Enum_Form_Data_DeleteAsk.ARTIKLI, DbaseDeleteInfoDs)
                        load_form_delete.ShowDialog()
                        If load_form_delete.DialogResult <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    Else
                        Dim LoadForm_question As New frm_Pub_MESSAGEBOX(str_frmARTIKLIlist_AskDelete, Enum_MessageBox.MSG_QUESTION)
                        LoadForm_question.ShowDialog()
                        If LoadForm_question.DialogResult <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If


                    ' The barcode rows for the id are deleted before the article row itself. The
                    ' grid is then reloaded with no id and the old row index, and an activity
                    ' entry is written with the deleted article's name.
                    var_DatabaseObject.DBase_Delete_ARTIKLI_BAR_KODOVI_LISTA(DeleteObjID)
                    var_DatabaseObject.DBase_Delete_ARTIKLI(DeleteObjID)
                    Reload_All_Data_From_Database(-1, CurrentRowIndex)

                    mod_activity_INSERT_ACTIVITY(str_ActLog_BRISANJE_ARTIKLA, DeleteElementName)

                End If

            End If

        Catch ex As Exception
            Dim err_Message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim vform As New frm_Pub_MESSAGEBOX(err_Message, Enum_MessageBox.MSG_ERROR)
            vform.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4340210031" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the print dialog's v_Selected_Index: 1 POS print, 2 A4 print, 3 PDF, 4 Excel,
    ''' 5 e-mail. Any other value, such as when the dialog is closed without a choice, does nothing.
    ''' </summary>
    Sub StartOption_PRINT()
        Try
            Dim LOAD_form As New frm_Pub_PRINT_SELECT
            LOAD_form.ShowDialog()

            ' The list form is repainted after the dialog closes and before the chosen output
            ' starts.
            Me.Refresh()
            Application.DoEvents()

            Select Case LOAD_form.v_Selected_Index

                Case 1
                    Me.StartOption_PRINT_POS()
                Case 2
                    Me.StartOption_PRINT_A4()
                Case 3
                    Me.StartOption_CREATE_PDF()
                Case 4
                    Me.StartOption_CREATE_EXCEL()
                Case 5
                    Me.StartOption_EMAIL_SEND()

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4340214533" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the whole current list object to the POS print form together with the article-list
    ''' print index, using the configured POS printer.
    ''' </summary>
    Sub StartOption_PRINT_POS()
        Try
            Dim LoadFormPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, -1)
            LoadFormPrint.SetPrintObjectAndIndex(Me.Var_CurrentList_Obj, Enum_PrintIndex.PRINT_OSNOVNO_LISTA_ARTIKALA)
            LoadFormPrint.ShowDialog()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("400560000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same list object and print index as the POS path, but sent through the A4 print form's
    ''' StartPrint before it is shown.
    ''' </summary>
    Sub StartOption_PRINT_A4()
        Try

            Dim LoadFormPrint As New frm_Pub_PRINT_A4
            LoadFormPrint.StartPrint(Me.Var_CurrentList_Obj, Enum_PrintIndex.PRINT_OSNOVNO_LISTA_ARTIKALA)
            LoadFormPrint.ShowDialog()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("400560001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_CREATE_PDF()

        Try

            ' The file name joins the trimmed premises and device values from
            ' varConfig_FISKALIZACIJA with "_", then a space and the report title. Example: "P1"
            ' and "U2" give "P1_U2 " followed by the title.
            Dim file_name As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_ARTIKALA
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_ARTIKALA, file_name, Me.Var_CurrentList_Obj)

        Catch ex As Exception
            ' This path shows ex.Message directly instead of passing it through
            ' mod_public_Get_DBase_ErrorMessage.
            Dim LoadForm_question As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            LoadForm_question.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("400560002" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
