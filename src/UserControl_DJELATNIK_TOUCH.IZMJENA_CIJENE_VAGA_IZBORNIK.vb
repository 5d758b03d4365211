' Touch-screen option handlers for the employee bill screen, all working on the active row of
' UltraGrid_Main and on the bill held in v_Current_RACUN. Two handlers change the selected line in
' place: one sets a new price entered on the keyboard, the other sets the quantity read from a
' scale. The menu handler checks the restricted-work index, shows the options dialog and
' dispatches on the name of the pressed button. The offer-list and bill-editing handlers copy
' lines from an offer or an earlier bill into the current bill. They then refresh the grid, the
' totals and the customer display in a fixed order. Every handler catches its own exceptions,
' shows the message and logs the full exception under its own numeric prefix.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_PUBLIC_VARIABLES
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_STARTUP
Imports BluePOSM.mod_INPUT
Imports BluePOSM.mod_DISPLAY_KUPAC
Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

#Region "Options TOUCH Optoion "

    ''' <summary>
    ''' Changes the unit price of the selected bill line. The price permission is checked first,
    ''' then whether a row is active. Each refusal shows a timed error box and changes nothing.
    ''' </summary>
    Public Sub StartOption_IZMJENA_CIJENE_STAVKE()
        Try
            If (varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_ARTIKAL_CIJENA) Then
                If (Me.UltraGrid_Main.ActiveRow IsNot Nothing) Then
                    ' The article id, name and current price are read through the DB-to-app
                    ' converters. The current price becomes the keyboard's starting value, and the
                    ' name is added to the prompt.
                    Dim varArtikalSifra As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("rs_artikal_id_fk").Value)
                    Dim varArtikalNaziv As String = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
                    Dim varArtikalCijena_STRING As String = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("rs_cijena").Value)
                    Dim varArtikalCijena As Double
                    varArtikalCijena = mod_Input_INSERT_INTEGER(varArtikalCijena_STRING, mod_LANGUAGE.frm_keyboard_Msg_UNOS_CIJENA_ARTIKLA & ": " & varArtikalNaziv, False)
                    ' The keyboard reports Cancel by returning the var_Enum_KEYBOARD_NR_CANCELED
                    ' value. That check has to run before the zero test, so cancelling never shows
                    ' an error.
                    If (varArtikalCijena = var_Enum_KEYBOARD_NR_CANCELED) Then
                        Return
                    End If

                    ' A price that is zero after mod_public_ROUND_DOUBLE with 2 places is refused,
                    ' and the row is left untouched.
                    If (mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(varArtikalCijena, 2) = 0) Then
                        Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_UC_Djelatnik_MsgBox_CijenaNula, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                        frm_MSG.ShowDialog()
                        Return
                    End If

                    ' varConfig_AKCIJA_IZMJENE_CIJENE_ARTIKLA chooses how the new price is written
                    ' to the active row. Only the value 0 takes the first branch, and every other
                    ' value takes the second.
                    If (mod_CONFIGURATION.varConfig_RAD_RACUNI.varConfig_AKCIJA_IZMJENE_CIJENE_ARTIKLA = 0) Then
                        UltraGrid_Main_SET_ARTIKAL_CIJENA_SA_POPUSTOM(Me.UltraGrid_Main.ActiveRow, varArtikalCijena)
                    Else
                        UltraGrid_Main_SET_ARTIKAL_CIJENA_GLAVNA(Me.UltraGrid_Main.ActiveRow, varArtikalCijena)
                    End If

                Else
                    Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_UC_Djelatnik_MsgBox_NoArticles, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    frm_MSG.ShowDialog()
                End If
            Else
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_UC_djelatnik_MsgBox_Opcija_Nije_Dozvoljena, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770056" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the quantity of the selected bill line from the scale. A row must be active and the
    ''' scale must be enabled in varConfig_VAGA. Otherwise an error box is shown and nothing
    ''' changes.
    ''' </summary>
    Public Sub StartOption_VAGA_KOLICINA_STAVKA()
        Try
            If (Me.UltraGrid_Main.ActiveRow IsNot Nothing) Then
                If (mod_CONFIGURATION.varConfig_VAGA.USE_VAGA) Then
                    Dim varArtikalNaziv As String = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
                    Dim frm_VAGA As New frm_Djelatnik_VAGA(mod_CONFIGURATION.varConfig_VAGA, varArtikalNaziv)
                    ' The scale dialog is modal, so read_Data_KOLICINA and ErrorText are read only
                    ' after it closes. A reading of -1.0 is reported as the scale not responding
                    ' and 0.0 as a zero quantity. Any other reading is used only when ErrorText is
                    ' empty.
                    frm_VAGA.ShowDialog()
                    If (frm_VAGA.read_Data_KOLICINA = -1.0) Then
                        Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_Podes_vaga_Message_VAGA_NOT_RESPONSE, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                        frm_MSG.ShowDialog()
                    ElseIf (frm_VAGA.read_Data_KOLICINA = 0.0) Then
                        Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_Podes_vaga_Message_VAGA_KOLICINA_NULA, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                        frm_MSG.ShowDialog()

                    ElseIf (frm_VAGA.ErrorText = "") Then
                        Dim experimental_QTY As Double = 1.0
                        ' When decimal quantities are allowed, the reading is used as it stands,
                        ' for example 1.235 stays 1.235.
                        If (varConfig_RAD_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA) Then
                            Dim double_kombat As Double = frm_VAGA.read_Data_KOLICINA
                            experimental_QTY = double_kombat
                        Else
                            ' CInt rounds to the nearest integer with ties to even, so 2.6 becomes
                            ' 3 and 2.5 becomes 2. Any result below 1, such as 0.4 rounding to 0,
                            ' is raised to 1 so the line never ends up with no quantity.
                            Dim varKOL As Integer = CInt(frm_VAGA.read_Data_KOLICINA)
                            If (varKOL < 1) Then
                                varKOL = 1
                            End If
                            experimental_QTY = varKOL
                        End If

                        Me.UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = experimental_QTY

                        ' The quantity cell is written first, and only then is the row
                        ' recalculated, so the recalculation sees the new quantity.
                        UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(Me.UltraGrid_Main.ActiveRow)
                    Else
                        'Error
                        Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_UC_Djelatnik_MsgBox_VAGA_ERROR & vbNewLine & frm_VAGA.ErrorText, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                        frm_MSG.ShowDialog()

                    End If
                Else
                    Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_UC_Djelatnik_MsgBox_Opcija_Nije_Ukljucena, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    frm_MSG.ShowDialog()
                End If
            Else
                    Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_UC_Djelatnik_MsgBox_NoArticles, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770057" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "Options STANDARD"

    ''' <summary>
    ''' Shows the main options dialog and runs the action for the button the user pressed. An
    ''' unknown button name or any result other than OK does nothing.
    ''' </summary>
    Public Sub StartSelectedOption_IZBORNIK()
        Try
            'Projera limita
            If (varConfig_MASTER.v_master_Index_DUGOVANJE = 3) Or (varConfig_MASTER.v_master_Index_DUGOVANJE = 4) Then
                Dim frm_MsgZatvaranja_UserInterfaceKorisnik As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.str_UC_Djelatnik_MsgBox_AkcijaNijeDozvoljena_OgraniceniModRada, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                frm_MsgZatvaranja_UserInterfaceKorisnik.ShowDialog()
                Return
            End If

            Dim frm_OPCIJE As New frm_Djelatnik_OPCIJE()
            frm_OPCIJE.ShowDialog()
            If (frm_OPCIJE.DialogResult = DialogResult.OK) Then

                ' The control is repainted and pending window messages are processed after the
                ' dialog closes, so the screen is redrawn before the chosen action, which may open
                ' its own dialogs.
                Me.Refresh()
                System.Windows.Forms.Application.DoEvents()

                Select Case frm_OPCIJE.Sel_Btn_Name

                    Case "btn_Option_IZVJESTAJI"
                        mod_StartOpt_StartOption_IZVJESTAJI_IZBORNIK(v_Current_RACUN.Djelatnik_ID, v_Current_RACUN.Djelatnik_Name)
                    Case "btn_Option_UREDIVANJE_RACUNA"
                        StartSelectedOption_IZBORNIK_UREDIVANJE_RACUNA()

                    Case "btn_Option_SKLADISTE"
                        mod_DJELATNIK.mod_StartOpt_StartOption_SKLADISTE_IZBORNIK(v_Current_RACUN, varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_PONUDE"
                        StartSelectedOption_IZBORNIK_LISTA_PONUDA()
                    Case "btn_Option_NAPOJNICE"
                        ' The tips option takes an employee item, so one is built from the bill's
                        ' employee id and name.
                        Dim l_DjelatnikObj As New cls_osn_DJELATNIK_Item
                        l_DjelatnikObj.ID = v_Current_RACUN.Djelatnik_ID
                        l_DjelatnikObj.Naziv = v_Current_RACUN.Djelatnik_Name
                        mod_StartOpt_StartOption_NAPOJNICE(l_DjelatnikObj)
                    Case "btn_Option_KALKULATOR"
                        memFrm_Calculator.ShowDialog()
                    Case "btn_Option_OPCIJE_DODATNE"
                        StartSelectedOption_DODATNO_IZBORNIK()
                End Select
            End If

        Catch ex As Exception

            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770061" & vbNewLine & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Copies the lines of a chosen offer into the current bill. It needs the offers permission.
    ''' Otherwise an error box is shown and nothing is loaded.
    ''' </summary>
    Public Sub StartSelectedOption_IZBORNIK_LISTA_PONUDA()
        Try

            If (varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_OPTION_PONUDE) Then
                Dim PreglediQuery As New cls_preg_Racuni_POSEBNA_Query
                Dim l_TapiList As New cls_man_PONUDA_List
                ' The query window from 2000-01-01 to 2100-01-01 lets the header list cover offers
                ' dated anywhere in that century.
                PreglediQuery.var_UseTime_Start = New Date(2000, 1, 1)
                PreglediQuery.var_UseTime_End = New Date(2100, 1, 1)
                l_TapiList.QueryObj = PreglediQuery
                l_TapiList = var_DatabaseObject.Management_Get_PONUDA_ZAGLAVLJE_LIST(l_TapiList)

                Dim frm_MANAG_OBJ As New frm_Manag_PONUDA_List(True)
                frm_MANAG_OBJ.SetData(l_TapiList)
                frm_MANAG_OBJ.ShowDialog()

                ' The offer list reports the offer to transfer with DialogResult.Retry. Closing it
                ' with any other result leaves the bill unchanged.
                If (frm_MANAG_OBJ.DialogResult = DialogResult.Retry) Then
                    Dim newStavkaRacuna As DataRowView
                    Dim l_SelStavkaExist As Boolean
                    For i = 0 To frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView.Count - 1
                        ' Each offer line first goes to
                        ' UltraGrid_Main_INCREASE_ARTIKAL_FROM_PONUDA_IF_EXISTS. A new bill row is
                        ' added only when that call returns False, so an article that is already
                        ' on the bill is not duplicated.
                        l_SelStavkaExist = UltraGrid_Main_INCREASE_ARTIKAL_FROM_PONUDA_IF_EXISTS(frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i))
                        If (l_SelStavkaExist = False) Then
                            newStavkaRacuna = v_Current_RACUN.StavkeRacunaDView.AddNew

                            ' Every column of the new row is filled from the offer's pns_ and
                            ' article columns, keeping the offer's price, discount, amounts, VAT
                            ' group, fees, note and quantity. No price is looked up again.
                            newStavkaRacuna.Item("rs_id_pk") = v_Current_RACUN.Racun_ID
                            newStavkaRacuna.Item("rs_racun_id_fk") = 0
                            newStavkaRacuna.Item("rs_artikal_id_fk") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_artikal_id_fk")
                            newStavkaRacuna.Item("ar_sifra_barcode") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("ar_sifra")
                            newStavkaRacuna.Item("ar_description") = DBNull.Value

                            newStavkaRacuna.Item("ar_sifra") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("ar_sifra")
                            newStavkaRacuna.Item("ar_kpd_sifra") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("ar_kpd_sifra")
                            newStavkaRacuna.Item("ar_barcode") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("ar_sifra")
                            newStavkaRacuna.Item("ar_naziv") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("ar_naziv")
                            newStavkaRacuna.Item("ar_jmj") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("ar_jmj")

                            newStavkaRacuna.Item("gpdv_postotak") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("gpdv_postotak")
                            newStavkaRacuna.Item("gpdv_name") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("gpdv_name")
                            newStavkaRacuna.Item("gpdv_type") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("gpdv_type")
                            newStavkaRacuna.Item("gpdv_text_porezne_obveze") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("gpdv_text_porezne_obveze")

                            newStavkaRacuna.Item("rs_cijena_bez_popusta") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_cijena_bez_popusta")
                            newStavkaRacuna.Item("rs_popust") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_popust")
                            newStavkaRacuna.Item("rs_iznos_bez_popusta") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_iznos_bez_popusta")
                            newStavkaRacuna.Item("rs_iznos") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_iznos")
                            newStavkaRacuna.Item("rs_pdv") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_pdv")
                            newStavkaRacuna.Item("rs_pov_naknada") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_pov_nak")

                            newStavkaRacuna.Item("rs_cijena") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_cijena")
                            newStavkaRacuna.Item("rs_gpdv_id_fk") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_gpdv_id_fk")
                            newStavkaRacuna.Item("rs_tot_pov_naknada") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_tot_pov_nak")
                            newStavkaRacuna.Item("rs_description") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_napomena")
                            newStavkaRacuna.Item("rs_kolicina") = frm_MANAG_OBJ.SelPonudaObj.Stavke_Ponuda_DView(i).Item("pns_kolicina")
                            ' EndEdit commits the new DataRowView to StavkeRacunaDView. After that
                            ' the grid's last row is selected and made active, which is taken to
                            ' be the row just added.
                            newStavkaRacuna.EndEdit()

                            Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).Selected = True
                            Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).Activate()
                        End If
                    Next

                    ' The order matters here. UpdateData commits pending grid edits, the bill
                    ' totals are rebuilt from the items, the totals are redisplayed, and then the
                    ' customer display gets the new total.
                    Me.UltraGrid_Main.UpdateData()
                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()
                    ' The format "####,##0.00" gives two decimals with group separators, for
                    ' example 1234.5 shows as 1,234.50 under a culture that groups with commas.
                    ' The upper display line shows var_artikal_naziv and var_cijena_artikla as
                    ' they currently stand.
                    DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))
                End If
            Else
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_frmUserTools_MsgBox_OptionNotAllowed, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770062" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the bill-editing submenu, which needs the bill-list permission. The chosen button sets
    ''' the editing mode of the bill list. If a bill is picked, its lines are loaded into the
    ''' current bill with their quantities negated.
    ''' </summary>
    Public Sub StartSelectedOption_IZBORNIK_UREDIVANJE_RACUNA()
        Try
            If (varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_LISTA = False) Then
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_frmUserTools_MsgBox_OptionNotAllowed, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
                Return
            End If

            ' The UI thread pauses for 200 milliseconds before the submenu dialog opens.
            System.Threading.Thread.Sleep(200)
            Dim frm_OPCIJE As New frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA()

            frm_OPCIJE.ShowDialog()
            If (frm_OPCIJE.DialogResult = DialogResult.OK) Then

                ' Only bills of the current working date are listed. That date comes from
                ' mod_public_Get_NadnevakRada_From_DateTime applied to the present time.
                Dim l_dateTrenutni As Date = mod_PUBLIC_FUNCTIONS.mod_public_Get_NadnevakRada_From_DateTime(Now)
                Dim var_ListaRacunaObj As cls_preg_Racuni_DNEVNA_List = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DNEVNO(l_dateTrenutni)
                Dim varRacuniPreglediObj As New cls_preg_Racuni_MAIN
                ' DataTable.Copy gives the list form its own table with the same rows, and the
                ' view is that copy's DefaultView. Sorting or filtering in the form therefore
                ' leaves var_ListaRacunaObj's table untouched.
                varRacuniPreglediObj.ListaRacuna_DTable = var_ListaRacunaObj.ListaRacuna_DTable.Copy
                varRacuniPreglediObj.ListaRacuna_DView = varRacuniPreglediObj.ListaRacuna_DTable.DefaultView
                varRacuniPreglediObj.TOT_Total = var_ListaRacunaObj.TOT_Total
                varRacuniPreglediObj.SortBy_Index = 0
                varRacuniPreglediObj.SortBy_Description = ""
                Dim frm_MANAG_OBJ As New frm_Manag_RACUN_List()
                ' The list form receives the bill's employee (id, OIB, label and name) and is
                ' marked as used in employee mode.
                frm_MANAG_OBJ.DjelatnikObj = New cls_osn_DJELATNIK_Item()
                frm_MANAG_OBJ.DjelatnikObj.ID = v_Current_RACUN.Djelatnik_ID
                frm_MANAG_OBJ.DjelatnikObj.OIB = v_Current_RACUN.Djelatnik_OIB
                frm_MANAG_OBJ.DjelatnikObj.Oznaka = v_Current_RACUN.Djelatnik_Oznaka
                frm_MANAG_OBJ.DjelatnikObj.Naziv = v_Current_RACUN.Djelatnik_Name
                frm_MANAG_OBJ.Enum_UserIndex = mod_CONSTANTS.Enum_USER_WORK_INDEX.DJELATNIK

                Select Case frm_OPCIJE.Sel_Btn_Name
                    Case "btn_Option_STORNIRANJE"
                        ' The reversal and payment-change modes are set before their own
                        ' permission is checked. If that permission is missing, Return leaves the
                        ' method before the list is ever shown.
                        frm_MANAG_OBJ.Enum_UredivanjeRacunaIndex = mod_CONSTANTS.Enum_UREDIVANJE_RACUNA_INDEX.STORNIRANJE
                        If (varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_STORNIRANJE = False) Then
                            Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_frmUserTools_MsgBox_OptionNotAllowed, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                            frm_MSG.ShowDialog()
                            Return
                        End If
                    Case "btn_Option_IZMJENA_PLACANJA"
                        frm_MANAG_OBJ.Enum_UredivanjeRacunaIndex = mod_CONSTANTS.Enum_UREDIVANJE_RACUNA_INDEX.IZMJENA_PLACANJA
                        If (varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_IZMJENA_VRSTE_PLACANJA = False) Then
                            Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_frmUserTools_MsgBox_OptionNotAllowed, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                            frm_MSG.ShowDialog()
                            Return
                        End If

                    Case "btn_Option_SLANJE_ERACUN"
                        ' Sending an e-bill is handled entirely by
                        ' Forma_ZA_SLANJE_ERACUNA_KROZ_DIO_ZA_DJETANIKA. Return then skips the
                        ' bill list.
                        Call Forma_ZA_SLANJE_ERACUNA_KROZ_DIO_ZA_DJETANIKA()

                        Return
                    Case "btn_Option_UCITAVANJE_STORNO_RACUNA"
                        ' Loading a reversal bill has no permission check beyond the bill-list
                        ' one. A button name that matches no case leaves
                        ' Enum_UredivanjeRacunaIndex at its existing value and still opens the
                        ' list.
                        frm_MANAG_OBJ.Enum_UredivanjeRacunaIndex = mod_CONSTANTS.Enum_UREDIVANJE_RACUNA_INDEX.UCITAVANJE_STORNO_RACUNA
                End Select

                frm_MANAG_OBJ.SetData(varRacuniPreglediObj)
                frm_MANAG_OBJ.ShowDialog()

                ' DialogResult.Retry means a bill was picked. Its lines are then added to the
                ' current bill one by one.
                If (frm_MANAG_OBJ.DialogResult = DialogResult.Retry) Then
                    Dim l_RacunObj As cls_main_RACUN = frm_MANAG_OBJ.Sel_BillObj
                    Dim varARTIKAL_ID As Integer
                    Dim varARTIKAL_Quantity As Double
                    Dim varARTIKAL_Cijena As Double

                    Dim var_DataRow As DataRow
                    For i = 0 To l_RacunObj.StavkeRacunaDTable.Rows.Count - 1
                        ' The article is found again by its ar_sifra column, read as an integer
                        ' and passed as text to modDjelatnik_Get_ARTIKAL_BySifra_Row.
                        varARTIKAL_ID = mod_convert_data_DB_To_APP_Get_INTEGER(l_RacunObj.StavkeRacunaDTable.Rows.Item(i).Item("ar_sifra"))
                        varARTIKAL_Quantity = mod_convert_data_DB_To_APP_Get_DOUBLE(l_RacunObj.StavkeRacunaDTable.Rows.Item(i).Item("rs_kolicina"))
                        ' The quantity is negated so the line cancels the original. For example,
                        ' rs_kolicina 2 at rs_cijena 5.00 is added as -2 at 5.00. The stored line
                        ' price is kept, not the article's current price.
                        varARTIKAL_Quantity = -varARTIKAL_Quantity
                        varARTIKAL_Cijena = mod_convert_data_DB_To_APP_Get_DOUBLE(l_RacunObj.StavkeRacunaDTable.Rows.Item(i).Item("rs_cijena"))
                        var_DataRow = modDjelatnik_Get_ARTIKAL_BySifra_Row(CStr(varARTIKAL_ID))
                        UltraGrid_Main_ADD_ARTIKAL_DATAROW_WITH_KOLICINA_CIJENA(var_DataRow, varARTIKAL_Quantity, varARTIKAL_Cijena)
                    Next

                    Me.UltraGrid_Main.UpdateData()
                    ' The lines are recalculated before the totals, so the totals are built from
                    ' the updated line amounts. The customer display is refreshed in the same way
                    ' as after loading an offer.
                    v_Current_RACUN.Recalculate_STAVKE()
                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()
                    DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))
                End If
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770063" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
End Class
