' Code for an article list form: it reads the active grid row into an article object, finds the
' next free numeric article code, applies the chosen grid layout, reloads data while keeping sort,
' filter and selection, lays out the button panels when they resize, and routes button clicks to
' the form's StartOption routines. The methods share UltraGrid_Main, Var_CurrentList_Obj,
' enum_RacuniListView and the button spacing var_RazmakIzmedjuBotuna. Each method catches its own
' exceptions: most log them with a distinct numeric tag, and the functions fall back to Nothing or
' 1 so the form stays usable.
Imports BarcodeControl
Imports BarcodeControl.Utility

Partial Public Class frm_Osnovno_ARTIKLI_List
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new article item by passing each cell of the active grid row through the DB-to-app
    ''' conversion helpers, choosing the integer, text, double or boolean helper to match each
    ''' field. It returns Nothing when no row is active or when any lookup or conversion throws, so
    ''' callers must check for Nothing before use.
    ''' </summary>
    Public Function GetSelectedArticle() As cls_osn_ARTIKAL_Item
        Try

            ' "Is Nothing = False" means an active row exists; with no selection the Else branch
            ' returns Nothing.
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                Dim Art_item As New cls_osn_ARTIKAL_Item

                Art_item.id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_id_pk").Value)
                Art_item.sifra = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_sifra").Value)
                Art_item.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_kpd_sifra").Value)
                Art_item.barcode = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_barcode").Value)
                Art_item.naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
                Art_item.jmj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_jmj").Value)
                Art_item.Kategorija_ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_kat_id_fk").Value)
                ' Columns such as syak_name, gpdv_name and ga_name must be present in the grid's
                ' data source beside the ar_ columns; if any key is missing, Cells throws and the
                ' whole result becomes Nothing rather than a partly filled item.
                Art_item.Kategorija_Name = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("syak_name").Value)
                Art_item.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_pdv_fk").Value)
                Art_item.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("gpdv_name").Value)
                Art_item.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("gpdv_postotak").Value)
                Art_item.pdv_type = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("gpdv_type").Value)
                Art_item.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_vpc").Value)
                Art_item.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_1").Value)
                Art_item.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_2").Value)
                Art_item.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_3").Value)
                Art_item.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_min_kol").Value)
                Art_item.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_grupa_fk").Value)
                Art_item.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ga_name").Value)
                Art_item.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value)
                Art_item.opis = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_description").Value)
                Art_item.active = mod_convert_data_DB_To_APP_Get_BOOLEAN(UltraGrid_Main.ActiveRow.Cells("ar_is_active").Value)
                Art_item.index_color = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_color_index").Value)
                Art_item.index_size = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_size_index").Value)
                Art_item.kalo = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_kalo").Value)

                Return Art_item
            Else
                Return Nothing
            End If

        Catch ex As Exception
            ' Unlike the other methods here, this failure is not written to the error log; the
            ' caller only receives Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Vraća sljedeću brojčanu šifru artikla (najveća brojčana šifra + 1)
    ''' </summary>
    Public Function GetNextFreeArticlesCode_OverTopMost() As Long
        ' Loads the full article list from the database and keeps the largest ar_sifra that parses
        ' as a number, ignoring the rest. For example, codes "12", "A7" and "300" give a maximum
        ' of 300, so 301 is returned.
        Try
            Dim i As Integer
            Dim MAX_Found As Long = 0
            Dim Test_Text As String = ""
            Dim Test_Long As Long = 0
            'dohvati popis svih ...
            Dim Article_List As New cls_osn_ARTIKAL_List
            'dohvati podatke
            Article_List = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(Article_List)
            ' With no articles at all, numbering starts at 1.
            If Article_List.Lista_DTable.Rows.Count = 0 Then Return 1
            For i = 0 To Article_List.Lista_DTable.Rows.Count - 1
                Try
                    Test_Text = mod_convert_data_DB_To_APP_Get_TEXT(Article_List.Lista_DTable.Rows(i).Item("ar_sifra"))
                    ' IsNumeric also accepts forms such as decimals; CLng rounds those, so "12.6"
                    ' counts as 13. A numeric text too large for Long makes CLng throw, and the
                    ' inner Catch skips that row instead of ending the scan.
                    If IsNumeric(Test_Text) = True Then
                        Test_Long = CLng(Test_Text)
                        If MAX_Found < Test_Long Then MAX_Found = Test_Long
                    End If
                Catch ex As Exception
                    'ne radi se o brojevima
                End Try
            Next
            ' If no code was numeric, MAX_Found is still 0, so the result is 1, the same as for an
            ' empty list.
            Return MAX_Found + 1

        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210034" & vbNewLine & ex.ToString)
            ' A failure in loading the list also yields 1, after logging.
            Return 1
        End Try
    End Function


    ''' <summary>
    ''' Applies the grid layout stored in enum_RacuniListView by calling one of the five SETVIEW
    ''' routines; any value outside VIEW_1 to VIEW_5 falls back to the first layout.
    ''' </summary>
    Private Sub Apply_Prikaz()
        Try

            Select Case enum_RacuniListView
                Case Enum_Racuni_View_Index.VIEW_1
                    UltraGrid_Main_SETVIEW_1()
                Case Enum_Racuni_View_Index.VIEW_2
                    UltraGrid_Main_SETVIEW_2()
                Case Enum_Racuni_View_Index.VIEW_3
                    UltraGrid_Main_SETVIEW_3()
                Case Enum_Racuni_View_Index.VIEW_4
                    UltraGrid_Main_SETVIEW_4()
                Case Enum_Racuni_View_Index.VIEW_5
                    UltraGrid_Main_SETVIEW_5()
                Case Else
                    UltraGrid_Main_SETVIEW_1()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340787734" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Re-queries the article list, using the current list object as the query argument, and shows
    ''' it again. It then reselects a row by these rules: both arguments -1 selects the first row; a
    ''' real Artikal_ID is looked up in ar_id_pk, falling back to sel_row_idex if that article is
    ''' gone; otherwise sel_row_idex alone is used. For example, (57, 3) selects article 57 if it
    ''' still exists, else the row at index 3.
    ''' </summary>
    Private Sub Reload_All_Data_From_Database(ByVal Artikal_ID As Integer, ByVal sel_row_idex As Integer)
        Try
            'dohvati podatke
            Dim CurrentList As cls_osn_ARTIKAL_List = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(Var_CurrentList_Obj)
            'postavi sort i filter kakav je bio prije
            CurrentList.SortBy_Index = Var_CurrentList_Obj.SortBy_Index
            ' Sort and main filter choices are copied over from the previous list object so the
            ' reload keeps them, while the search text is not carried over.
            CurrentList.SortBy_Description = Var_CurrentList_Obj.SortBy_Description
            CurrentList.Filter_Main_Index = Var_CurrentList_Obj.Filter_Main_Index
            CurrentList.Filter_Main_Description = Var_CurrentList_Obj.Filter_Main_Description
            CurrentList.Filter_Search_Text = ""
            'postavi na ekran 
            SetData(CurrentList)
            'prikaz odabranog preko ID-ja zapisa ili ponovo ako zapis nije nadjen po indexu
            If UltraGrid_Main.Rows.Count = 0 Then Exit Sub
            If Artikal_ID = -1 And sel_row_idex = -1 Then
                'prikaz prvog
                mod_ultra_grid_SelectRow_First(UltraGrid_Main)
            Else
                If Artikal_ID = -1 = False Then
                    If mod_ultra_grid_SelectRow_ByValue(UltraGrid_Main, "ar_id_pk", CStr(Artikal_ID)) = False Then
                        mod_ultra_grid_SelectRow_ByIndex(UltraGrid_Main, sel_row_idex)
                    End If
                Else
                    mod_ultra_grid_SelectRow_ByIndex(UltraGrid_Main, sel_row_idex)
                End If
            End If

            ' Programmatic selection is followed by a direct call to the row-activation handler so
            ' that whatever it refreshes matches the reselected row; it must therefore accept
            ' Nothing for both sender and e.
            UltraGrid_Main_AfterRowActivate(Nothing, Nothing)

        Catch ex As Exception
            mod_log_ErrorFileWrite("4340787735" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stacks five buttons vertically, so the panel's Height is used even though the variables are
    ''' named for width. Each button gets an equal share after the four gaps. For example, Height
    ''' 503 with spacing 5 gives CInt(483 / 5) = 97, tops at 0, 102, 204, 306 and 408.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim NrOfButtons As Integer = 5
            Dim PanelWidth As Integer = Panel_Buttons_UpDown.Height
            Dim ButtonWidth As Integer = CInt((PanelWidth - (NrOfButtons - 1) * var_RazmakIzmedjuBotuna) / NrOfButtons)

            UltraButton_page_up.Height = ButtonWidth
            UltraButton_up.Height = ButtonWidth
            UltraButton_down.Height = ButtonWidth
            UltraButton_page_down.Height = ButtonWidth
            UltraButton_Keyboard.Height = ButtonWidth

            UltraButton_page_up.Location = New System.Drawing.Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New System.Drawing.Point(UltraButton_up.Location.X, ButtonWidth + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New System.Drawing.Point(UltraButton_down.Location.X, 2 * ButtonWidth + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New System.Drawing.Point(UltraButton_page_down.Location.X, 3 * ButtonWidth + 3 * var_RazmakIzmedjuBotuna)
            UltraButton_Keyboard.Location = New System.Drawing.Point(UltraButton_Keyboard.Location.X, 4 * ButtonWidth + 4 * var_RazmakIzmedjuBotuna)

            ' The last button is sized to reach the panel's bottom exactly, absorbing rounding; in
            ' the 503 example it gets 503 - 408 = 95 instead of 97.
            UltraButton_Keyboard.Height = PanelWidth - UltraButton_Keyboard.Location.Y 'popuni do dna preostalo
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out ten buttons in one row with equal widths and var_RazmakIzmedjuBotuna between them,
    ''' keeping each button's Y. For example, width 1000 with spacing 4 gives CInt(964 / 10) = 96,
    ''' and Cancel starts at X = 9*96 + 36 = 900.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim NrOfButtons As Integer = 10
            Dim PanelWidth As Integer = Panel_Bottom_Buttons.Width
            Dim PanelHeight As Integer = Panel_Bottom_Buttons.Height
            Dim ButtonWidth As Integer = CInt((PanelWidth - (NrOfButtons - 1) * var_RazmakIzmedjuBotuna) / NrOfButtons)

            UltraButton_Redoslijed.Width = ButtonWidth
            UltraButton_Prikaz.Width = ButtonWidth
            UltraButton_Filter.Width = ButtonWidth
            UltraButton_Upis.Width = ButtonWidth
            UltraButton_Izmjena.Width = ButtonWidth
            UltraButton_Brisi.Width = ButtonWidth
            UltraButton_PregledPodataka.Width = ButtonWidth
            UltraButton_SearchBarCode.Width = ButtonWidth
            UltraButton_Tisak.Width = ButtonWidth
            UltraButton_Cancel.Width = ButtonWidth

            UltraButton_Redoslijed.Location = New System.Drawing.Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_Prikaz.Location = New System.Drawing.Point(ButtonWidth + var_RazmakIzmedjuBotuna, UltraButton_Prikaz.Location.Y)
            UltraButton_Filter.Location = New System.Drawing.Point(2 * ButtonWidth + 2 * var_RazmakIzmedjuBotuna, UltraButton_Filter.Location.Y)
            UltraButton_Upis.Location = New System.Drawing.Point(3 * ButtonWidth + 3 * var_RazmakIzmedjuBotuna, UltraButton_Upis.Location.Y)
            UltraButton_Izmjena.Location = New System.Drawing.Point(4 * ButtonWidth + 4 * var_RazmakIzmedjuBotuna, UltraButton_Izmjena.Location.Y)
            UltraButton_Brisi.Location = New System.Drawing.Point(5 * ButtonWidth + 5 * var_RazmakIzmedjuBotuna, UltraButton_Brisi.Location.Y)
            UltraButton_PregledPodataka.Location = New System.Drawing.Point(6 * ButtonWidth + 6 * var_RazmakIzmedjuBotuna, UltraButton_PregledPodataka.Location.Y)
            UltraButton_SearchBarCode.Location = New System.Drawing.Point(7 * ButtonWidth + 7 * var_RazmakIzmedjuBotuna, UltraButton_SearchBarCode.Location.Y)
            UltraButton_Tisak.Location = New System.Drawing.Point(8 * ButtonWidth + 8 * var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New System.Drawing.Point(9 * ButtonWidth + 9 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)

            ' Cancel is stretched to the right edge to absorb rounding; in the example it becomes
            ' 1000 - 900 = 100 wide.
            UltraButton_Cancel.Width = PanelWidth - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Pretraga_Resize(sender As Object, e As EventArgs) Handles Panel_Pretraga.Resize
        Try
            ' Centres the label pair on the panel's midpoint with a 4 px gap each side: the static
            ' caption ends 4 px left of centre and the search text starts 4 px right of it.
            Me.lbl_search.Location = New System.Drawing.Point(CInt(4 + Panel_Pretraga.Width / 2), 0)
            Me.lbl_search_static.Location = New System.Drawing.Point(CInt(Panel_Pretraga.Width / 2 - lbl_search_static.Width - 4), 0)
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340243213" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub panel_uppertext_Resize(sender As Object, e As EventArgs) Handles panel_uppertext.Resize
        Try
            ' The sort label is right-aligned to end 100 px left of centre and the filter label
            ' starts 100 px right of centre, leaving a 200 px gap between them.
            Dim sortLocation As Integer = CInt(panel_uppertext.Width / 2 - 100 - lbl_sortBy.Width)
            Dim filtLocation As Integer = CInt(panel_uppertext.Width / 2 + 100)

            lbl_sortBy.Location = New Point(sortLocation, 0)
            lbl_filter.Location = New Point(filtLocation, 0)
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340217813" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four scroll buttons; the grid helper tells them apart by the button's
    ''' Name, so renaming these controls changes what the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles _
        UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' A sender that is not an UltraButton makes CType throw, which is caught and logged.
            Dim Control_Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, Control_Button.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Redoslijed_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            ' Each option button only wraps its StartOption routine so that a failure is logged
            ' with its own tag and the form stays open.
            StartOption_LISTA_ARTIKALA_REDOSLJED()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Filter_Click(sender As Object, e As EventArgs) Handles UltraButton_Filter.Click
        Try
            StartOption_FILTER()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340214315" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Prikaz_Click(sender As Object, e As EventArgs) Handles UltraButton_Prikaz.Click
        Try
            StartOption_PRIKAZ()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340214415" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Upis_Click(sender As Object, e As EventArgs) Handles UltraButton_Upis.Click
        Try
            StartOption_LISTA_ARTIKALA_UPIS_ARTIKLA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Izmjena_Click(sender As Object, e As EventArgs) Handles UltraButton_Izmjena.Click
        Try
            StartOption_LISTA_ARTIKALA_IZMJENA_PODATAKA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Brisi_Click(sender As Object, e As EventArgs) Handles UltraButton_Brisi.Click
        Try
            StartOption_LISTA_ARTIKALA_BRISI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_PRINT()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' The touch keyboard always opens with empty text rather than the current search text.
            memFrm_Touch_Keyboard_FULL.SetData("", 50, str_frmARTIKLIlist_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            ' Only an OK result replaces the shown search text and starts a grid search;
            ' cancelling leaves the previous search label and results as they were.
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                Grid_START_SEARCH_MAIN(lbl_search.Text)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_PregledPodataka_Click(sender As Object, e As EventArgs) Handles UltraButton_PregledPodataka.Click
        Try
            StartOption_LISTA_ARTIKALA_PREGLED_PODATAKA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_SearchBarCode_Click(sender As Object, e As EventArgs) Handles UltraButton_SearchBarCode.Click
        Try
            StartOption_SEARCH_BY_BARCODE()
        Catch ex As Exception
            mod_log_ErrorFileWrite("434289667522" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' When the form is shown with ShowDialog, setting DialogResult closes it and the
            ' caller receives Cancel.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210023" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
