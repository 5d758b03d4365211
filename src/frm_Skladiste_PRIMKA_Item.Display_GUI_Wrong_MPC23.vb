' Styles the form's labels, grid and buttons, switches between two layouts, lays out two button
' panels, and builds tables of items whose prices disagree. Display_GUI applies the shared skin
' helpers to each control, then picks either a full-size grid with the two lbl_F_opt labels or the
' button layout, depending on the program type. The two resize handlers split their panel into
' equal rows or columns, and the last button takes any leftover pixels.
' GetArtikli_SaRazlicitimCijenama filters Current_Obj's item view into a price-difference table.
' GetArtikli_With_Wrong_MPC23_DTable loads the article list into ARTIKLIlist on its first call and
' passes each input row to Check_If_Article_Has_Wrong_MPC23, which relies on that list already
' being loaded.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits Form

    Private Sub Display_GUI()
        Try
            ' Each control is styled through a SET_GUI_FORMS_* helper chosen by its role group
            ' (headline, static, static2, main, error, options), so the form follows ObjSkin_FORMS
            ' instead of designer colours.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_7)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_8)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_9)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_10)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_12)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_13)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_17)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_20)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_21)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_22)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_26)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_29)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_23)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_24)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_25)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_27)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_28)


            SET_GUI_FORMS_LABEL_MAIN(lbl_sys_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_dobavljac)
            SET_GUI_FORMS_LABEL_MAIN(lbl_datum)
            SET_GUI_FORMS_LABEL_MAIN(lbl_datumKnjizenja)
            SET_GUI_FORMS_LABEL_MAIN(lbl_datumDospijeca)
            SET_GUI_FORMS_LABEL_MAIN(lbl_napomena)
            SET_GUI_FORMS_LABEL_MAIN(lbl_netto)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv)
            SET_GUI_FORMS_LABEL_MAIN(lbl_ukupno)
            SET_GUI_FORMS_LABEL_MAIN(lbl_storno_sign)
            SET_GUI_FORMS_LABEL_MAIN(lbl_storno_sys_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_storno_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_ZPC_dokument)
            SET_GUI_FORMS_LABEL_MAIN(lbl_status)

            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_MARZA)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_NETTO)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_PDV)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_TOTAL)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Pov_Naknada)
            SET_GUI_FORMS_LABEL_MAIN(lbl_count_zaduzenje_VPC)
            SET_GUI_FORMS_LABEL_MAIN(lbl_count_zaduzenje_PDV)
            SET_GUI_FORMS_LABEL_MAIN(lbl_count_zaduzenje_MPC)

            SET_GUI_FORMS_LABEL_ERROR(lbl_Count_Offset_NETTO)
            SET_GUI_FORMS_LABEL_ERROR(lbl_Count_Offset_PDV)
            SET_GUI_FORMS_LABEL_ERROR(lbl_Count_Offset_TOTAL)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_opt_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_opt_2)




            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Prikaz)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PonistiPrimku)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_KnjizenjePrimke)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_UpisStavke)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IzmjenaStavke)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_BrisanjeStavke)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DetaljiStavke)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IzmjenaZaglavlja)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Totals)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak_Naljepnica)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)


            ' In PC mode the panel and grid fill the form, and both button panels and every listed
            ' button are hidden, so lbl_F_opt_1 and lbl_F_opt_2 are the only visible hints. Any
            ' other program type shows the buttons and hides those two labels. UltraButton_Prikaz
            ' is styled above, but neither branch changes its visibility, so it keeps its designer
            ' setting.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                PanelMain2.Dock = DockStyle.Fill
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                UltraButton_Redoslijed.Visible = False
                UltraButton_PonistiPrimku.Visible = False
                UltraButton_KnjizenjePrimke.Visible = False
                UltraButton_UpisStavke.Visible = False
                UltraButton_IzmjenaStavke.Visible = False
                UltraButton_BrisanjeStavke.Visible = False
                UltraButton_DetaljiStavke.Visible = False
                UltraButton_IzmjenaZaglavlja.Visible = False
                UltraButton_Totals.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Tisak_Naljepnica.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False
                lbl_F_opt_1.Visible = True
                lbl_F_opt_2.Visible = True
            Else
                UltraButton_Redoslijed.Visible = True
                UltraButton_PonistiPrimku.Visible = True
                UltraButton_KnjizenjePrimke.Visible = True
                UltraButton_UpisStavke.Visible = True
                UltraButton_IzmjenaStavke.Visible = True
                UltraButton_BrisanjeStavke.Visible = True
                UltraButton_DetaljiStavke.Visible = True
                UltraButton_IzmjenaZaglavlja.Visible = True
                UltraButton_Totals.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Tisak_Naljepnica.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                lbl_F_opt_1.Visible = False
                lbl_F_opt_2.Visible = False
            End If

        Catch ex As Exception
            ' Failures are logged with a fixed numeric code plus the exception text and are not
            ' rethrown. A styling error therefore leaves the form partly styled instead of
            ' stopping it from opening.
            mod_log_ErrorFileWrite("85201010" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a table of rows from Current_Obj.ArtikliList_DView, in view order, whose stored and
    ''' calculated retail prices differ. If anything throws, it returns Nothing instead of an empty
    ''' table, so callers must handle both.
    ''' </summary>
    Function GetArtikli_SaRazlicitimCijenama() As DataTable
        Try
            Dim local_DTable As DataTable = mod_datatables_empty_Get_ZPC()
            Dim vOldMPC As Double
            Dim vNewMPC As Double
            Dim vCalcMPC As Double
            Dim Counter As Integer
            For Counter = 0 To Current_Obj.ArtikliList_DView.Count - 1
                ' vOldMPC is filled from ps_ar_kolicina and is used only in the greater-than-zero
                ' test below; vNewMPC is filled from ps_old_mpc.
                vOldMPC = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(Counter)("ps_ar_kolicina"))
                vNewMPC = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(Counter)("ps_old_mpc"))
                vCalcMPC = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(Counter)("ps_calc_mpc"))

                ' Both prices are rounded to two decimals before the comparison so that sub-cent
                ' differences do not count. For example, 9.999 and 10.00 both become 10.00 and the
                ' row is skipped, while 9.99 against 10.00 with ps_ar_kolicina 3 is added. Rows
                ' whose ps_ar_kolicina is zero or below are never added, whatever their prices.
                vNewMPC = mod_public_ROUND_DOUBLE(vNewMPC, 2)
                vCalcMPC = mod_public_ROUND_DOUBLE(vCalcMPC, 2)
                If vNewMPC <> vCalcMPC And vOldMPC > 0 Then
                    ' Values are added by position, so their order and count (19) must match the
                    ' columns of the table from mod_datatables_empty_Get_ZPC. DBNull fills the
                    ' columns this source has no value for. The prices stored here are the
                    ' unrounded view values, not the rounded ones that were compared.
                    local_DTable.Rows.Add(Current_Obj.ArtikliList_DView.Item(Counter)("ps_ar_id_fk"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("ar_naziv"),
                                          DBNull.Value,
                                          DBNull.Value,
                                          Current_Obj.ArtikliList_DView.Item(Counter)("ps_old_pdv_id_fk"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("ps_old_vpc"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("ps_old_mpc"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("ps_calc_pdv_id_fk"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("ps_calc_vpc"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("ps_calc_mpc"),
                                          DBNull.Value,
                                          DBNull.Value,
                                          DBNull.Value,
                                          DBNull.Value,
                                          Current_Obj.ArtikliList_DView.Item(Counter)("gpdv_old_name"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("gpdv_old_postotak"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("gpdv_calc_name"),
                                          Current_Obj.ArtikliList_DView.Item(Counter)("gpdv_calc_postotak"),
                                          DBNull.Value)
                End If
            Next
            Return local_DTable
        Catch ex As Exception
            mod_log_ErrorFileWrite("85201235" & vbCrLf & ex.ToString)
            ' Nothing is returned on any error, including a missing column in the view or a
            ' mismatch with the template's columns.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the input price rows whose new retail price is below the second or third retail
    ''' price of the matching article, combined with that article's id, name and both prices.
    ''' Returns Nothing if anything throws.
    ''' </summary>
    Function GetArtikli_With_Wrong_MPC23_DTable(inDTable As DataTable) As DataTable
        Try
            ' The active articles of category 1 are loaded only when ARTIKLIlist is still Nothing.
            ' Later calls reuse the cached list, so database changes made after that first load
            ' are not seen until something resets the field.
            If ARTIKLIlist Is Nothing Then
                ARTIKLIlist = New cls_osn_ARTIKAL_List
                ARTIKLIlist.Query_ar_is_active = 1
                ARTIKLIlist.Query_ar_kat_id_fk = 1
                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ARTIKLIlist)
            End If
            Dim local_DTable As DataTable = mod_datatables_empty_Get_ZPC_WITH_WRONG_MPC23()
            Dim NewRow As DataRow = Nothing
            Dim Counter As Integer
            Dim vArtikalID As Integer
            Dim vINNewMPC As Double
            For Counter = 0 To inDTable.Rows.Count - 1
                vArtikalID = mod_convert_data_DB_To_APP_Get_INTEGER(inDTable.Rows(Counter)("pcs_ar_id_fk"))
                ' Only pcs_ar_new_price_mpc takes part in the test; the old price and PDV columns
                ' are copied through unchanged.
                vINNewMPC = mod_convert_data_DB_To_APP_Get_DOUBLE(inDTable.Rows(Counter)("pcs_ar_new_price_mpc"))
                NewRow = Check_If_Article_Has_Wrong_MPC23(vArtikalID, vINNewMPC)
                If NewRow IsNot Nothing Then
                    ' The first four values come from the article row returned by the check and
                    ' the last six from the input row. Their order must match the columns of
                    ' mod_datatables_empty_Get_ZPC_WITH_WRONG_MPC23.
                    local_DTable.Rows.Add(NewRow.Item("ar_id_pk"),
                                          NewRow.Item("ar_naziv"),
                                          NewRow.Item("ar_cijena_mpc_2"),
                                          NewRow.Item("ar_cijena_mpc_3"),
                                          inDTable.Rows(Counter)("pcs_ar_old_pdv_id"),
                                          inDTable.Rows(Counter)("pcs_ar_old_price_vpc"),
                                          inDTable.Rows(Counter)("pcs_ar_old_price_mpc"),
                                          inDTable.Rows(Counter)("pcs_ar_new_pdv_id"),
                                          inDTable.Rows(Counter)("pcs_ar_new_price_vpc"),
                                          inDTable.Rows(Counter)("pcs_ar_new_price_mpc"))
                End If

            Next
            Return local_DTable
        Catch ex As Exception
            mod_log_ErrorFileWrite("85201115" & vbCrLf & ex.ToString)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Finds the article by scanning ARTIKLIlist.Lista_DTable and returns its row when new_MPC is
    ''' strictly below ar_cijena_mpc_2 or ar_cijena_mpc_3, otherwise Nothing. Only the first row
    ''' with that id is judged. For example, with MPC2 12.00, MPC3 11.50 and new_MPC 11.80, 11.80 is
    ''' below 12.00, so the row is returned; with new_MPC 12.00 the result is Nothing, because
    ''' equality does not count. An unknown id also gives Nothing. If ARTIKLIlist is Nothing, the
    ''' exception is logged and Nothing is returned, which looks the same as no match.
    ''' </summary>
    Function Check_If_Article_Has_Wrong_MPC23(ArticleID As Integer, new_MPC As Double) As DataRow
        Try
            Dim Counter As Integer
            Dim vArtikalID As Integer
            Dim vMPC2 As Double
            Dim vMPC3 As Double
            ' Every call scans the whole list, so the caller's loop costs the number of input rows
            ' times the number of articles.
            For Counter = 0 To ARTIKLIlist.Lista_DTable.Rows.Count - 1
                vArtikalID = mod_convert_data_DB_To_APP_Get_INTEGER(ARTIKLIlist.Lista_DTable.Rows(Counter)("ar_id_pk"))
                If vArtikalID = ArticleID Then
                    vMPC2 = mod_convert_data_DB_To_APP_Get_DOUBLE(ARTIKLIlist.Lista_DTable.Rows(Counter)("ar_cijena_mpc_2"))
                    vMPC3 = mod_convert_data_DB_To_APP_Get_DOUBLE(ARTIKLIlist.Lista_DTable.Rows(Counter)("ar_cijena_mpc_3"))
                    If new_MPC < vMPC2 Or new_MPC < vMPC3 Then
                        Return ARTIKLIlist.Lista_DTable.Rows(Counter)
                    Else
                        Return Nothing
                    End If
                End If
            Next
            Return Nothing
        Catch ex As Exception
            mod_log_ErrorFileWrite("85201117" & vbCrLf & ex.ToString)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Stacks the four scroll buttons from the panel's top, with var_RazmakIzmedjuBotuna between
    ''' them, keeping each button's X position.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim TOTAL_Button_Rows As Integer = 4
            Dim Panel_DropDown_Max_Height As Integer = Panel_Buttons_UpDown.Height
            ' The division yields a Double, which is rounded to the nearest integer (ties to even)
            ' when stored in an Integer. For example, with a height of 400 and a gap of 8, (400 -
            ' 24) / 4 = 94, giving tops of 0, 102, 204 and 306.
            Dim Button_MaxHeight As Integer = (Panel_DropDown_Max_Height - (TOTAL_Button_Rows - 1) * var_RazmakIzmedjuBotuna) / TOTAL_Button_Rows

            UltraButton_page_up.Height = Button_MaxHeight
            UltraButton_up.Height = Button_MaxHeight
            UltraButton_down.Height = Button_MaxHeight
            UltraButton_page_down.Height = Button_MaxHeight


            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, Button_MaxHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * Button_MaxHeight + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * Button_MaxHeight + 3 * var_RazmakIzmedjuBotuna)
            ' The last button is resized to end exactly at the panel's bottom edge, which absorbs
            ' the rounding. With a height of 403, the quotient 94.75 rounds to 95, the last top is
            ' 309 and the last height becomes 94. With 401, the quotient 94.25 gives 94, the last
            ' top is 306 and the last height is 95.
            UltraButton_page_down.Height = Panel_DropDown_Max_Height - UltraButton_page_down.Location.Y

        Catch ex As Exception
            ' Layout errors are logged and swallowed, so the buttons keep their previous sizes and
            ' positions.
            mod_log_ErrorFileWrite("85201118" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' Only VIEW_READONLY uses the five-button row; every other form mode uses the edit
            ' layout.
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Panel_Bottom_Buttons_Resize_READ_ONLY()
                Case Else
                    Panel_Bottom_Buttons_Resize_EDIT()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("85201119" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the bottom panel into five equal columns for the buttons used in read-only mode,
    ''' keeping each button's Y position.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize_READ_ONLY()
        Try
            Dim TOTAL_Button_Columns As Integer = 5
            Dim Panel_Max_Width As Integer = Panel_Bottom_Buttons.Width
            ' For example, with a width of 1000 and a gap of 10, (1000 - 40) / 5 = 192, so the
            ' left edges are 0, 202, 404, 606 and 808, and Cancel ends at 1000.
            Dim Button_MaxWidth As Integer = (Panel_Max_Width - (TOTAL_Button_Columns - 1) * var_RazmakIzmedjuBotuna) / TOTAL_Button_Columns

            UltraButton_Redoslijed.Width = Button_MaxWidth
            UltraButton_Prikaz.Width = Button_MaxWidth
            UltraButton_Tisak.Width = Button_MaxWidth
            UltraButton_Tisak_Naljepnica.Width = Button_MaxWidth
            UltraButton_Cancel.Width = Button_MaxWidth

            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_Prikaz.Location = New Point(Button_MaxWidth + var_RazmakIzmedjuBotuna, UltraButton_Prikaz.Location.Y)
            UltraButton_Tisak.Location = New Point(2 * Button_MaxWidth + 2 * var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            UltraButton_Tisak_Naljepnica.Location = New Point(3 * Button_MaxWidth + 3 * var_RazmakIzmedjuBotuna, UltraButton_Tisak_Naljepnica.Location.Y)
            UltraButton_Cancel.Location = New Point(4 * Button_MaxWidth + 4 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            ' Cancel is stretched to the panel's right edge so that rounding leaves no gap or
            ' overhang. For example, with a width of 1003 the quotient 192.6 rounds to 193, Cancel
            ' starts at 812, and its width becomes 191.
            UltraButton_Cancel.Width = Panel_Max_Width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_log_ErrorFileWrite("25746789" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
