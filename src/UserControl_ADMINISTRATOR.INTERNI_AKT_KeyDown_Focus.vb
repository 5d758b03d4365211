' Runs the output flow for the fiscalization internal act and drives arrow-key navigation across
' the administrator control's grid of Infragistics buttons and drop-down buttons.
' StartOption_INTERNI_AKT first checks the fiscal settings and the employee list. It then fills
' the class-level InterniAktObj from licence and fiscal configuration and hands it to one of four
' output methods (POS print, A4 print, PDF, e-mail) chosen in a selection dialog. Those four
' methods only read InterniAktObj, so they depend on it having been filled first. For navigation,
' each grid control's AccessibleDescription holds its row "1" to "10" inside its group box:
' PreviewKeyDown lets arrows through, KeyDown forwards them to Main_KEY_DOWN, which locates the
' target with GetObject_FromContainer and focuses it, while GotFocus and LostFocus pass the
' control to mod_GUI_MAIN. Every method catches its own exceptions and writes them to the error
' log under its own numeric code.
Imports BluePOSM.mod_CONFIGURATION

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Pokreni fiskalizaciju INTERNI AKT
    ''' </summary>
    Public Sub StartOption_INTERNI_AKT()
        ' The flow runs in a fixed order: validate settings, load employees, build the device
        ' table, ask for confirmation, fill InterniAktObj, then let the user pick an output. Any
        ' early Exit Sub leaves InterniAktObj exactly as an earlier run left it.
        Try

            ' Both the business-premises code and the device code must be set, and either one
            ' empty stops the flow with an error. With VB string "=", a Nothing string also
            ' compares equal to "", so unset values are caught here as well.
            If varConfig_FISKALIZACIJA.v_PoslProstor = "" Or varConfig_FISKALIZACIJA.v_NapUredaj = "" Then
                Dim frm As New frm_Pub_MESSAGEBOX(str_Fisk_PoslProstor_PrintMsg_Err_NEMA_POSTAVKI_FISKALIZACIJE, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If

            ' The returned employee table is later inserted whole as the operator list. With zero
            ' rows, the act would have no operators, so the flow stops here.
            Dim NapLista As cls_osn_DJELATNIK_List = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)
            If NapLista.Lista_DTable.Rows.Count = 0 Then
                Dim frm As New frm_Pub_MESSAGEBOX(str_Fisk_PoslProstor_PrintMsg_Err_NEMA_DJELATNIKA, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If

            ' Starts from the empty device-table template and adds one row for the configured
            ' device: -1 in the first column and the device code in the next two. Rows.Add fills
            ' columns by position, so this call must follow the template's column order.
            Dim DTable As DataTable = mod_datatables_empty_Get_KASE_LIST()
            DTable.Rows.Add(-1, varConfig_FISKALIZACIJA.v_NapUredaj, varConfig_FISKALIZACIJA.v_NapUredaj)
            If DTable.Rows.Count = 0 Then
                Dim frm As New frm_Pub_MESSAGEBOX(str_Fisk_PoslProstor_PrintMsg_Err_NEMA_NAPLATNOG_UREDAJA, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If

            'ispis
            Dim _frm_pub As New frm_Pub_MESSAGEBOX(str_Fisk_PoslProstor_PrintMsg_Ask_INTERNI_AKT, Enum_MessageBox.MSG_QUESTION)
            ' Any result other than OK, including closing the dialog, ends the flow before a new
            ' InterniAktObj is created.
            _frm_pub.ShowDialog()
            If _frm_pub.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            'priprema za printanje
            '--------------------------------------------
            InterniAktObj = New cls_fis_INTERNI_AKT
            ' A fresh object is created for each run, so no premises, device or operator rows
            ' carry over from an earlier run. Company address and place are joined with one space:
            ' a street name and house number become "<street> <number>", and the place becomes
            ' "<postcode> <place name>".
            InterniAktObj.ImeVlasnika = varConfig_LICENCE_WORK.str_CONFIG_CompanyDirector
            InterniAktObj.CompanyName = varConfig_LICENCE_WORK.str_CONFIG_CompanyName
            InterniAktObj.CompanyAddress = varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj
            InterniAktObj.CompanyPlace = varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name
            InterniAktObj.CompanyOIB = varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB
            ' The start-of-application date is the moment of this run, in local time and including
            ' the time of day.
            InterniAktObj.PocetakPrimjene_Date = Now
            InterniAktObj.OznakaPoslovnogProstora = varConfig_FISKALIZACIJA.v_PoslProstor

            ' Adds the premises row under the same code stored in OznakaPoslovnogProstora. The
            ' address comes from the object (ObjectAddress/ObjectPlace) fields, not the company
            ' fields above, in the form "<street> <number>, <postcode> <place name>". It is
            ' followed by a fixed run of spaces and the v_Slijednost setting.
            InterniAktObj.Insert_IntoDataTable_PoslovniProstori(InterniAktObj.OznakaPoslovnogProstora, _
                                    varConfig_LICENCE_WORK.str_CONFIG_ObjectAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectAddress_Broj & ", " & _
                                    varConfig_LICENCE_WORK.str_CONFIG_ObjectPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectPlace_Name, _
                                    "                       ", varConfig_FISKALIZACIJA.v_Slijednost)
            ' Links the single-row device table built above to the same premises code, so premises
            ' and device rows share one key.
            InterniAktObj.Insert_IntoDataTable_NaplatniUredaji(InterniAktObj.OznakaPoslovnogProstora, DTable)
            InterniAktObj.Insert_IntoDataTable_Operateri(NapLista.Lista_DTable)

            'odabir tipa ispisa
            '-------------------------------
            Dim frm_select_print As New frm_Pub_PRINT_SELECT
            ' The dispatch below has cases only for POS, A4, PDF and e-mail, so the Excel choice
            ' is disabled here.
            frm_select_print.btn_print_excel.Enabled = False
            frm_select_print.ShowDialog()
            ' The selection dialog is modal. Refresh and DoEvents repaint the area it covered
            ' before the chosen output, which may take a while, starts.
            Me.Refresh()
            Application.DoEvents()

            'obavi akciju ispisa
            Select Case frm_select_print.v_Selected_Index
                ' An index that matches none of the four cases ends the method without output.
                ' Each branch works on the InterniAktObj filled just above.
                Case Enum_PrintSelect_INTERNI_AKT.POS
                    StartOption_INT_AKT_PRINT_POS()
                Case Enum_PrintSelect_INTERNI_AKT.A4
                    StartOption_INT_AKT_PRINT_A4()
                Case Enum_PrintSelect_INTERNI_AKT.PDF
                    StartOption_INT_AKT_CREATE_PDF()
                Case Enum_PrintSelect_INTERNI_AKT.EMAIL
                    StartOption_INT_AKT_EMAIL_SEND()
            End Select
        Catch ex As Exception
            ' Only the log receives the failure, with the code and the full exception text
            ' including the stack. No message is shown, so an exception in any step above, such as
            ' the employee query, ends the flow with no dialog.
            mod_log_ErrorFileWrite("5400455400" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prints InterniAktObj through the POS print dialog using the configured POS printer. Calling
    ''' this before StartOption_INTERNI_AKT has filled InterniAktObj would print nothing useful or
    ''' fail into the Catch.
    ''' </summary>
    Public Sub StartOption_INT_AKT_PRINT_POS()
        Try
            Dim frm_pub As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, -1)
            ' The object and print index are set before ShowDialog because ShowDialog is modal and
            ' returns only after the dialog closes. Anything set after it would come too late for
            ' the print.
            frm_pub.SetPrintObjectAndIndex(InterniAktObj, Enum_PrintIndex.PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT)
            frm_pub.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5400455401" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prints InterniAktObj on an A4 page. StartPrint receives the object and print index before
    ''' the modal ShowDialog, as in the POS variant.
    ''' </summary>
    Public Sub StartOption_INT_AKT_PRINT_A4()
        Try
            Dim frmA4 As New frm_Pub_PRINT_A4
            frmA4.StartPrint(InterniAktObj, Enum_PrintIndex.PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT)
            frmA4.ShowDialog()
        Catch ex As Exception
            ' Like the POS variant, this one only logs, so a failure shows no message to the user.
            mod_log_ErrorFileWrite("5400455402" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_INT_AKT_CREATE_PDF()
        Try
            ' Builds the file name from the trimmed premises and device codes, the report title
            ' and the untrimmed company name. For example, premises "PP1 " and device "2" give
            ' "PP1_2 <title> <company name>".
            Dim fName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_FISK_INTERNI_AKT & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyName
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT, fName, InterniAktObj)

        Catch ex As Exception
            'ispis poruke
            Dim frm_pub As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_pub.ShowDialog()
            mod_log_ErrorFileWrite("5400455403" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_INT_AKT_EMAIL_SEND()
        Try
            ' Uses the same name pattern as the PDF method, so an e-mailed act and a saved PDF
            ' carry the same name. A change to one should be made to the other as well.
            Dim fName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_FISK_INTERNI_AKT & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyName
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT, fName, InterniAktObj)
        Catch ex As Exception
            'ispis poruke
            Dim frm_pub As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_pub.ShowDialog()
            mod_log_ErrorFileWrite("5400455404" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '=====================================================================================================================================================================================================
    '=============================== S H A R E D   E V E N T S  ==========================================================================================================================================
    '=====================================================================================================================================================================================================
#Region "Ultra Drop Down Button"

    ''' <summary>
    ''' Every drop-down button in the navigation grid shares this handler and the other four in this
    ''' region. A new button must be added to all five Handles lists to take part in arrow
    ''' navigation and focus styling. Keys other than arrows keep their default behaviour.
    ''' </summary>
    Private Sub UltraDropDownButton_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles _
        udd_ser_ext_sustavi.PreviewKeyDown, _
        udd_ser_auto_zadaci.PreviewKeyDown, _
        udd_ser_info.PreviewKeyDown, _
        udd_ser_baza_podataka.PreviewKeyDown, _
        udd_ser_podesavanje.PreviewKeyDown, _
        udd_artikli.PreviewKeyDown, _
        udd_manag_e_racuni.PreviewKeyDown, _
        udd_manag_fisk_napojnice.PreviewKeyDown, _
        udd_manag_napojnice.PreviewKeyDown, _
        udd_manag_fisk_racuni.PreviewKeyDown, _
        udd_manag_ponude.PreviewKeyDown, _
        udd_sklad_alati.PreviewKeyDown, _
        udd_sklad_inventura.PreviewKeyDown, _
        udd_sklad_izdatnice.PreviewKeyDown, _
        udd_sklad_izvjestaji.PreviewKeyDown, _
        udd_sklad_kalkulacija_cijena.PreviewKeyDown, _
        udd_sklad_narudzbenice.PreviewKeyDown, _
        udd_sklad_stanje_detaljno.PreviewKeyDown, _
        udd_sklad_stanje_osnovno.PreviewKeyDown, _
        udd_sklad_primke.PreviewKeyDown, _
        udd_izvj_dnevni_prometi.PreviewKeyDown, _
        udd_izvj_fin_dnevno.PreviewKeyDown, _
        udd_izvj_fin_period.PreviewKeyDown, _
        udd_izvj_mat_dnevno.PreviewKeyDown, _
        udd_izvj_mat_period.PreviewKeyDown, _
        udd_izvj_napojnica.PreviewKeyDown, _
        udd_izvj_prometa_i_napojnica.PreviewKeyDown, _
        udd_izvj_specific.PreviewKeyDown, _
        udd_preg_detaljna_lista.PreviewKeyDown, _
        udd_preg_racuni_radni.PreviewKeyDown, _
        udd_manag_ured_racuni.PreviewKeyDown

        Try
            Select Case e.KeyCode
                ' Windows Forms normally takes arrow keys for its own focus movement, so they
                ' never reach KeyDown. Marking them as input keys routes them to
                ' UltraDropDownButton_KeyDown. Down is marked here as well, as for the plain
                ' buttons.
                Case Keys.Left, Keys.Right, Keys.Up, Keys.Down
                    e.IsInputKey = True
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("340004000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Non-Enter keys are marked handled so the drop-down button does not also act on them itself.
    ''' Enter is left unhandled so the control keeps its own Enter behaviour. Enter still reaches
    ''' Main_KEY_DOWN, but no branch there moves focus for it.
    ''' </summary>
    Private Sub UltraDropDownButton_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        udd_ser_ext_sustavi.KeyDown, _
        udd_ser_auto_zadaci.KeyDown, _
        udd_ser_baza_podataka.KeyDown, _
        udd_ser_info.KeyDown, _
        udd_ser_podesavanje.KeyDown, _
        udd_artikli.KeyDown, _
        udd_manag_e_racuni.KeyDown, _
        udd_manag_fisk_napojnice.KeyDown, _
        udd_manag_napojnice.KeyDown, _
        udd_manag_fisk_racuni.KeyDown, _
        udd_manag_ponude.KeyDown, _
        udd_sklad_alati.KeyDown, _
        udd_sklad_inventura.KeyDown, _
        udd_sklad_izdatnice.KeyDown, _
        udd_sklad_izvjestaji.KeyDown, _
        udd_sklad_kalkulacija_cijena.KeyDown, _
        udd_sklad_narudzbenice.KeyDown, _
        udd_sklad_stanje_detaljno.KeyDown, _
        udd_sklad_stanje_osnovno.KeyDown, _
        udd_sklad_primke.KeyDown, _
        udd_izvj_dnevni_prometi.KeyDown, _
        udd_izvj_fin_dnevno.KeyDown, _
        udd_izvj_fin_period.KeyDown, _
        udd_izvj_mat_dnevno.KeyDown, _
        udd_izvj_mat_period.KeyDown, _
        udd_izvj_napojnica.KeyDown, _
        udd_izvj_prometa_i_napojnica.KeyDown, _
        udd_izvj_specific.KeyDown, _
        udd_preg_detaljna_lista.KeyDown, _
        udd_preg_racuni_radni.KeyDown, _
        udd_manag_ured_racuni.KeyDown

        Try
            If e.KeyCode <> Keys.Enter Then e.Handled = True

            ' sender is converted implicitly, so only UltraDropDownButton controls may be wired to
            ' this handler. Another type would fail the conversion and end in the Catch.
            Dim udd As Infragistics.Win.Misc.UltraDropDownButton = sender
            ' The parent is passed as the group box, so each button must sit directly inside an
            ' UltraGroupBox. If the parent is of another type, the conversion fails and the Catch
            ' logs it, so the key does nothing.
            Main_KEY_DOWN(udd, udd.Parent, e.KeyCode)

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004001" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' A click opens the button's drop-down list unless the button is locked.
    ''' </summary>
    Private Sub UltraDropDownButton_Click(sender As Object, e As EventArgs) Handles _
        udd_ser_ext_sustavi.Click, _
        udd_ser_auto_zadaci.Click, _
        udd_ser_baza_podataka.Click, _
        udd_ser_info.Click, _
        udd_ser_podesavanje.Click, _
        udd_artikli.Click, _
        udd_manag_e_racuni.Click, _
        udd_manag_fisk_napojnice.Click, _
        udd_manag_napojnice.Click, _
        udd_manag_fisk_racuni.Click, _
        udd_manag_ponude.Click, _
        udd_sklad_alati.Click, _
        udd_sklad_inventura.Click, _
        udd_sklad_izdatnice.Click, _
        udd_sklad_izvjestaji.Click, _
        udd_sklad_kalkulacija_cijena.Click, _
        udd_sklad_narudzbenice.Click, _
        udd_sklad_stanje_detaljno.Click, _
        udd_sklad_stanje_osnovno.Click, _
        udd_sklad_primke.Click, _
        udd_izvj_dnevni_prometi.Click, _
        udd_izvj_fin_dnevno.Click, _
        udd_izvj_fin_period.Click, _
        udd_izvj_mat_dnevno.Click, _
        udd_izvj_mat_period.Click, _
        udd_izvj_napojnica.Click, _
        udd_izvj_prometa_i_napojnica.Click, _
        udd_izvj_specific.Click, _
        udd_preg_detaljna_lista.Click, _
        udd_preg_racuni_radni.Click, _
        udd_manag_ured_racuni.Click

        Try
            Dim udd As Infragistics.Win.Misc.UltraDropDownButton = sender
            ' Any AccessibleName value counts as the lock flag, even an empty string, because only
            ' Nothing passes this test. A locked button shows an error and never opens its list.
            If udd.AccessibleName IsNot Nothing Then
                Dim frm As New frm_Pub_MESSAGEBOX(str_UC_Admin_MsgBox_OPTION_NOT_ACCESSIBLE, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                ' Repaints the area the modal message covered before returning to the user.
                Me.Refresh()
                Application.DoEvents()
                Exit Sub
            End If

            ' Opens the drop-down part in code, so a click on the button face also shows the list.
            udd.DropDown()

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004002" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraDropDownButton_GotFocus(sender As Object, e As EventArgs) Handles _
        udd_ser_ext_sustavi.GotFocus, _
        udd_ser_auto_zadaci.GotFocus, _
        udd_ser_baza_podataka.GotFocus, _
        udd_ser_info.GotFocus, _
        udd_ser_podesavanje.GotFocus, _
        udd_artikli.GotFocus, _
        udd_manag_e_racuni.GotFocus, _
        udd_manag_fisk_napojnice.GotFocus, _
        udd_manag_napojnice.GotFocus, _
        udd_manag_fisk_racuni.GotFocus, _
        udd_manag_ponude.GotFocus, _
        udd_sklad_alati.GotFocus, _
        udd_sklad_inventura.GotFocus, _
        udd_sklad_izdatnice.GotFocus, _
        udd_sklad_izvjestaji.GotFocus, _
        udd_sklad_kalkulacija_cijena.GotFocus, _
        udd_sklad_narudzbenice.GotFocus, _
        udd_sklad_stanje_detaljno.GotFocus, _
        udd_sklad_stanje_osnovno.GotFocus, _
        udd_sklad_primke.GotFocus, _
        udd_izvj_dnevni_prometi.GotFocus, _
        udd_izvj_fin_dnevno.GotFocus, _
        udd_izvj_fin_period.GotFocus, _
        udd_izvj_mat_dnevno.GotFocus, _
        udd_izvj_mat_period.GotFocus, _
        udd_izvj_napojnica.GotFocus, _
        udd_izvj_prometa_i_napojnica.GotFocus, _
        udd_izvj_specific.GotFocus, _
        udd_preg_detaljna_lista.GotFocus, _
        udd_preg_racuni_radni.GotFocus, _
        udd_manag_ured_racuni.GotFocus

        Try
            Dim udd As Infragistics.Win.Misc.UltraDropDownButton = sender
            ' mod_GUI_MAIN applies the focused look. The matching LostFocus handler reverses it,
            ' so both lists of wired controls must stay in step.
            mod_GUI_MAIN.SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_GOT_FOCUS(udd)

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004003" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraDropDownButton_LostFocus(sender As Object, e As EventArgs) Handles _
        udd_ser_ext_sustavi.LostFocus, _
        udd_ser_auto_zadaci.LostFocus, _
        udd_ser_baza_podataka.LostFocus, _
        udd_ser_info.LostFocus, _
        udd_ser_podesavanje.LostFocus, _
        udd_artikli.LostFocus, _
        udd_manag_e_racuni.LostFocus, _
        udd_manag_fisk_napojnice.LostFocus, _
        udd_manag_napojnice.LostFocus, _
        udd_manag_fisk_racuni.LostFocus, _
        udd_manag_ponude.LostFocus, _
        udd_sklad_alati.LostFocus, _
        udd_sklad_inventura.LostFocus, _
        udd_sklad_izdatnice.LostFocus, _
        udd_sklad_izvjestaji.LostFocus, _
        udd_sklad_kalkulacija_cijena.LostFocus, _
        udd_sklad_narudzbenice.LostFocus, _
        udd_sklad_stanje_detaljno.LostFocus, _
        udd_sklad_stanje_osnovno.LostFocus, _
        udd_sklad_primke.LostFocus, _
        udd_izvj_dnevni_prometi.LostFocus, _
        udd_izvj_fin_dnevno.LostFocus, _
        udd_izvj_fin_period.LostFocus, _
        udd_izvj_mat_dnevno.LostFocus, _
        udd_izvj_mat_period.LostFocus, _
        udd_izvj_napojnica.LostFocus, _
        udd_izvj_prometa_i_napojnica.LostFocus, _
        udd_izvj_specific.LostFocus, _
        udd_preg_detaljna_lista.LostFocus, _
        udd_preg_racuni_radni.LostFocus, _
        udd_manag_ured_racuni.LostFocus

        Try
            Dim udd As Infragistics.Win.Misc.UltraDropDownButton = sender
            ' Pairs with the GotFocus handler above. A control wired to only one of the two would
            ' keep its focused look or never get it.
            mod_GUI_MAIN.SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd)

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004004" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "Ultra Button"

    ''' <summary>
    ''' Same input-key rule as the drop-down buttons: all four arrows are marked as input keys so
    ''' they reach UltraButton_KeyDown instead of moving focus by the default Windows Forms rules.
    ''' </summary>
    Private Sub UltraButton_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles _
        btn_ser_administrators.PreviewKeyDown, _
        btn_ser_dnevni_polog.PreviewKeyDown, _
        btn_ser_log.PreviewKeyDown, _
        btn_ser_poslovna_godina.PreviewKeyDown, _
        btn_ser_pokretanje_programa.PreviewKeyDown, _
        btn_exit.PreviewKeyDown, _
        btn_izvj_ulazni_racuni.PreviewKeyDown, _
        btn_izvj_izlazni_racuni.PreviewKeyDown, _
        btn_sklad_pocetno_stanje.PreviewKeyDown, _
        btn_osn_djelatnici.PreviewKeyDown, _
        btn_osn_tvrtke.PreviewKeyDown, _
        btn_osn_dobavljaci.PreviewKeyDown, _
        btn_osn_grupe_artikala.PreviewKeyDown, _
        btn_osn_nacini_placanja.PreviewKeyDown, _
        btn_osn_narucitelji.PreviewKeyDown, _
        btn_osn_grupe_pdv.PreviewKeyDown, _
        btn_osn_mjesta_otpreme.PreviewKeyDown, _
        btn_osn_grupe_touch_screen.PreviewKeyDown, _
        btn_preg_posebna_lista.PreviewKeyDown, _
        btn_preg_stornirani_racuni.PreviewKeyDown, _
        btn_preg_svi_racuni.PreviewKeyDown, _
        btn_preg_dnevna_lista.PreviewKeyDown, _
        btn_preg_racuni_za_kred_kartice.PreviewKeyDown, _
        btn_preg_racuni_za_nacin_placanja.PreviewKeyDown, _
        btn_preg_racuni_za_pojed_tvrtke.PreviewKeyDown, _
        btn_preg_racuni_za_tvrtke.PreviewKeyDown, _
        btn_manag_NALJEPNICE_ISPIS.PreviewKeyDown, _
        btn_manag_TEMP5.PreviewKeyDown, _
        btn_manag_CJENIK.PreviewKeyDown, _
        btn_manag_TEMP4.PreviewKeyDown


        Try
            Select Case e.KeyCode
                Case Keys.Down, Keys.Up, Keys.Left, Keys.Right
                    e.IsInputKey = True
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("340004005" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Same key handling as UltraDropDownButton_KeyDown. Non-Enter keys are swallowed, and every
    ''' key is passed to Main_KEY_DOWN with the button's parent group box.
    ''' </summary>
    Private Sub UltraButton_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        btn_ser_administrators.KeyDown, _
        btn_ser_dnevni_polog.KeyDown, _
        btn_ser_log.KeyDown, _
        btn_ser_poslovna_godina.KeyDown, _
        btn_ser_pokretanje_programa.KeyDown, _
        btn_exit.KeyDown, _
        btn_izvj_ulazni_racuni.KeyDown, _
        btn_izvj_izlazni_racuni.KeyDown, _
        btn_sklad_pocetno_stanje.KeyDown, _
        btn_osn_djelatnici.KeyDown, _
        btn_osn_tvrtke.KeyDown, _
        btn_osn_dobavljaci.KeyDown, _
        btn_osn_grupe_artikala.KeyDown, _
        btn_osn_nacini_placanja.KeyDown, _
        btn_osn_narucitelji.KeyDown, _
        btn_osn_grupe_pdv.KeyDown, _
        btn_osn_mjesta_otpreme.KeyDown, _
        btn_osn_grupe_touch_screen.KeyDown, _
        btn_preg_posebna_lista.KeyDown, _
        btn_preg_stornirani_racuni.KeyDown, _
        btn_preg_svi_racuni.KeyDown, _
        btn_preg_dnevna_lista.KeyDown, _
        btn_preg_racuni_za_kred_kartice.KeyDown, _
        btn_preg_racuni_za_nacin_placanja.KeyDown, _
        btn_preg_racuni_za_pojed_tvrtke.KeyDown, _
        btn_preg_racuni_za_tvrtke.KeyDown, _
        btn_manag_NALJEPNICE_ISPIS.KeyDown, _
        btn_manag_TEMP5.KeyDown, _
        btn_manag_CJENIK.KeyDown, _
        btn_manag_TEMP4.KeyDown

        Try
            If e.KeyCode <> Keys.Enter Then e.Handled = True

            ' The implicit conversion limits this handler to UltraButton senders, and the parent
            ' must again be an UltraGroupBox for the call below to succeed.
            Dim btn As Infragistics.Win.Misc.UltraButton = sender
            Main_KEY_DOWN(btn, btn.Parent, e.KeyCode)

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004006" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraButton_GotFocus(sender As Object, e As EventArgs) Handles _
         btn_ser_administrators.GotFocus, _
        btn_ser_dnevni_polog.GotFocus, _
        btn_ser_log.GotFocus, _
        btn_ser_poslovna_godina.GotFocus, _
        btn_ser_pokretanje_programa.GotFocus, _
        btn_exit.GotFocus, _
        btn_izvj_ulazni_racuni.GotFocus, _
        btn_izvj_izlazni_racuni.GotFocus, _
        btn_sklad_pocetno_stanje.GotFocus, _
        btn_osn_djelatnici.GotFocus, _
        btn_osn_tvrtke.GotFocus, _
        btn_osn_dobavljaci.GotFocus, _
        btn_osn_grupe_artikala.GotFocus, _
        btn_osn_nacini_placanja.GotFocus, _
        btn_osn_narucitelji.GotFocus, _
        btn_osn_grupe_pdv.GotFocus, _
        btn_osn_mjesta_otpreme.GotFocus, _
        btn_osn_grupe_touch_screen.GotFocus, _
        btn_preg_posebna_lista.GotFocus, _
        btn_preg_stornirani_racuni.GotFocus, _
        btn_preg_svi_racuni.GotFocus, _
        btn_preg_dnevna_lista.GotFocus, _
        btn_preg_racuni_za_kred_kartice.GotFocus, _
        btn_preg_racuni_za_nacin_placanja.GotFocus, _
        btn_preg_racuni_za_pojed_tvrtke.GotFocus, _
        btn_preg_racuni_za_tvrtke.GotFocus, _
        btn_manag_TEMP4.GotFocus, _
        btn_manag_TEMP5.GotFocus, _
        btn_manag_NALJEPNICE_ISPIS.GotFocus, _
        btn_manag_CJENIK.GotFocus

        Try
            Dim btn As Infragistics.Win.Misc.UltraButton = sender
            ' Applies the focused button style. The LostFocus handler below clears it, so the two
            ' Handles lists must name the same buttons.
            mod_GUI_MAIN.SET_GUI_UC_ULTRA_BUTTON_ADMIN_GOT_FOCUS(btn)

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004007" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub bUltraButton_LostFocus(sender As Object, e As EventArgs) Handles _
         btn_ser_administrators.LostFocus, _
        btn_ser_dnevni_polog.LostFocus, _
        btn_ser_log.LostFocus, _
        btn_ser_poslovna_godina.LostFocus, _
        btn_ser_pokretanje_programa.LostFocus, _
        btn_exit.LostFocus, _
        btn_izvj_ulazni_racuni.LostFocus, _
        btn_izvj_izlazni_racuni.LostFocus, _
        btn_sklad_pocetno_stanje.LostFocus, _
        btn_osn_djelatnici.LostFocus, _
        btn_osn_tvrtke.LostFocus, _
        btn_osn_dobavljaci.LostFocus, _
        btn_osn_grupe_artikala.LostFocus, _
        btn_osn_nacini_placanja.LostFocus, _
        btn_osn_narucitelji.LostFocus, _
        btn_osn_grupe_pdv.LostFocus, _
        btn_osn_mjesta_otpreme.LostFocus, _
        btn_osn_grupe_touch_screen.LostFocus, _
        btn_preg_posebna_lista.LostFocus, _
        btn_preg_stornirani_racuni.LostFocus, _
        btn_preg_svi_racuni.LostFocus, _
        btn_preg_dnevna_lista.LostFocus, _
        btn_preg_racuni_za_kred_kartice.LostFocus, _
        btn_preg_racuni_za_nacin_placanja.LostFocus, _
        btn_preg_racuni_za_pojed_tvrtke.LostFocus, _
        btn_preg_racuni_za_tvrtke.LostFocus, _
        btn_manag_CJENIK.LostFocus, _
        btn_manag_TEMP5.LostFocus, _
        btn_manag_TEMP4.LostFocus, _
        btn_manag_NALJEPNICE_ISPIS.LostFocus

        Try
            Dim btn As Infragistics.Win.Misc.UltraButton = sender
            ' Reverses the style set on GotFocus for the same set of buttons.
            mod_GUI_MAIN.SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn)

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004008" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "Main KeyDown"

    '''''' <summary>
    '''''' Pozicija Parenta je vezana uz koju grupu objekata pripada. Parent: GroupBox
    '''''' </summary>
    Public Sub Main_KEY_DOWN(inObj As Object, ParentGroupBox As Infragistics.Win.Misc.UltraGroupBox, InKey As Windows.Forms.Keys)
        ' Treats the group boxes as columns and each control's AccessibleDescription as its row
        ' "1" to "10". Left and Right keep the row and change the column, while Up and Down keep
        ' the column and change the row, wrapping at the ends. If no target is found, focus stays
        ' where it was.
        Try
            ' The description is read from whichever of the two control types was passed in. Any
            ' other object is treated as row "1".
            Dim str_AcbledDescription As String
            If TypeOf inObj Is Infragistics.Win.Misc.UltraButton Then
                Dim btn As Infragistics.Win.Misc.UltraButton = inObj
                str_AcbledDescription = btn.AccessibleDescription
            ElseIf TypeOf inObj Is Infragistics.Win.Misc.UltraDropDownButton Then
                Dim udd As Infragistics.Win.Misc.UltraDropDownButton = inObj
                str_AcbledDescription = udd.AccessibleDescription
            Else
                str_AcbledDescription = "1"
            End If

            ' btn_exit lies outside the numbered grid and has its own moves: Up goes to
            ' btn_ser_dnevni_polog, Down to udd_ser_podesavanje, and Left or Right leave focus in
            ' place. Exit Sub also keeps "btn_exit" away from the CInt conversions below.
            If str_AcbledDescription = "btn_exit" Then
                Select Case InKey
                    Case Keys.Up
                        btn_ser_dnevni_polog.Select()
                        btn_ser_dnevni_polog.Focus()
                    Case Keys.Down
                        udd_ser_podesavanje.Select()
                        udd_ser_podesavanje.Focus()
                    Case Keys.Left
                    Case Keys.Right
                End Select
                Exit Sub
            ElseIf ParentGroupBox.Name = "GroupBox_Servis" Then
                If str_AcbledDescription = "1" Then 'btn_ser_auto_zadaci
                    If InKey = Keys.Up Then
                        btn_exit.Select()
                        btn_exit.Focus()
                        Exit Sub
                    End If
                ElseIf str_AcbledDescription = "10" Then 'udd_ser_ext_sustavi
                    If InKey = Keys.Down Then
                        btn_exit.Select()
                        btn_exit.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' btn_Obj stays Nothing for non-arrow keys such as Enter, and for a group box whose
            ' name matches no case. In both cases no focus change happens.
            Dim btn_Obj As Object = Nothing
            Select Case InKey
                '---------------------------------------------------------------------------------------
                '-----------------------------------------RIGHT-----------------------------------------
                '---------------------------------------------------------------------------------------
                Case Keys.Right
                    ' Right moves through a ring of columns: OsnovniPodaci, Izvjestaji, Pregledi,
                    ' Skladiste, Management, Servis, then back to OsnovniPodaci, keeping the row.
                    ' For example, row "4" in Pregledi goes to the control with description "4" in
                    ' Skladiste.
                    Select Case ParentGroupBox.Name
                        'FROM LEFT TO RIGHT
                        Case "GroupBox_OsnovniPodaci"
                            btn_Obj = GetObject_FromContainer(GroupBox_Izvjestaji, str_AcbledDescription)
                        Case "GroupBox_Izvjestaji"
                            btn_Obj = GetObject_FromContainer(GroupBox_Pregledi, str_AcbledDescription)
                        Case "GroupBox_Pregledi"
                            btn_Obj = GetObject_FromContainer(GroupBox_Skladiste, str_AcbledDescription)
                        Case "GroupBox_Skladiste"
                            btn_Obj = GetObject_FromContainer(GroupBox_Management, str_AcbledDescription)
                        Case "GroupBox_Management"
                            btn_Obj = GetObject_FromContainer(GroupBox_Servis, str_AcbledDescription)
                        Case "GroupBox_Servis"
                            btn_Obj = GetObject_FromContainer(GroupBox_OsnovniPodaci, str_AcbledDescription)
                    End Select
                    '---------------------------------------------------------------------------------------
                    '-----------------------------------------LEFT------------------------------------------
                    '---------------------------------------------------------------------------------------
                Case Keys.Left
                    ' Left walks the same ring in reverse, so Right followed by Left returns to
                    ' the starting control whenever both targets exist.
                    Select Case ParentGroupBox.Name
                        'FROM RIGHT TO LEFT
                        Case "GroupBox_OsnovniPodaci"
                            btn_Obj = GetObject_FromContainer(GroupBox_Servis, str_AcbledDescription)
                        Case "GroupBox_Izvjestaji"
                            btn_Obj = GetObject_FromContainer(GroupBox_OsnovniPodaci, str_AcbledDescription)
                        Case "GroupBox_Pregledi"
                            btn_Obj = GetObject_FromContainer(GroupBox_Izvjestaji, str_AcbledDescription)
                        Case "GroupBox_Skladiste"
                            btn_Obj = GetObject_FromContainer(GroupBox_Pregledi, str_AcbledDescription)
                        Case "GroupBox_Management"
                            btn_Obj = GetObject_FromContainer(GroupBox_Skladiste, str_AcbledDescription)
                        Case "GroupBox_Servis"
                            btn_Obj = GetObject_FromContainer(GroupBox_Management, str_AcbledDescription)
                    End Select
                    '---------------------------------------------------------------------------------------
                    '-------------------------------------------UP------------------------------------------
                    '---------------------------------------------------------------------------------------
                Case Keys.Up
                    ' Up subtracts one from the row and wraps below 1 to 10. For example, "7"
                    ' gives "6" and "1" gives "10". A column with fewer than ten rows has no "10",
                    ' so Up from its first row finds nothing and focus stays. A non-numeric
                    ' description makes CInt throw into the Catch.
                    Dim inti As Integer = CInt(str_AcbledDescription)
                    Dim out_Index As Integer = inti - 1
                    If out_Index < 1 Then out_Index = 10
                    btn_Obj = GetObject_FromContainer(ParentGroupBox, out_Index.ToString)
                    '---------------------------------------------------------------------------------------
                    '-----------------------------------------DOWN------------------------------------------
                    '---------------------------------------------------------------------------------------
                Case Keys.Down
                    ' Down adds one and wraps above 10 to 1. For example, "3" gives "4" and "10"
                    ' gives 11, then "1". Row numbers are fixed at 1 to 10 regardless of how many
                    ' controls a column holds.
                    Dim inti As Integer = CInt(str_AcbledDescription)
                    Dim out_Index As Integer = inti + 1
                    If out_Index > 10 Then out_Index = 1
                    btn_Obj = GetObject_FromContainer(ParentGroupBox, out_Index.ToString)
            End Select

            ' Select and Focus are applied to the found control whichever of the two types it is.
            ' Its GotFocus handler then applies the focused style.
            If btn_Obj IsNot Nothing Then
                If TypeOf btn_Obj Is Infragistics.Win.Misc.UltraButton Then
                    Dim btn As Infragistics.Win.Misc.UltraButton = btn_Obj
                    btn.Select()
                    btn.Focus()
                ElseIf TypeOf btn_Obj Is Infragistics.Win.Misc.UltraDropDownButton Then
                    Dim udd As Infragistics.Win.Misc.UltraDropDownButton = btn_Obj
                    udd.Select()
                    udd.Focus()
                End If
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Do not forget to Cast after, because function returns an object wich can be Infragistics.Win.Misc.UltraButton or Infragistics.Win.Misc.UltraDropDownButton
    ''' </summary>
    Public Function GetObject_FromContainer(in_GroupBox As Infragistics.Win.Misc.UltraGroupBox, in_AccessibleDescription As String) As Object
        Try

            ' Searches only the direct children of the group box, so a control nested inside
            ' another container is never found. The first child whose description matches wins, so
            ' duplicate descriptions in one box make the later ones unreachable by arrow keys.
            For Each ctrl As Control In in_GroupBox.Controls
                If TypeOf ctrl Is Infragistics.Win.Misc.UltraButton Then
                    Dim ub As Infragistics.Win.Misc.UltraButton = ctrl
                    If ub.AccessibleDescription = in_AccessibleDescription Then
                        Return ub
                    End If
                ElseIf TypeOf ctrl Is Infragistics.Win.Misc.UltraDropDownButton Then
                    Dim udd As Infragistics.Win.Misc.UltraDropDownButton = ctrl
                    If udd.AccessibleDescription = in_AccessibleDescription Then
                        Return udd
                    End If
                End If
            Next

            ' No match returns Nothing, which Main_KEY_DOWN treats as no move.
            Return Nothing

        Catch ex As Exception
            mod_log_ErrorFileWrite("340004010" & vbNewLine & ex.ToString)
            ' Returns Nothing after logging, so a failure here also leaves focus unchanged.
            Return Nothing
        End Try
    End Function

#End Region


End Class
