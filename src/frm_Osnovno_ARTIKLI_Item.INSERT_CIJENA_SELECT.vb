' Lets the article details form edit its numeric fields by touch and fill its lookup fields from
' picker dialogs. Each numeric method parses the current text box, passes that number to the
' shared keyboard dialog memFrm_Touch_Keyboard_NUMBER, writes back the confirmed value with two
' decimals, and puts the focus back on the box. Some of them then recalculate the linked price.
' Each selection method opens a list dialog, loading its lookup table into a form field the first
' time it is needed. It then copies the chosen row's cells into display text boxes and into labels
' that hold IDs or codes. The barcode and touch screen group methods instead change the form's
' DataViews, and every method logs its own errors with a numeric code.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form


#Region "Insert Data"
    ''' <summary>
    ''' Edits the VPC price. A confirmed value of zero or less clears the box, and any other value
    ''' is shown with thousands grouping and two decimals. MPC is then recalculated from VPC, even
    ''' when the dialog was cancelled, so the derived price always matches whatever is in the box.
    ''' </summary>
    Public Sub StartOptions_INSERT_CIJENA_VPC()
        ' insert cijena ARTIKLA
        Try

            Dim Value_Incomming As Double
            Try
                ' CType uses the current culture, so text written earlier with the "####,##0.00"
                ' pattern parses back. Empty or non-numeric text throws, and -1 is then passed as
                ' the keyboard's starting value.
                Value_Incomming = CType(txt_price_vpc.Text, Double)
            Catch ex As Exception
                Value_Incomming = -1
            End Try

            memFrm_Touch_Keyboard_NUMBER.SetData(Value_Incomming, str_frmArticlesDetails_Keyboard_CIJENA_VPC, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()

            ' The result is read from the shared keyboard instance. A cancelled dialog leaves the
            ' text box unchanged.
            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Value_Dialog_Result As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                ' Example: 0 or -1 gives an empty box, and 1234.5 gives "1,234.50" in a culture
                ' that groups with commas and uses a dot for decimals.
                If Value_Dialog_Result <= 0 Then
                    txt_price_vpc.Text = ""
                Else
                    txt_price_vpc.Text = Value_Dialog_Result.ToString("####,##0.00")
                End If
            End If

            txt_price_vpc.Select()
            txt_price_vpc.Focus()

            ' Runs whether or not the dialog was confirmed, and only after the text box holds its
            ' final value.
            Calculate_And_Display_MPC_IZ_VPC()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434031" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the margin. Unlike the price fields, only a result of exactly -1 clears the box. Zero
    ''' and other negative values are kept, so 0 shows as "0.00" and -5 as "-5.00". Nothing is
    ''' recalculated afterwards.
    ''' </summary>
    Public Sub StartOptions_INSERT_MARZA()
        Try

            Dim Value_Incomming As Double

            Try
                Value_Incomming = CType(txt_marza.Text, Double)
            Catch ex As Exception
                Value_Incomming = -1
            End Try

            memFrm_Touch_Keyboard_NUMBER.SetData(Value_Incomming, str_frmArticlesDetails_Keyboard_INSERT_MARZA, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()

            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Value_Dialog_Result As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                ' Exact comparison against the -1 value; a result such as -1.5 is formatted and
                ' shown.
                If Value_Dialog_Result = -1 Then
                    txt_marza.Text = ""
                Else
                    txt_marza.Text = Value_Dialog_Result.ToString("####,##0.00")
                End If
            End If

            txt_marza.Select()
            txt_marza.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434031" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Edits the first MPC price with the same clear-if-not-positive rule as VPC, then works the
    ''' other way and derives VPC from MPC.
    ''' </summary>
    Public Sub StartOptions_INSERT_CIJENA_MPC_1()
        ' insert cijena ARTIKLA
        Try

            Dim Value_Incomming As Double
            Try
                Value_Incomming = CType(txt_price_mpc.Text, Double)
            Catch ex As Exception
                Value_Incomming = -1
            End Try


            memFrm_Touch_Keyboard_NUMBER.SetData(Value_Incomming, str_frmArticlesDetails_Keyboard_PRICE_MPC_1, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()

            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Value_Dialog_Result As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                If Value_Dialog_Result <= 0 Then
                    txt_price_mpc.Text = ""
                Else
                    txt_price_mpc.Text = Value_Dialog_Result.ToString("####,##0.00")
                End If
            End If


            txt_price_mpc.Select()
            txt_price_mpc.Focus()

            ' Reverse of the VPC method's call, so MPC 1 and VPC stay linked whichever of them the
            ' user edits.
            Calculate_And_Display_VPC_IZ_MPC()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434031" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Edits the second MPC price. It uses the same rules as MPC 1 but triggers no recalculation,
    ''' so no other field depends on it here.
    ''' </summary>
    Public Sub StartOptions_INSERT_CIJENA_MPC_2()
        ' insert cijena ARTIKLA
        Try

            Dim Value_Incomming As Double
            Try
                Value_Incomming = CType(txt_price_2_mpc.Text, Double)
            Catch ex As Exception
                Value_Incomming = -1
            End Try

            memFrm_Touch_Keyboard_NUMBER.SetData(Value_Incomming, str_frmArticlesDetails_Keyboard_PRICE_MPC_2, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()

            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Value_Dialog_Result As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                If Value_Dialog_Result <= 0 Then
                    txt_price_2_mpc.Text = ""
                Else
                    txt_price_2_mpc.Text = Value_Dialog_Result.ToString("####,##0.00")
                End If
            End If

            txt_price_2_mpc.Select()
            txt_price_2_mpc.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434031" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the third MPC price in the same way as MPC 2, again with no recalculation.
    ''' </summary>
    Public Sub StartOptions_INSERT_CIJENA_MPC_3()
        ' insert cijena ARTIKLA
        Try

            Dim Value_Incomming As Double
            Try
                Value_Incomming = CType(txt_price_3_mpc.Text, Double)
            Catch ex As Exception
                Value_Incomming = -1
            End Try


            memFrm_Touch_Keyboard_NUMBER.SetData(Value_Incomming, str_frmArticlesDetails_Keyboard_PRICE_MPC_3, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()

            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Value_Dialog_Result As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                If Value_Dialog_Result <= 0 Then
                    txt_price_3_mpc.Text = ""
                Else
                    txt_price_3_mpc.Text = Value_Dialog_Result.ToString("####,##0.00")
                End If

            End If

            txt_price_3_mpc.Select()
            txt_price_3_mpc.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434031" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the minimum warehouse quantity. It is also shown with two decimals, and zero or less
    ''' clears it.
    ''' </summary>
    Public Sub StartOptions_INSERT_MIN_KOL_SKLADISTE()
        'art_insert_min_kol_skladiste
        Try

            Dim Value_Incomming As Double
            Try
                Value_Incomming = CType(txt_min_kol_skladiste.Text, Double)
            Catch ex As Exception
                Value_Incomming = -1
            End Try


            memFrm_Touch_Keyboard_NUMBER.SetData(Value_Incomming, str_frmArticlesDetails_Keyboard_MIN_KOL_SKLADISTE, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()

            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Value_Dialog_Result As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                If Value_Dialog_Result <= 0 Then
                    txt_min_kol_skladiste.Text = ""
                Else
                    txt_min_kol_skladiste.Text = Value_Dialog_Result.ToString("####,##0.00")
                End If
            End If

            txt_min_kol_skladiste.Select()
            txt_min_kol_skladiste.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6675666631" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the kalo value. It clears on zero or less and is capped at 99, so 150 is stored as
    ''' "99.00" and 42.5 as "42.50".
    ''' </summary>
    Public Sub StartOptions_INSERT_KALO()
        Try

            Dim Value_Incomming As Double
            Try
                Value_Incomming = CType(txt_kalo.Text, Double)
            Catch ex As Exception
                Value_Incomming = -1
            End Try

            memFrm_Touch_Keyboard_NUMBER.SetData(Value_Incomming, str_frmArticlesDetails_Keyboard_KALO, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()

            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Value_Dialog_Result As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                If Value_Dialog_Result <= 0 Then
                    txt_kalo.Text = ""
                ElseIf Value_Dialog_Result > 99 Then
                    ' The integer literal is formatted with the same pattern, giving "99.00" in a
                    ' dot-decimal culture.
                    txt_kalo.Text = 99.ToString("####,##0.00")
                Else
                    txt_kalo.Text = Value_Dialog_Result.ToString("####,##0.00")
                End If
            End If

            txt_kalo.Select()
            txt_kalo.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6675666631" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the return fee. As with the margin, only exactly -1 clears the box, so 0 is stored as
    ''' "0.00". VPC is then re-derived from MPC, which makes the fee part of the price calculation.
    ''' </summary>
    Public Sub StartOptions_INSERT_POVRATNA_NAKNADA()
        Try

            Dim Value_Incomming As Double
            Try
                Value_Incomming = CType(txt_povratna_naknada.Text, Double)
            Catch ex As Exception
                Value_Incomming = -1
            End Try

            memFrm_Touch_Keyboard_NUMBER.SetData(Value_Incomming, str_frmArticlesDetails_Keyboard_POVRATNA_NAKNADA, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()

            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Value_Dialog_Result As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                If Value_Dialog_Result = -1 Then
                    txt_povratna_naknada.Text = ""
                Else
                    txt_povratna_naknada.Text = Value_Dialog_Result.ToString("####,##0.00")
                End If
            End If

            txt_povratna_naknada.Select()
            txt_povratna_naknada.Focus()

            ' Runs even on cancel, in the same way as after the MPC 1 edit.
            Calculate_And_Display_VPC_IZ_MPC()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434031" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "SELEKTOVANJE ..."

    ''' <summary>
    ''' Picks a colour index. The number goes into lbl_index_color_nr, the name is shown in both the
    ''' text box and a label, and the swatch label takes the matching colour.
    ''' </summary>
    Public Sub StartOptions_SELECT_INDEX_COLOR()
        Try
            Dim frm As New frm_Pub_SELECT_COLOR
            frm.ShowDialog()

            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim index_color_new As Integer = frm.Sel_Enum_COLOR_INDEX
                ' The Integer is converted to text implicitly; this label holds the numeric index
                ' apart from the display name.
                lbl_index_color_nr.Text = index_color_new
                txt_index_color.Text = mod_color_Get_COLOR_NAME_By_Index(frm.Sel_Enum_COLOR_INDEX)
                lbl_index_color.Text = mod_color_Get_COLOR_NAME_By_Index(frm.Sel_Enum_COLOR_INDEX)
                Dim index_color As Color = mod_color_Get_COLOR_By_Index(frm.Sel_Enum_COLOR_INDEX)
                ' When the lookup returns Color.Empty, the swatch falls back to the form's own
                ' background.
                If index_color.IsEmpty = False Then
                    lbl_index_color_color.BackColor = index_color
                Else
                    lbl_index_color_color.BackColor = Me.BackColor
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6234348956" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Picks a touch button size from ARTICLE_BUTTON_SIZE_dtable, which is not loaded here and must
    ''' already be filled. The size name is shown twice and its SizeIndex is kept in
    ''' lbl_index_size_nr.
    ''' </summary>
    Public Sub StartOptions_SELECT_INDEX_SIZE()
        Try
            Dim frm As New frm_Pub_LIST_SELECT_SMALL
            frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.VELICINA_TOUCH_BOTUNA
            frm.SetData(ARTICLE_BUTTON_SIZE_dtable)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The small list dialog returns its choice through sel_SortByRow. The medium
                ' dialog used for article groups returns it through sel_Row.
                Dim size_index_new As Integer = CType(frm.sel_SortByRow.Cells("SizeIndex").Value, Integer)
                Dim size_name As String = CType(frm.sel_SortByRow.Cells("SizeName").Value, String)
                txt_index_size.Text = size_name
                lbl_index_size.Text = size_name
                lbl_index_size_nr.Text = size_index_new
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("62343465433" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Chooses an article group from a list that is loaded from the database once and then reused.
    ''' The name is shown, and the primary key is kept as text in lbl_articleGroup_ID.
    ''' </summary>
    Public Sub StartOptions_SELECT_GRUPA_ARTIKALA()
        Try

            ' A filled list is reused, so later openings show the cached table.
            If GRUPE_ARTIKALA_list Is Nothing Then
                GRUPE_ARTIKALA_list = New cls_osn_GRUPA_ARTIKALA_List
                GRUPE_ARTIKALA_list.Lista_DTable = var_DatabaseObject.DBase_Get_GRUPA_ARTIKALA()
                ' The dialog is given the table's DefaultView rather than the table itself.
                GRUPE_ARTIKALA_list.Lista_DView = GRUPE_ARTIKALA_list.Lista_DTable.DefaultView
            End If


            Dim frm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            frm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.GRUPE_ARTIKALA

            frm.SetData(GRUPE_ARTIKALA_list.Lista_DView)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim ga_id As String = CType(frm.sel_Row.Cells("ga_id_pk").Value, String)
                Dim ga_name As String = CType(frm.sel_Row.Cells("ga_name").Value, String)
                lbl_articleGroup.Text = ga_name
                txt_articleGroup.Text = ga_name
                lbl_articleGroup_ID.Text = ga_id
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434035" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses an article category. The lookup table is loaded on first use, and the selected ID is
    ''' kept in lbl_kategorija_ID next to the shown name.
    ''' </summary>
    Public Sub StartOptions_SELECT_KATEGORIJA()

        Try

            If KATEGORIJA_dtable Is Nothing Then
                KATEGORIJA_dtable = var_DatabaseObject.DBase_Get_SYS_ARTIKAL_KATEGORIJA()
            End If


            Dim frm As New frm_Pub_LIST_SELECT_SMALL
            frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.KATEGORIJE_ARTIKALA
            frm.SetData(KATEGORIJA_dtable)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim katg_id As String = CType(frm.sel_SortByRow.Cells("syak_id_pk").Value, String)
                Dim katg_name As String = CType(frm.sel_SortByRow.Cells("syak_name").Value, String)
                txt_kategorija.Text = katg_name
                lbl_kategorija.Text = katg_name
                lbl_kategorija_ID.Text = katg_id
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434037" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses a KPD code from varPub_KPS_Sifrarnik, which this method never loads; if that is
    ''' Nothing the user gets an error message instead. Only the code is written to txt_sifra_kpd.
    ''' </summary>
    Public Sub StartOptions_SELECT_SIFRA_KPD()
        'SELEKTIRAJ_KPD_SIFRU
        Try
            If varPub_KPS_Sifrarnik IsNot Nothing Then
                Dim frm As New frm_Rest_KPD_SIFRARNIK
                frm.SetData(varPub_KPS_Sifrarnik)
                frm.ShowDialog()

                If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' Cell values go through mod_convert_data_DB_To_APP_Get_TEXT rather than a
                    ' direct CType.
                    Dim kpd_sifra As String = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_Row.Cells("col_00x00x00_SIFRA").Value)
                    Dim kpd_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_Row.Cells("col_00x00x00_NAZIV").Value)
                    txt_sifra_kpd.Text = kpd_sifra

                    txt_sifra_kpd.Select()
                    txt_sifra_kpd.Focus()
                End If

            Else
                Dim msg As New frm_Pub_MESSAGEBOX(DBaseError_Admin_Osnovno_ARTIKLI_NoKPDSifrarnik, Enum_MessageBox.MSG_ERROR)
                msg.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("62656787" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "BAR CODE"
    ''' <summary>
    ''' Adds a barcode typed on the touch keyboard. A cancelled keyboard returns the
    ''' str_SYS_KEYBOARD_CANCELED marker and an empty entry is ignored; either way nothing is added.
    ''' A code already listed for the current article is rejected with a timed message, and any
    ''' other code becomes a new row in BARCODE_dview.
    ''' </summary>
    Public Sub StartOptions_SELECT_BARCODE()
        Try
            Dim new_barcode As String = mod_Input_INSERT_TEXT("", 30, str_frmArticlesDetails_Keyboard_BAR_CODE)

            If new_barcode <> str_SYS_KEYBOARD_CANCELED Then
                If new_barcode <> "" Then
                    ' provjeri jeli isti postoji za odabrani aritkal
                    Dim barcode_exist_already As Boolean = Is_BARCODE_Exists_ForCurrentArtikal(new_barcode)
                    If barcode_exist_already = False Then
                        ' nema ga, upiši ga
                        Dim newRow As DataRowView

                        ' DataView.AddNew gives a pending row. EndEdit commits it to the
                        ' underlying table, and without that call the row would never be added.
                        newRow = BARCODE_dview.AddNew()
                        newRow.Item("arbk_ar_id_fk") = varCurrentArticle.id
                        newRow.Item("arbk_ar_barcode") = new_barcode
                        newRow.EndEdit()

                        ' The new row is expected to appear at the end of the grid, so selecting
                        ' the last row highlights it.
                        mod_ultra_grid_SelectRow_Last(UltraGrid_BarCode)
                    Else
                        ' obavijesti korisnika da je barkod vec netko koristi
                        Dim msg As New frm_Pub_MESSAGEBOX_TIMER("UNESENI BARKOD JE VEĆ DEFINIRAN ZA ODABRANI ARTIKAL!", Enum_MessageBox.MSG_ERROR)
                        msg.ShowDialog()
                    End If
                End If

            End If
        Catch ex As Exception
            ' Unlike the other methods, this handler also shows the exception message to the user,
            ' and it logs without a numeric code.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString)
            Dim msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msg.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the active barcode row without a confirmation prompt, then selects the same index
    ''' again so the row below it becomes active. Nothing happens when no row is active.
    ''' </summary>
    Public Sub StartOptions_CLEAR_BARCODE()
        Try
            If UltraGrid_BarCode.ActiveRow IsNot Nothing Then
                Dim row As UltraGridRow = UltraGrid_BarCode.ActiveRow
                ' The index is captured before the delete, because the row object cannot be used
                ' afterwards.
                Dim Index As Integer = row.Index
                row.Delete(False)
                mod_ultra_grid_SelectRow(UltraGrid_BarCode, Index)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("456456456" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Chooses a VAT group, loaded on first use. Its name, ID, percentage and type are stored in
    ''' labels, and then VPC is re-derived from MPC.
    ''' </summary>
    Public Sub StartOptions_SELECT_GRUPA_PDV()

        Try
            If GRUPE_PDV_dtable Is Nothing Then
                GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA()
            End If

            Dim frm As New frm_Pub_LIST_SELECT_SMALL
            frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE


            frm.SetData(GRUPE_PDV_dtable)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim gpdv_id As String = CType(frm.sel_SortByRow.Cells("gpdv_id_pk").Value, String)
                Dim gpdv_name As String = CType(frm.sel_SortByRow.Cells("gpdv_name").Value, String)
                Dim gpdv_postotak As Double = CType(frm.sel_SortByRow.Cells("gpdv_postotak").Value, Double)
                Dim gpdv_type As Integer = CType(frm.sel_SortByRow.Cells("gpdv_type").Value, Integer)

                lbl_PDV.Text = gpdv_name
                txt_PDV.Text = gpdv_name
                lbl_PDV_ID.Text = gpdv_id
                ' The Double is converted to text using the current culture.
                lbl_PDV_postotak.Text = gpdv_postotak
                lbl_PDV_type.Text = gpdv_type

                ' Called only after every label has been updated, and only when a group was
                ' confirmed.
                Calculate_And_Display_VPC_IZ_MPC()
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434037" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Chooses a unit of measure from a table loaded on first use. Only the name is stored, and no
    ''' ID is kept.
    ''' </summary>
    Public Sub StartOptions_SELECT_JMJ()

        Try
            If JMJ_dtable Is Nothing Then
                JMJ_dtable = var_DatabaseObject.DBase_Get_SYS_JMJ()
            End If

            Dim frm As New frm_Pub_LIST_SELECT_SMALL
            frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.LISTA_JMJ
            frm.SetData(JMJ_dtable)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim jmj_name As String = CType(frm.sel_SortByRow.Cells("sy_jmj_name").Value, String)
                txt_jmj.Text = jmj_name
                txt_jmj.Select()
                txt_jmj.Focus()
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("643222133" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Replaces the article's set of touch screen groups with the rows ticked in a multi-select
    ''' dialog. The dialog starts with the current groups pre-selected. On confirm the old rows are
    ''' removed, the selected ones are copied in, the display is refreshed and Flag_TSgroup_Changed
    ''' is set.
    ''' </summary>
    Public Sub StartOptions_SELECT_TOUCH_SCREEN_GROUPS()
        '//Touch screen groups
        Try
            If GRUPE_TOUCH_SCREEN_List Is Nothing Then
                GRUPE_TOUCH_SCREEN_List = New cls_osn__LIST

                '***** VRACA SVE SEKCIJE SCREEN ZA ROBNI DIO ***********!
                Dim Grupe_ts As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(False)


                GRUPE_TOUCH_SCREEN_List.Lista_DTable = Grupe_ts.DTable_TOUCHSCREEN_GRUPE
                ' The IsSelected column is added only when the list is first created; adding it a
                ' second time to the cached table would throw because the column name already
                ' exists.
                GRUPE_TOUCH_SCREEN_List.Lista_DTable.Columns.Add("IsSelected", Type.GetType("System.String"))
                GRUPE_TOUCH_SCREEN_List.Lista_DView = GRUPE_TOUCH_SCREEN_List.Lista_DTable.DefaultView
            End If

            Dim frm As New frm_Pub_LIST_SELECT_MULTISELECT(Enum_MultiSelectList.TOUCH_SCREEN_GRUPE)
            frm.SetData(GRUPE_TOUCH_SCREEN_List.Lista_DView)
            ' TScreenGroups_DView is passed in so the dialog can tick the groups the article
            ' already has.
            frm.PreSelect_Rows_TOUCH_SCREEN_GRUPE(TScreenGroups_DView)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim CurrentSelectedGroups As DataTable = frm.sel_DTable
                Dim curRow As DataRow
                ' Insert touch screen groups
                While TScreenGroups_DView.Count <> 0
                    TScreenGroups_DView.Delete(0)
                End While

                For i As Integer = 0 To CurrentSelectedGroups.Rows.Count - 1 Step 1
                    ' New rows are built from the view's underlying table, so they carry its
                    ' schema and show up in the view once added. Only the id and name columns are
                    ' copied.
                    curRow = TScreenGroups_DView.Table.NewRow
                    curRow.Item("gt_id_pk") = CurrentSelectedGroups.Rows(i).Item("gt_id_pk")
                    curRow.Item("gt_name") = CurrentSelectedGroups.Rows(i).Item("gt_name")
                    TScreenGroups_DView.Table.Rows.Add(curRow)
                Next

                RedisplayTouchScreenGroups()

                ' Set on every confirmation, even if the same groups were chosen again.
                Flag_TSgroup_Changed = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434033" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
