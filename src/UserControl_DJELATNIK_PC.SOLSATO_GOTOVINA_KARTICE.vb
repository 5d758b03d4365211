' Handles an employee point-of-sale control's option menu and two quick bill-closing actions. The
' option menu ends grid editing, shows a modal choice form, dispatches on the chosen button's name
' to reports, discounts, bill lists, warehouse receipts and orders, or a separate module's main
' form, then puts the grid back on a new row. Order handling lets the user list orders in a day
' range, create a new order, or turn a selected order into a receipt that is stored before the
' receipt entry opens. The cash and card actions look up a payment method of the matching
' category, preset it on the shared closing info and start bill closing, and clear the closing
' flag however they end.
Imports System.Security.Cryptography
Imports Gma.QrCodeNet.Encoding
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinToolbars
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Partial Public Class UserControl_DJELATNIK_PC
    Inherits UserControl


#Region "DEKLARACIJA VARIJABLI"
#End Region

#Region "OPCIJE - SOLSATO"
    ''' <summary>
    ''' Pending grid edits are ended before any modal dialog opens; whichever branch runs, the grid
    ''' is put back on a new row cell afterward, also when an exception is caught.
    ''' </summary>
    Public Sub StartOption_SOLSATO_IZBORNIK()

        Try
            'EXIT FROM EDIT MODE FOR PRODAJA
            UltraGrid_Main_EXIT_EDIT_AND_UPDATE()

            Dim var_frmMain As New frm_Custom_SOLSATO_Djelatnik_Opcije
            var_frmMain.ShowDialog()
            If var_frmMain.DialogResult = DialogResult.OK Then
                ' Dispatch is by the button name string the choice form reports; a name not listed
                ' here does nothing, and any result other than OK skips dispatch entirely.
                Select Case var_frmMain.Sel_Btn_Name
                    Case "btn_Option_ChangeUser"
                        StartOptionMain_POVRATAK()

                    Case "btn_Option_DayUserFinance"
                        ' The current bill's employee ID and name are passed so the daily finance
                        ' report is limited to that employee.
                        mod_StartOpt_StartOption_IZVJESTAJI_FINANCIJSKO_DNEVNO_DJELATNIK(v_Current_RACUN.Djelatnik_ID, v_Current_RACUN.Djelatnik_Name)

                    Case "btn_Option_Fisk_DnevnaProdajaArtikala"
                        mod_StartOpt_StartOption_IZVJESTAJI_DNEVNA_PRODAJA_ARTKALA()

                    Case "btn_Option_DayFinanceAccount"
                        mod_StartOpt_StartOption_IZVJESTAJI_FINANCIJSKO_DNEVNO()

                    Case "btn_Option_BillDiscount"
                        StartSelectedOption_AKCIJE_RACUN_POPUST_POSTOTAK()

                    Case "btn_Option_ListaRacuna"
                        StartSelectedOption_IZBORNIK_UREDIVANJE_RACUNA()

                    Case "btn_Option_Fisk_Status"
                        ' varConfig_DJELATNIK_VODITELJ_USED is passed unchanged to the
                        ' fiscalization status view.
                        mod_StartOpt_StartOption_FISKALIZACIJA_STATUS(varConfig_DJELATNIK_VODITELJ_USED)


                    Case "btn_Kalkulator"
                        memFrm_Calculator.ShowDialog()

                    Case "btn_Option_Skladiste_PrimkeLista"
                        mod_StartOpt_StartOption_SKLADISTE_PRIMKE_LISTA()

                    Case "btn_Option_Skladiste_Primke"
                        mod_StartOpt_StartOption_SKLADISTE_PRIMKE_UPIS()

                    Case "btn_Option_Skladiste_NarudzbeniceLista"
                        StartOption_SOLSATO_LISTA_NARUDZBENICA()

                    Case "btn_Option_Skladiste_Narudzbenice"
                        StartOption_SOLSATO_UPIS_NARUDZBENICE()

                    Case "btn_Option_Solsato_Centrala"
                        StartOption_SOLSATO_CENTRALA()
                End Select

            End If


            ' This is the success path; the Catch repeats the call, so a failing option still
            ' leaves the grid ready for the next entry.
            UltraGrid_Main_NEW_ROW_CELL()

        Catch ex As Exception
            UltraGrid_Main_NEW_ROW_CELL()
            Dim MSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MSG.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the period picker, loads orders within the chosen days, then acts on how the list form
    ''' closes: Retry opens a new order, Ignore converts the selected order into a receipt, anything
    ''' else returns.
    ''' </summary>
    Public Sub StartOption_SOLSATO_LISTA_NARUDZBENICA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = DialogResult.OK Then

                Dim varDate_From As Date
                Dim varDate_UpTo As Date


                varDate_From = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                varDate_UpTo = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                ' Dates are widened to whole days: picking the 3rd at 14:20 through the 5th at
                ' 09:10 queries from the 3rd 00:00:00 to the 5th 23:59:59.
                varDate_From = New Date(varDate_From.Year, varDate_From.Month, varDate_From.Day, 0, 0, 0)
                varDate_UpTo = New Date(varDate_UpTo.Year, varDate_UpTo.Month, varDate_UpTo.Day, 23, 59, 59)

                Dim varListNarudzbenica As cls_sklad_NARUDZBENICA_List
                varListNarudzbenica = var_DatabaseObject.DBase_Skladiste_Get_NARUDZBENICA_LIST(varDate_From, varDate_UpTo)

                Dim frmNarudzbenica_List As New frm_Skladiste_NARUDZBENICA_List
                frmNarudzbenica_List.SetData(varListNarudzbenica)
                frmNarudzbenica_List.ShowDialog()

                If frmNarudzbenica_List.DialogResult = DialogResult.Retry Then
                    StartOption_SOLSATO_UPIS_NARUDZBENICE()
                ElseIf frmNarudzbenica_List.DialogResult = DialogResult.Ignore Then
                    '1. TRANSFORM NADRUDZBENICA TO PRIMKA
                    '2. UPIS PRIMKA
                    Dim varNarudzbenica As cls_sklad_NARUDZBENICA_Item = frmNarudzbenica_List.SelNarudzbenica
                    ' The list form supplies both the selected order and an unposted receipt
                    ' object; both go to the conversion, which returns the receipt to store.
                    Dim varPrimka As cls_sklad_PRIMKA_Item = frmNarudzbenica_List.NeproknjizenaPrimkaObj
                    Dim varPrimkaNew As cls_sklad_PRIMKA_Item = mod_object_to_object_Get_PRIMKA_From_NARUDZBENICA(varNarudzbenica, varPrimka)

                    ' The receipt is inserted first and only then is the receipt entry option
                    ' started; if the insert throws, the entry option is not started and the error
                    ' message is shown instead.
                    var_DatabaseObject.DBase_Skladiste_Insert_PRIMKA(varPrimkaNew)
                    mod_StartOpt_StartOption_SKLADISTE_PRIMKE_UPIS()

                Else
                    Exit Sub
                End If

            End If


        Catch ex As Exception
            Dim MSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MSG.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Starts from an initial order object read from the database and opens it in the item form in
    ''' edit mode.
    ''' </summary>
    Public Sub StartOption_SOLSATO_UPIS_NARUDZBENICE()
        Try

            Dim varNarudzbenicaObj As cls_sklad_NARUDZBENICA_Item = var_DatabaseObject.DBase_Skladiste_Get_NARUDZBENICA_INIT()
            ' A Date never set holds the type's default, whose year is 1; in that case the order
            ' date becomes today at midnight, otherwise the stored date is kept.
            If varNarudzbenicaObj.Nadnevak.Year = 1 Then
                varNarudzbenicaObj.Nadnevak = New Date(Now.Year, Now.Month, Now.Day)
            End If

            Dim varFrmNarudzbenicaItem As New frm_Skladiste_NARUDZBENICA_Item
            varFrmNarudzbenicaItem.enum_FormMode = Enum_DialogMode.VIEW_EDIT
            varFrmNarudzbenicaItem.SetData(varNarudzbenicaObj)
            varFrmNarudzbenicaItem.ShowDialog()

        Catch ex As Exception
            Dim MSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MSG.ShowDialog()
        End Try
    End Sub

    Public Sub StartOption_SOLSATO_CENTRALA()
        Try

            ' All settings are copied into the other module's public shared variables before its
            ' main form is constructed: demo flag, program ID and type, this program's connection
            ' string plus the external one, and two work-hour periods with start and end hours.
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_IS_DEMO = mod_custom_SOLSATO_IS_DEMO
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_PROGRAM_ID = mod_custom_SOLSATO_PROGRAM_ID
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_BLUE_POS_TYPE = mod_custom_SOLSATO_PROGRAM_TYPE

            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_CONN_STRING_BLUE_POS = var_Config_DBASE.v_CONNECTION_STRING
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_CONN_STRING_EXTERNAL = mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING

            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_IS_USED = varConfig_RADNO_VRIJEME.Is_Used
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_PERIOD_1_HOUR_START = varConfig_RADNO_VRIJEME.Period_1_Hours_START
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_PERIOD_1_HOUR_END = varConfig_RADNO_VRIJEME.Period_1_Hours_END

            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_PERIOD_2_HOUR_START = varConfig_RADNO_VRIJEME.Period_2_Hours_START
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_PERIOD_2_HOUR_END = varConfig_RADNO_VRIJEME.Period_2_Hours_END

            ' The form is shown borderless and modal, so this method waits here until it closes.
            Dim var_SOLSATO_Form As New BluePOSM_Pekara_Solsato.frm_pub_MAIN
            var_SOLSATO_Form.FormBorderStyle = FormBorderStyle.None
            var_SOLSATO_Form.ShowDialog()


            ' After that form closes, the parent form is reloaded with the current database
            ' configuration, then the control is repainted and pending window messages processed
            ' so the screen redraws at once.
            var_parentForm.ReloadAll_ExitFromAdmin(var_Config_DBASE)

            'REFRESH AFTER SHOWDIALOG
            Me.Refresh()
            Application.DoEvents()

        Catch ex As Exception
            Dim MSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MSG.ShowDialog()
        End Try
    End Sub

#End Region

#Region "AKCIJE"
    ''' <summary>
    ''' Closes the current bill with a cash payment method: looks up a method in the cash category,
    ''' presets it on the shared closing info and starts bill closing; if no such method exists an
    ''' error is shown and the grid returns to a new row.
    ''' </summary>
    Public Sub StartSelectedOption_ZAKLJUCAK_RACUNA_GOTOVINA()
        Try
            'EXIT FROM EDIT MODE FOR PRODAJA
            UltraGrid_Main_EXIT_EDIT_AND_UPDATE()

            'CHANGE PAYMENT CATEGORY
            Dim varDr_PaymentMethod As DataRow
            varDr_PaymentMethod = modDjelatnik_Get_NACIN_PLACANJA_By_MainCategory_ID(Enum_Payment_Method_Category_ID.VALUTA_GOTOVINA)
            If varDr_PaymentMethod IsNot Nothing Then

                'INIT & CHANGE PREDEFINED INFO
                Pub_ZakljucakInfoObj.ResetAll()
                ' Raw row items np_id_pk, np_name and np_category_fk go through the
                ' database-to-application converters before being stored.
                Pub_ZakljucakInfoObj.Predefined_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(varDr_PaymentMethod.Item("np_id_pk"))
                Pub_ZakljucakInfoObj.Predefined_Placanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(varDr_PaymentMethod.Item("np_name"))
                Pub_ZakljucakInfoObj.Predefined_Placanje_Category_ID = mod_convert_data_DB_To_APP_Get_INTEGER(varDr_PaymentMethod.Item("np_category_fk"))

                '2. START "ZAKLJUCAK"
                StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)
            Else
                Dim frm_Message As New frm_Pub_MESSAGEBOX("Akcija nije dozvoljena! Nije definiran ni jednan način plaćanja kategorije GOTOVINA u Blue POS sustavu!", Enum_MessageBox.MSG_ERROR)
                frm_Message.ShowDialog()
                UltraGrid_Main_NEW_ROW_CELL()
            End If

            'CONFIG SECTION - SHOW "ZAKLJUCAK RACUNA" IN AKCIJE - IZBORNIKA
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

        Catch ex As Exception

            'EXIT FROM EDIT MODE
            UltraGrid_Main_NEW_ROW_CELL()

            'CONFIG SECTION - SHOW "ZAKLJUCAK RACUNA" IN AKCIJE - IZBORNIKA
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False


            Dim MSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MSG.ShowDialog()
            ' Errors are both shown to the user and appended to the error log file as a fixed code
            ' line followed by the full exception text.
            mod_log_ErrorFileWrite("2501119770068" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the cash action but for the card category; only the category passed to the
    ''' lookup and the error text differ.
    ''' </summary>
    Public Sub StartSelectedOption_ZAKLJUCAK_RACUNA_KARTICE()
        Try

            'EXIT FROM EDIT MODE FOR PRODAJA
            UltraGrid_Main_EXIT_EDIT_AND_UPDATE()

            'CHANGE PAYMENT CATEGORY
            Dim varDr_PaymentMethod As DataRow
            ' Nothing from the lookup means no card payment method is defined; the user gets an
            ' error and bill closing never starts.
            varDr_PaymentMethod = modDjelatnik_Get_NACIN_PLACANJA_By_MainCategory_ID(Enum_Payment_Method_Category_ID.VALUTA_KARTICE)
            If varDr_PaymentMethod IsNot Nothing Then

                'INIT & CHANGE PREDEFINED INFO
                Pub_ZakljucakInfoObj.ResetAll()
                Pub_ZakljucakInfoObj.Predefined_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(varDr_PaymentMethod.Item("np_id_pk"))
                Pub_ZakljucakInfoObj.Predefined_Placanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(varDr_PaymentMethod.Item("np_name"))
                Pub_ZakljucakInfoObj.Predefined_Placanje_Category_ID = mod_convert_data_DB_To_APP_Get_INTEGER(varDr_PaymentMethod.Item("np_category_fk"))

                '2. START "ZAKLJUCAK"
                StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)
            Else
                Dim frm_Message As New frm_Pub_MESSAGEBOX("Akcija nije dozvoljena! Nije definiran ni jednan način plaćanja kategorije KARTICA u Blue POS sustavu!", Enum_MessageBox.MSG_ERROR)
                frm_Message.ShowDialog()
                UltraGrid_Main_NEW_ROW_CELL()
            End If

            'CONFIG SECTION - SHOW "ZAKLJUCAK RACUNA" IN AKCIJE - IZBORNIKA
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

        Catch ex As Exception

            'EXIT FROM EDIT MODE
            UltraGrid_Main_NEW_ROW_CELL()

            'CONFIG SECTION - SHOW "ZAKLJUCAK RACUNA" IN AKCIJE - IZBORNIKA
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False


            Dim MSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MSG.ShowDialog()
            mod_log_ErrorFileWrite("2501119770068" + vbNewLine + ex.ToString)
        End Try
    End Sub
#End Region

End Class
