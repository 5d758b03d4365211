' Sets up the article list form and shows the details of the selected article. Display_GUI applies
' the shared skin routines to the form's labels, grid and buttons, then shows either the on-screen
' buttons or the two F-option labels depending on the licensed program type.
' RedisplayCurrentSelectedArticles copies the grid's active row, cell by cell, into the shared
' CurSelArticle item and passes it to DisplayCurrentSelectedArticle, which formats it into the
' detail labels and barcode control. When no row is active, ResetCurrentSelectedArticle blanks
' those same controls instead. Each method catches its own exceptions and logs them under its own
' numeric code; only the redisplay path also shows an error dialog.
Partial Public Class frm_Osnovno_ARTIKLI_List
    Inherits System.Windows.Forms.Form

#Region "Display_GUI"

    Private Sub Display_GUI()
        Try
            ' The whole styling sequence sits in one Try, so an exception from any skin call skips
            ' every later styling step and all the visibility switching below; the failure is only
            ' logged, and the form stays partly styled.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' Each label group goes through its own skin routine: the headline, the sort and
            ' filter captions, static captions, value labels and F-option hints can each get a
            ' different look.
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_SORTBY(lbl_sortBy)
            Call SET_GUI_FORMS_LABEL_SORTBY(lbl_search_static)
            Call SET_GUI_FORMS_LABEL_SORTBY(lbl_filter)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_search)

            Call SET_GUI_FORMS_GROUPBOX(GroupBox_DetaljiArtikla)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat4)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat7)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat10)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat14)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat15)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat16)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat18)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat19)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat21)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat22)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat23)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat26)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat28)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat29)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_sifra)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_jmj)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_name)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_kategorija)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_price_vpc)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_color_index)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_size_index)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_articleGroup)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_PDV)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_barcode)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_opis)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_aktivan)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_price_mpc)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_price_2_mpc)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_price_3_mpc)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_povratna_naknada)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_min_kol)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            Call SET_GUI_FORMS_BARCODE(Barcode_Artikal)

            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Prikaz)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Filter)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Upis)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SearchBarCode)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PregledPodataka)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' In PC mode the grid is docked to fill the form and both button panels are hidden
            ' along with every individual button. The F-option labels are shown in their place.
            ' Every other program type takes the Else branch.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                'samo PC
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                UltraButton_Redoslijed.Visible = False
                UltraButton_Prikaz.Visible = False
                UltraButton_Filter.Visible = False
                UltraButton_Upis.Visible = False
                UltraButton_Izmjena.Visible = False
                UltraButton_Brisi.Visible = False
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
                ' This branch only makes the buttons visible and hides the F-option labels. It
                ' does not touch the grid's Dock or the visibility of the two panels, so those
                ' keep whatever state they already had.
                UltraButton_Redoslijed.Visible = True
                UltraButton_Prikaz.Visible = True
                UltraButton_Filter.Visible = True
                UltraButton_Upis.Visible = True
                UltraButton_Izmjena.Visible = True
                UltraButton_Brisi.Visible = True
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
            ' The numeric prefix identifies this method in the error log. The other methods in
            ' this file each write their own code, ending in 09, 10 and 11.
            Call mod_log_ErrorFileWrite("4340210007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This is the only place here that fills CurSelArticle. Other code reading that shared item
    ''' sees the values of the last row redisplayed, or stale values after a reset, because
    ''' ResetCurrentSelectedArticle clears only the labels and not the item.
    ''' </summary>
    Public Sub RedisplayCurrentSelectedArticles()
        Try
            With UltraGrid_Main
                If Not (.ActiveRow Is Nothing) Then
                    ' Each cell is fetched by column key, so every key used below must exist in
                    ' the grid's bound layout. A missing or renamed column throws, and control
                    ' jumps to the Catch, which shows an error dialog. Fields already assigned
                    ' keep their new values, and the labels are not refreshed.
                    CurSelArticle.id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(.ActiveRow.Cells("ar_id_pk").Value))
                    CurSelArticle.sifra = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("ar_sifra").Value)
                    CurSelArticle.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("ar_kpd_sifra").Value)
                    CurSelArticle.barcode = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("ar_barcode").Value)
                    CurSelArticle.naziv = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("ar_naziv").Value)
                    CurSelArticle.jmj = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("ar_jmj").Value)
                    CurSelArticle.Kategorija_ID = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(.ActiveRow.Cells("ar_kat_id_fk").Value))
                    CurSelArticle.Kategorija_Name = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("syak_name").Value)
                    CurSelArticle.pdv_id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(.ActiveRow.Cells("ar_pdv_fk").Value))
                    CurSelArticle.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("gpdv_name").Value)
                    CurSelArticle.pdv_postotak = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(.ActiveRow.Cells("gpdv_postotak").Value))
                    ' The PDV type is read through the integer converter but stored via CDbl, so
                    ' the field receives a whole-number Double.
                    CurSelArticle.pdv_type = CDbl(mod_convert_data_DB_To_APP_Get_INTEGER(.ActiveRow.Cells("gpdv_type").Value))
                    CurSelArticle.cijena_vpc = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(.ActiveRow.Cells("ar_cijena_vpc").Value))
                    CurSelArticle.cijena_mpc_1 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(.ActiveRow.Cells("ar_cijena_mpc_1").Value))
                    CurSelArticle.cijena_mpc_2 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(.ActiveRow.Cells("ar_cijena_mpc_2").Value))
                    CurSelArticle.cijena_mpc_3 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(.ActiveRow.Cells("ar_cijena_mpc_3").Value))
                    CurSelArticle.min_kol_skladiste = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(.ActiveRow.Cells("ar_min_kol").Value))
                    CurSelArticle.grupa_id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(.ActiveRow.Cells("ar_grupa_fk").Value))
                    CurSelArticle.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("ga_name").Value)
                    CurSelArticle.povratna_naknada = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(.ActiveRow.Cells("ar_povratna_naknada").Value))
                    CurSelArticle.opis = mod_convert_data_DB_To_APP_Get_TEXT(.ActiveRow.Cells("ar_description").Value)
                    CurSelArticle.active = CBool(mod_convert_data_DB_To_APP_Get_BOOLEAN(.ActiveRow.Cells("ar_is_active").Value))
                    CurSelArticle.index_color = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(.ActiveRow.Cells("ar_color_index").Value))
                    CurSelArticle.index_size = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(.ActiveRow.Cells("ar_size_index").Value))
                    CurSelArticle.kalo = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(.ActiveRow.Cells("ar_kalo").Value))

                    ' The item is handed to the display routine only after every field has been
                    ' assigned, so the labels always show one complete row.
                    Call Me.DisplayCurrentSelectedArticle(CurSelArticle)
                Else
                    ' With no active row (for example an empty grid), the labels are cleared
                    ' rather than left showing the previously selected article.
                    Call ResetCurrentSelectedArticle()
                End If
            End With
        Catch ex As Exception
            Dim str_Err As String
            ' The raw exception text is passed through the database-error helper to build the
            ' dialog message, while the full exception is still written to the log afterwards.
            str_Err = mod_public_Get_DBase_ErrorMessage(ex.ToString)

            Dim MsgBox_frm_MESSAGEBOX As New frm_Pub_MESSAGEBOX(str_Err, Enum_MessageBox.MSG_ERROR)
            MsgBox_frm_MESSAGEBOX.ShowDialog()

            Call mod_log_ErrorFileWrite("4340210009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This routine only reads in_obj and writes controls, so it can render any article item, not
    ''' just CurSelArticle. A value of -1 in the price, group, PDV and return-fee fields is treated
    ''' as "no value" and shown as an empty label.
    ''' </summary>
    Public Sub DisplayCurrentSelectedArticle(ByVal in_obj As cls_osn_ARTIKAL_Item)
        Try
            lbl_sifra.Text = in_obj.sifra
            lbl_barcode.Text = in_obj.barcode

            ' A barcode of exactly "-" means the article has none. The placeholder picture is
            ' shown and the barcode control is hidden and emptied. Any other text, including an
            ' empty string, is sent to the barcode control for rendering.
            If (in_obj.barcode <> "-") Then
                picbox_barcode_empty.Visible = False
                Barcode_Artikal.Visible = True
                Barcode_Artikal.BarcodeData = in_obj.barcode
            Else
                picbox_barcode_empty.Visible = True
                Barcode_Artikal.Visible = False
                Barcode_Artikal.BarcodeData = ""
            End If

            lbl_jmj.Text = in_obj.jmj
            lbl_name.Text = in_obj.naziv
            lbl_kategorija.Text = in_obj.Kategorija_Name

            If (in_obj.cijena_vpc = -1) Then
                lbl_price_vpc.Text = ""
            Else
                ' The format pattern groups thousands and always shows two decimals, using the
                ' current culture's separators. For example, 1234.5 displays as 1,234.50 when the
                ' culture uses comma grouping and point decimals, and 0.5 displays as 0.50.
                lbl_price_vpc.Text = CDbl(in_obj.cijena_vpc).ToString("####,##0.00")
            End If

            If (in_obj.cijena_mpc_1 = -1) Then
                lbl_price_mpc.Text = ""
            Else
                lbl_price_mpc.Text = CDbl(in_obj.cijena_mpc_1).ToString("####,##0.00")
            End If

            If (in_obj.cijena_mpc_2 = -1) Then
                lbl_price_2_mpc.Text = ""
            Else
                lbl_price_2_mpc.Text = CDbl(in_obj.cijena_mpc_2).ToString("####,##0.00")
            End If

            If (in_obj.cijena_mpc_3 = -1) Then
                lbl_price_3_mpc.Text = ""
            Else
                lbl_price_3_mpc.Text = CDbl(in_obj.cijena_mpc_3).ToString("####,##0.00")
            End If

            ' For the group and the PDV rate, the -1 check is on the id, not the name. A valid id
            ' shows its name as stored, even when that name is empty.
            If (in_obj.grupa_id = -1) Then
                lbl_articleGroup.Text = ""
            Else
                lbl_articleGroup.Text = in_obj.grupa_naziv
            End If

            If (in_obj.pdv_id = -1) Then
                lbl_PDV.Text = ""
            Else
                lbl_PDV.Text = in_obj.pdv_naziv
            End If

            lbl_opis.Text = in_obj.opis

            ' The active flag switches both the text and the colour. Yes uses the skin's OK colour
            ' and No uses its error colour, so the state is also signalled by colour.
            If (in_obj.active = True) Then
                lbl_artikal_aktivan.Text = str_DA
                lbl_artikal_aktivan.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
            Else
                lbl_artikal_aktivan.Text = str_NE
                lbl_artikal_aktivan.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If

            If (in_obj.povratna_naknada = -1) Then
                lbl_povratna_naknada.Text = ""
            Else
                lbl_povratna_naknada.Text = CDbl(in_obj.povratna_naknada).ToString("####,##0.00")
            End If

            ' Unlike the prices, the minimum quantity has no -1 check, so a value of -1 is shown
            ' as -1.00.
            lbl_min_kol.Text = in_obj.min_kol_skladiste.ToString("####,##0.00")

            ' The stored integer is cast straight to the colour enum and passed to the colour-name
            ' lookup. What an index outside the enum's defined values returns depends on that
            ' lookup.
            lbl_color_index.Text = mod_color_Get_COLOR_NAME_By_Index(CType(in_obj.index_color, mod_COLORS.Enum_COLOR_INDEX))

            ' Only sizes 1, 2 and 3 map to a label text (normal, XL and XXL). Any other value,
            ' including 0 or a negative number, leaves the size label empty.
            Select Case in_obj.index_size
                Case 1
                    lbl_size_index.Text = str_frmArticlesDetails_SizeList_NORMAL
                Case 2
                    lbl_size_index.Text = str_frmArticlesDetails_SizeList_XL
                Case 3
                    lbl_size_index.Text = str_frmArticlesDetails_SizeList_XXL
                Case Else
                    lbl_size_index.Text = ""
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4340210010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This clears the same labels that DisplayCurrentSelectedArticle fills. The active label's
    ''' colour is left as it was, but with its text emptied the colour is not visible.
    ''' </summary>
    Public Sub ResetCurrentSelectedArticle()
        Try
            lbl_sifra.Text = ""
            lbl_jmj.Text = ""
            lbl_name.Text = ""
            lbl_kategorija.Text = ""
            lbl_price_vpc.Text = ""
            lbl_price_mpc.Text = ""

            lbl_price_2_mpc.Text = ""
            lbl_price_3_mpc.Text = ""

            lbl_articleGroup.Text = ""
            lbl_PDV.Text = ""

            lbl_povratna_naknada.Text = ""

            lbl_min_kol.Text = ""

            lbl_barcode.Text = ""

            lbl_opis.Text = ""
            lbl_artikal_aktivan.Text = ""

            lbl_color_index.Text = ""
            lbl_size_index.Text = ""

            ' Unlike the "-" case during display, both the placeholder picture and the barcode
            ' control are hidden here, so the barcode area is completely empty when no article is
            ' selected.
            picbox_barcode_empty.Visible = False
            Barcode_Artikal.Visible = False
            Barcode_Artikal.BarcodeData = ""
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4340210011" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
