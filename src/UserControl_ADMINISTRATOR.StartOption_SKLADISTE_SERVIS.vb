' Entry points for the warehouse (skladiste) and service (servis) options of the partial
' UserControl_ADMINISTRATOR. Most options either collect input in modal dialogs and then hand off
' to a background job, or open a settings form directly. The background options share one
' sequence: fill the class-level Param_Input_1/2/3 fields, call SetView_PLEASE_WAIT, set
' Current_BWindex to a per-option number, then assign a new BackgroundWorker to bw_main and start
' it. Those fields must therefore be set before RunWorkerAsync. Date ranges come from the shared
' mod_STARTUP.memFrm_Izvj_SelectPeriod dialog and are widened to whole days, and every method
' wraps any exception in a new one whose message begins with a code string.
Imports Infragistics.Win.UltraWinGrid
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_CONSTANTS

Imports Newtonsoft.Json

Imports System.Data.Common


Imports BluePOSM.mod_POINT_OF_SALE
Imports BluePOSM.mod_CUSTOM
Imports BluePOSM.frm_Pub_MESSAGEBOX_TIMER

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Lets the user pick one active article and stores it in Param_Input_3, then asks for a period
    ''' and starts background job 322 with that period in Param_Input_1/2. Cancelling either dialog
    ''' ends the option without starting a job.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_ZPC_ZA_ARTIKAL()
        Try

            '----------------------------------------------------
            'Odabir artikla za koji unosimo ZPC
            '------------------------
            Dim ArtikliListFind As cls_osn_ARTIKAL_List
            ' The filter is active articles (ar_is_active = 1) with ar_kat_id_fk = 1, the same
            ' filter the archive opening-state option uses for both of its lists.
            ArtikliListFind = New cls_osn_ARTIKAL_List
            ArtikliListFind.Query_ar_is_active = 1
            ArtikliListFind.Query_ar_kat_id_fk = 1

            ' The query returns a list object that replaces the one built above, and its
            ' Lista_DView feeds the selection grid.
            ArtikliListFind = mod_CONFIGURATION.var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ArtikliListFind)

            Dim frm_select_ARTIKAL As frm_Pub_LIST_SELECT_MEDIUM
            frm_select_ARTIKAL = New frm_Pub_LIST_SELECT_MEDIUM
            frm_select_ARTIKAL.enum_FormSelectMedData = Enum_SelectListMedium.ARTIKLI
            frm_select_ARTIKAL.SetData(ArtikliListFind.Lista_DView)

            frm_select_ARTIKAL.ShowDialog()

            ' Refresh and DoEvents let the control repaint the area the closed dialog covered
            ' before the next dialog or the wait view appears.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ' Only an OK close of the selection form continues, and sel_Row is then read as the
            ' chosen row.
            If frm_select_ARTIKAL.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Dim var_pom_Artikal As cls_osn_ARTIKAL_Item
                var_pom_Artikal = New cls_osn_ARTIKAL_Item

                ' Each field is read by column name from the selected grid row and passed through
                ' the DB-to-app converters, so every column name used here must exist in the view
                ' returned by DBase_Get_ARTIKLI_LISTA.
                var_pom_Artikal.id = mod_convert_data_DB_To_APP_Get_INTEGER(frm_select_ARTIKAL.sel_Row.Cells("ar_id_pk").Value)
                var_pom_Artikal.sifra = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_ARTIKAL.sel_Row.Cells("ar_sifra").Value)
                var_pom_Artikal.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_ARTIKAL.sel_Row.Cells("ar_kpd_sifra").Value)
                var_pom_Artikal.barcode = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_ARTIKAL.sel_Row.Cells("ar_barcode").Value)
                var_pom_Artikal.naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_ARTIKAL.sel_Row.Cells("ar_naziv").Value)
                var_pom_Artikal.jmj = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_ARTIKAL.sel_Row.Cells("ar_jmj").Value)
                var_pom_Artikal.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(frm_select_ARTIKAL.sel_Row.Cells("ar_pdv_fk").Value)
                var_pom_Artikal.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_ARTIKAL.sel_Row.Cells("gpdv_name").Value)
                var_pom_Artikal.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_ARTIKAL.sel_Row.Cells("gpdv_postotak").Value)
                var_pom_Artikal.pdv_type = mod_convert_data_DB_To_APP_Get_INTEGER(frm_select_ARTIKAL.sel_Row.Cells("gpdv_type").Value)
                var_pom_Artikal.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(frm_select_ARTIKAL.sel_Row.Cells("ar_grupa_fk").Value)
                var_pom_Artikal.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_ARTIKAL.sel_Row.Cells("ga_name").Value)
                var_pom_Artikal.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_ARTIKAL.sel_Row.Cells("ar_cijena_vpc").Value)
                var_pom_Artikal.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_ARTIKAL.sel_Row.Cells("ar_cijena_mpc_1").Value)
                var_pom_Artikal.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_ARTIKAL.sel_Row.Cells("ar_cijena_mpc_2").Value)
                var_pom_Artikal.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_ARTIKAL.sel_Row.Cells("ar_cijena_mpc_3").Value)
                var_pom_Artikal.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_ARTIKAL.sel_Row.Cells("ar_min_kol").Value)
                var_pom_Artikal.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_ARTIKAL.sel_Row.Cells("ar_povratna_naknada").Value)

                ' Param_Input_3 is assigned before the period dialog, so it stays set even when
                ' that dialog is cancelled and no job starts.
                Param_Input_3 = var_pom_Artikal
                '------------------------
                '----------------------------------------------------

                '----------------------------------------------------
                'Odabir PERIODA za koji tarazimo
                '------------------------
                '------------------------
                'Dialog Period
                'Select Start Date/time and End Date/time
                '------------------------
                mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()

                ' The period form is a shared instance from mod_STARTUP, so its DialogResult and
                ' selected days are the ones from the showing just above.
                If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then

                    Dim Obj As DateTime
                    Obj = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                    Dim StartY As Integer = Obj.Year
                    Dim StartM As Integer = Obj.Month
                    Dim StartD As Integer = Obj.Day

                    Dim Obj2 As DateTime
                    Obj2 = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                    Dim EndY As Integer = Obj2.Year
                    Dim EndM As Integer = Obj2.Month
                    Dim EndD As Integer = Obj2.Day

                    ' Only the calendar parts are kept, so the start becomes 00:00:00 and the end
                    ' 23:59:59 of the chosen days. A start picked at 14:30 and an end picked at
                    ' 09:10 two days later therefore give a range covering all three full days.
                    Param_Input_1 = New DateTime(StartY, StartM, StartD, 0, 0, 0)
                    Param_Input_2 = New DateTime(EndY, EndM, EndD, 23, 59, 59)
                    '------------------------
                    '----------------------------------------------------

                    Call SetView_PLEASE_WAIT()
                    ' The job number is set before RunWorkerAsync, and SetView_PLEASE_WAIT runs
                    ' first so the wait view is already shown when the worker starts.
                    Current_BWindex = 322
                    bw_main = New System.ComponentModel.BackgroundWorker
                    bw_main.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            ' The new exception carries a code string plus ex.Message, and passes on
            ' ex.InnerException rather than ex, so ex's own type and stack trace are not attached
            ' to it.
            Throw New Exception("Throw...22330063" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts background job 315 with no dialog. The Param_Input fields are not touched here, so
    ''' they keep whatever an earlier option left in them.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_POCETNO_STANJE()
        Try
            Call SetView_PLEASE_WAIT()
            Current_BWindex = 315
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22234230082" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts background job 316 directly, with no dialog and no parameters set.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_NARUDZBENICE_UPIS()
        Try
            Call SetView_PLEASE_WAIT()
            Current_BWindex = 316
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...2223645332" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a period and starts background job 317 with it in Param_Input_1/2. Cancelling the
    ''' period dialog starts nothing.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_NARUDZBENICE()
        Try
            '------------------------
            'Dialog Period
            'Select Start Date/time and End Date/time
            '------------------------
            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()

            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim Obj As DateTime
                Obj = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim StartY As Integer = Obj.Year
                Dim StartM As Integer = Obj.Month
                Dim StartD As Integer = Obj.Day

                Dim Obj2 As DateTime
                Obj2 = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Dim EndY As Integer = Obj2.Year
                Dim EndM As Integer = Obj2.Month
                Dim EndD As Integer = Obj2.Day

                ' Uses the same whole-day widening as the ZPC option: the start at 00:00:00 and
                ' the end at 23:59:59.
                Param_Input_1 = New DateTime(StartY, StartM, StartD, 0, 0, 0)
                Param_Input_2 = New DateTime(EndY, EndM, EndD, 23, 59, 59)
                '------------------------

                Call SetView_PLEASE_WAIT()
                Current_BWindex = 317
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' Shares its code string with the order-entry option, so the message alone does not
            ' tell which of the two failed.
            Throw New Exception("Throw...2223645332" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts background job 318 directly.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_NEUSKLADJENI_ARTIKLI()
        Try
            Call SetView_PLEASE_WAIT()
            Current_BWindex = 318
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...2223424682" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts background job 319 directly, with no confirmation dialog.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_AUTO_KREIRANJE_ZPC()
        Try
            Call SetView_PLEASE_WAIT()
            Current_BWindex = 319
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22654682" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Shows an explanation as a question box and starts background job 320 only when the answer is
    ''' OK.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_ANALIZA_SKLADISTA()
        Try
            '----------------------------------------------------
            'Objasnjenje
            '----------------------------------------------------
            Dim frm_Message As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.str_UC_Admin_MsgBox_Ask_ANALIZA_SKLADISTA, mod_CONSTANTS.Enum_MessageBox.MSG_QUESTION)
            frm_Message.ShowDialog()
            ' Any result other than OK returns before the wait view is shown, so the control stays
            ' as it was.
            If frm_Message.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            '----------------------------------------------------

            Call SetView_PLEASE_WAIT()
            Current_BWindex = 320
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...9784645554" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the orders option: a period dialog fills Param_Input_1/2, and background job 321
    ''' starts only on OK.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_ANALIZA_KNJIGA_POPISA_SKLADISTE()
        Try
            '------------------------
            'Dialog Period
            'Select Start Date/time and End Date/time
            '------------------------
            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()

            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim Obj As DateTime
                Obj = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim StartY As Integer = Obj.Year
                Dim StartM As Integer = Obj.Month
                Dim StartD As Integer = Obj.Day

                Dim Obj2 As DateTime
                Obj2 = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Dim EndY As Integer = Obj2.Year
                Dim EndM As Integer = Obj2.Month
                Dim EndD As Integer = Obj2.Day

                ' Whole-day widening: the start at 00:00:00 and the end at 23:59:59.
                Param_Input_1 = New DateTime(StartY, StartM, StartD, 0, 0, 0)
                Param_Input_2 = New DateTime(EndY, EndM, EndD, 23, 59, 59)
                '------------------------

                Call SetView_PLEASE_WAIT()
                Current_BWindex = 321
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...245535672" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an opening warehouse state in the current database from another, chosen database. It
    ''' loads active articles from both databases, runs a progress job against the chosen one, lets
    ''' the user review the result and reports the outcome. Choosing the current database again
    ''' stops the option with an error message.
    ''' </summary>
    Public Sub StartOption_SKLADISTE_POCETNO_STANJE_ARHIVA()
        Try
            '------------------------------
            'PITANJE KOJI DBASE ZELIMO DA POSTANE Current Working DataBaSe
            'Pa u njemu radimo kreiranje PocetnogStanja iz prosle godine.
            '------------------------------

            '------------------------
            Dim frm_choose_Database As frm_Dbase_DATABASE_List
            ' The list form gets all configured databases plus the current settings, which lets it
            ' report through IsNewDBselected whether a different database was picked.
            frm_choose_Database = New frm_Dbase_DATABASE_List
            frm_choose_Database.DisplayData(mod_CONFIGURATION.var_Databases_DTable, mod_CONFIGURATION.var_Config_DBASE)
            frm_choose_Database.ShowDialog()

            ' Cancelling the database list ends the option with no message.
            If frm_choose_Database.DialogResult = Windows.Forms.DialogResult.OK Then
                If frm_choose_Database.IsNewDBselected = True Then
                    'Pronald je bilo koji dbase OSIM trenutno selektiranog

                    Dim NewDBSett As cls_settings_dbase = frm_choose_Database.NewDBBSettings

                    Dim NewDBase As cls_db_DATABASE
                    ' A separate database object is built from the chosen settings, while the
                    ' global var_DatabaseObject stays on the current database.
                    NewDBase = New cls_db_DATABASE(NewDBSett)

                    '------------------------
                    Dim ArtikliListFind_NewDBase As cls_osn_ARTIKAL_List
                    ' The source article list uses the same active, ar_kat_id_fk = 1 filter, read
                    ' from the chosen database.
                    ArtikliListFind_NewDBase = New cls_osn_ARTIKAL_List
                    ArtikliListFind_NewDBase.Query_ar_is_active = 1
                    ArtikliListFind_NewDBase.Query_ar_kat_id_fk = 1

                    ArtikliListFind_NewDBase = NewDBase.DBase_Get_ARTIKLI_LISTA(ArtikliListFind_NewDBase)
                    '------------------------

                    '------------------------
                    'Sada ucitamo i trenutnu listu artikala
                    '------------------------

                    Dim ArtikliListFind_CurrentDBase As cls_osn_ARTIKAL_List
                    ArtikliListFind_CurrentDBase = New cls_osn_ARTIKAL_List
                    ArtikliListFind_CurrentDBase.Query_ar_is_active = 1
                    ArtikliListFind_CurrentDBase.Query_ar_kat_id_fk = 1

                    ' The destination article list is read from the current database with the same
                    ' filter, so both tables describe comparable article sets.
                    ArtikliListFind_CurrentDBase = mod_CONFIGURATION.var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ArtikliListFind_CurrentDBase)

                    '------------------------
                    'Dobili smo oba wobject liste
                    '------------------------

                    Dim Pocetno_Obj As cls_man_SKLADISTE_POCETNO_STANJE_Item
                    Pocetno_Obj = New cls_man_SKLADISTE_POCETNO_STANJE_Item
                    ' The period runs from a fixed early lower bound to the last second of the
                    ' chosen database's CurrentBussinessYear. For business year N, the end is
                    ' 23:59:59 on the last day of year N.
                    Pocetno_Obj.DateStart = New Date(2000, 1, 1)
                    Pocetno_Obj.DateEnd = New Date(NewDBSett.CurrentBussinessYear, 12, 31, 23, 59, 59)
                    ' DTable_Artikli holds the source (chosen database) articles and
                    ' Artikli_Destination_DataTable holds the current database's articles.
                    Pocetno_Obj.DTable_Artikli = ArtikliListFind_NewDBase.Lista_DTable
                    Pocetno_Obj.Artikli_Destination_DataTable = ArtikliListFind_CurrentDBase.Lista_DTable

                    Dim frm_Upis_Pocetnog As frm_Pub_WAIT_BW_PROGRESS
                    ' The progress form runs the SKLADISTE_STANJE_POCETNO_STANJE job against
                    ' NewDBase with Pocetno_Obj as input. After it closes, Var_ErrorDescription
                    ' and v_ResultObj are read from it.
                    frm_Upis_Pocetnog = New frm_Pub_WAIT_BW_PROGRESS(mod_CONSTANTS.Enum_DB_Wait_With_Progress.SKLADISTE_STANJE_POCETNO_STANJE, NewDBase, mod_LANGUAGE.str_UC_Admin_WaitMsg_STANJE_SKLADISTA_ARHIVA, Pocetno_Obj)
                    frm_Upis_Pocetnog.ShowDialog()

                    ' An empty error description is taken as success; any text sends control to
                    ' the error box below.
                    If frm_Upis_Pocetnog.Var_ErrorDescription = "" Then

                        Dim Pocetno_Result As cls_man_SKLADISTE_POCETNO_STANJE_Item
                        Pocetno_Result = New cls_man_SKLADISTE_POCETNO_STANJE_Item
                        Pocetno_Result = frm_Upis_Pocetnog.v_ResultObj

                        'Moraju se setatio ovdje DBaze (znaju, imaju... ali to je kompleksna logika koju ne zelimo da prikazemo korisniku... pa ovdje podesavamo to...)
                        Pocetno_Result.Database_name_Source = NewDBSett.DBase_DBASE_NAME
                        Pocetno_Result.Database_name_Destination = mod_CONFIGURATION.var_Config_DBASE.DBase_DBASE_NAME

                        Dim frm_Manag_PocetnoStanje As frm_Manag_SKLADISTE_POCETNO_STANJE_Item
                        frm_Manag_PocetnoStanje = New frm_Manag_SKLADISTE_POCETNO_STANJE_Item
                        ' The manage form gets both database settings before SetData: the chosen
                        ' database as ORIG and the current one as DEST.
                        frm_Manag_PocetnoStanje.Current_DB_Settings_ORIG = NewDBSett
                        frm_Manag_PocetnoStanje.Current_DB_Settings_DEST = mod_CONFIGURATION.var_Config_DBASE
                        frm_Manag_PocetnoStanje.SetData(Pocetno_Result)
                        frm_Manag_PocetnoStanje.ShowDialog()

                        ' Only an OK close of the manage form shows the created message; any other
                        ' close ends silently.
                        If frm_Manag_PocetnoStanje.DialogResult = Windows.Forms.DialogResult.OK Then

                            Dim frm_Info_snimanje As frm_Pub_MESSAGEBOX
                            frm_Info_snimanje = New frm_Pub_MESSAGEBOX(mod_LANGUAGE.str_UC_Admin_MsgBox_Mat_PocetnoStanje_Kreirano, mod_CONSTANTS.Enum_MessageBox.MSG_INFO)
                            frm_Info_snimanje.ShowDialog()
                        End If

                    Else
                        'frm_Upis_Pocetnog.Var_ErrorDescription <> "" 

                        Dim frm_Info_Error As frm_Pub_MESSAGEBOX
                        ' The progress job's error text is shown unchanged in an error box.
                        frm_Info_Error = New frm_Pub_MESSAGEBOX(frm_Upis_Pocetnog.Var_ErrorDescription, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                        frm_Info_Error.ShowDialog()

                    End If

                Else

                    'Obavjestimo korisnika da je to trenutna baza

                    Dim frm_Error_PocStanjeIstaPoslGod As frm_Pub_MESSAGEBOX
                    ' Reached when the list closed with OK but IsNewDBselected is False, meaning
                    ' the current database itself was chosen.
                    frm_Error_PocStanjeIstaPoslGod = New frm_Pub_MESSAGEBOX(mod_LANGUAGE.str_UC_Admin_MsgBox_ACTION_STOPPED_POC_STANJE_ISTA_POSL_GODINA, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    frm_Error_PocStanjeIstaPoslGod.ShowDialog()

                End If

            End If

        Catch ex As Exception
            Throw New Exception("Throw...253443453" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a period, widens it to whole days and starts background job 416; a cancel starts
    ''' nothing.
    ''' </summary>
    Public Sub StartOption_SERVIS_START_TIME_LOG()
        Try
            '------------------------
            'Dialog Period
            'Select Start Date/time and End Date/time
            '------------------------
            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()

            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim Obj As DateTime
                Obj = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim StartY As Integer = Obj.Year
                Dim StartM As Integer = Obj.Month
                Dim StartD As Integer = Obj.Day

                Dim Obj2 As DateTime
                Obj2 = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Dim EndY As Integer = Obj2.Year
                Dim EndM As Integer = Obj2.Month
                Dim EndD As Integer = Obj2.Day

                Param_Input_1 = New DateTime(StartY, StartM, StartD, 0, 0, 0)
                Param_Input_2 = New DateTime(EndY, EndM, EndD, 23, 59, 59)
                '------------------------

                Call SetView_PLEASE_WAIT()
                ' The job number is set before the new worker starts, matching the other period
                ' options.
                Current_BWindex = 416
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...2233321232" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts background job 417 directly.
    ''' </summary>
    Public Sub StartOption_SERVIS_DNEVNI_POLOG()
        Try
            Call SetView_PLEASE_WAIT()
            Current_BWindex = 417
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22330081" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Only opens the system discount info form modally; no shared state is set.
    ''' </summary>
    Public Sub StartOption_SERVIS_AUTO_SISTEMSKI_POPUST()
        Try
            Dim frm_Popust_info As frm_Service_Info_SISTEMSKI_POPUST
            frm_Popust_info = New frm_Service_Info_SISTEMSKI_POPUST
            frm_Popust_info.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22330084" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces one article with another across warehouse documents. The user picks the current and
    ''' new articles, the current article's card quantities are loaded for display, and after a
    ''' confirming OK the database call runs and a done message is shown.
    ''' </summary>
    Public Sub StartOption_SERVIS_AUTO_ZAMJENA_ARTIKALA()
        Try
            '-----------------------------
            'Odaberemo artikal koji mjenjamo
            '-----------------------------
            Dim frm_ZamjenaArtikla_Query As frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query
            frm_ZamjenaArtikla_Query = New frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query
            frm_ZamjenaArtikla_Query.ShowDialog()

            If frm_ZamjenaArtikla_Query.DialogResult = Windows.Forms.DialogResult.OK Then

                '------------------------------
                'Obj Definition
                '------------------------------
                Dim ZamjenaArtikala_Obj As cls_ser_ZAMJENA_ARTIKLA
                ZamjenaArtikala_Obj = New cls_ser_ZAMJENA_ARTIKLA
                ' Both articles are read from the query form only after it closed with OK.
                ZamjenaArtikala_Obj.Obj_Artikal_CURRENT = frm_ZamjenaArtikla_Query.Obj_Artikal_CURRENT
                ZamjenaArtikala_Obj.Obj_Artikal_NEW = frm_ZamjenaArtikla_Query.Obj_Artikal_NEW

                '------------------------------
                'Ucitamo kolicine sa skladisne kartice artikla
                '------------------------------
                Dim var_StartDate As DateTime
                ' With these fixed bounds, the card is read over the whole span between them, so
                ' the quantities below are totals for that span rather than for a user-chosen
                ' period.
                var_StartDate = New Date(2000, 1, 1)
                Dim var_EndDate As DateTime
                var_EndDate = New Date(2100, 1, 1)

                Dim Skladiste_Counter As cls_sklad_REPORT_Kartica_Artikla
                ' The card is read only for the current article's id; the new article's card is
                ' not read here.
                Skladiste_Counter = mod_CONFIGURATION.var_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(var_StartDate, var_EndDate, ZamjenaArtikala_Obj.Obj_Artikal_CURRENT.id)

                ' The primke, izdatnice, ZPC and inventure quantities are copied onto the
                ' replacement object so the confirmation form can show them.
                ZamjenaArtikala_Obj.var_kolicina_primke = Skladiste_Counter.var_period_count_Primke_KOLICINA
                ZamjenaArtikala_Obj.var_kolicina_izdatnice = Skladiste_Counter.var_period_count_Izdatnice_KOLICINA
                ZamjenaArtikala_Obj.var_kolicina_ZPC = Skladiste_Counter.var_period_count_ZPC_KOLICINA
                ZamjenaArtikala_Obj.var_kolicina_inventure = Skladiste_Counter.var_period_count_Inventure_KOLICINA

                '------------------------------
                'Obavjestimo korisnika sta sve ce se uraditi...
                '------------------------------
                Dim frm_ZamjenaArtikla_Main As frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Main
                frm_ZamjenaArtikla_Main = New frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Main
                frm_ZamjenaArtikla_Main.SetData(ZamjenaArtikala_Obj)
                frm_ZamjenaArtikla_Main.ShowDialog()

                If frm_ZamjenaArtikla_Main.DialogResult = Windows.Forms.DialogResult.OK Then

                    ' The replacement is written only after the confirmation form closes with OK.
                    ' If this call throws, the done message is skipped and the catch rewraps the
                    ' error.
                    mod_CONFIGURATION.var_DatabaseObject.DBase_Skladiste_Set_ZAMJENA_ARTIKLA_SKLAD_DOKUMENTI(ZamjenaArtikala_Obj)

                    Dim frm_msgInfo As frm_Pub_MESSAGEBOX
                    frm_msgInfo = New frm_Pub_MESSAGEBOX(mod_LANGUAGE.str_frm_ZamjenaArtikla_msgInfo_ZamjenaDoneOK, Enum_MessageBox.MSG_INFO)
                    frm_msgInfo.ShowDialog()

                End If

            End If


        Catch ex As Exception
            ' Uses the same code string as the system discount option.
            Throw New Exception("Throw...22330084" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Requires the super-admin password before opening the fiscalisation settings, then refreshes
    ''' the fiscal state shown elsewhere.
    ''' </summary>
    Public Sub StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_POSTAVKE()
        Try
            '-----------------------------
            'Check password
            '-----------------------------
            Dim frm_Change_Password As Integer = CInt(mod_INPUT.mod_Input_INSERT_INTEGER_WITH_PASSWORD_CHARS(-1, mod_LANGUAGE.frm_SistPos_MsgBox_SETTINGS_INSERT_PASSWORD, False))
            If frm_Change_Password = var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ' The comparison uses the integer's ToString, so leading zeros are lost: an input of
            ' 0123 is compared as 123 against str_CONFIG_SUPER_ADMIN_Password.
            If frm_Change_Password.ToString <> mod_CONFIGURATION.str_CONFIG_SUPER_ADMIN_Password Then

                ' A wrong password shows a timed error box and returns without opening the
                ' settings.
                Dim frm_wrong_password As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.frm_SistPos_MsgBox_WRONG_PASSWORD, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                frm_wrong_password.ShowDialog()
                Exit Sub

            End If
            '-----------------------------

            '-----------------------------
            'DIsplay information
            '-----------------------------
            Dim frm_Sett_Fiskal As frm_Service_Pod_Fiskal_SETTINGS = New frm_Service_Pod_Fiskal_SETTINGS
            ' DisplayCurrentConfig fills the form before it is shown modally.
            frm_Sett_Fiskal.DisplayCurrentConfig()
            frm_Sett_Fiskal.ShowDialog()
            ' After the form closes, three steps run in order: the parent redisplays fiscal info,
            ' the main form recounts unfiscalised receipts, and Set_FISKALIZACIJA2_Active updates
            ' the colour. Each step therefore runs after any change made in the form.
            var_parentForm.DisplayFiskalizacijaInfo()

            '----------------------------------------------
            'Makni i probaj ponovo br nefiskaliziranih racuna....
            '----------------------------------------------
            mod_STARTUP.memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()

            '-----------------------------
            'Update Color
            '-----------------------------
            Call Set_FISKALIZACIJA2_Active()

        Catch ex As Exception
            Throw New Exception("Throw...22330090" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_CERTIFIKAT()
        Try
            ' Certificate info is loaded before the modal form shows, and the parent's fiscal info
            ' is refreshed after it closes.
            Dim frm_Sett_Fiskal_CETRIFIKAT As frm_Service_Pod_Fiskal_CETRIFIKAT = New frm_Service_Pod_Fiskal_CETRIFIKAT
            frm_Sett_Fiskal_CETRIFIKAT.Display_Certifikat_Info()
            frm_Sett_Fiskal_CETRIFIKAT.ShowDialog()
            var_parentForm.DisplayFiskalizacijaInfo()
        Catch ex As Exception
            Throw New Exception("Throw...25353090" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_CERTIFIKAT_POSLUZITELJSKI()
        Try
            ' Works like the certificate option, but for the server certificate, and with no
            ' refresh of the parent's fiscal info afterwards.
            Dim frm_Sett_Fiskal_CETRIFIKAT_POSLUZITELJ As frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ = New frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ
            frm_Sett_Fiskal_CETRIFIKAT_POSLUZITELJ.Display_Certifikat_Info()
            frm_Sett_Fiskal_CETRIFIKAT_POSLUZITELJ.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...25656440" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_STATUS()
        Try
            ' The status form shows the current config before opening, and the parent's fiscal
            ' info is refreshed after it closes.
            Dim frm_Sett_Fiskal_STATUS As frm_Service_Pod_Fiskal_STATUS = New frm_Service_Pod_Fiskal_STATUS
            frm_Sett_Fiskal_STATUS.DisplayCurrentConfig()
            frm_Sett_Fiskal_STATUS.ShowDialog()
            var_parentForm.DisplayFiskalizacijaInfo()
        Catch ex As Exception
            Throw New Exception("Throw...2534324390" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_PODESAVANJE_COMPANY_LOGO()
        Try
            ' Opens the logo form with no setup beforehand.
            Dim frm_ispis_logo As frm_Service_Pod_Ispis_LOGO = New frm_Service_Pod_Ispis_LOGO
            frm_ispis_logo.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...223090012" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_PODESAVANJE_VAGA()
        Try
            Dim frm_Vaga As frm_Service_Pod_ExtUre_VAGA = New frm_Service_Pod_ExtUre_VAGA
            ' The scale form starts from the current varConfig_VAGA object.
            frm_Vaga.InitCurrentConfig(mod_CONFIGURATION.varConfig_VAGA)
            frm_Vaga.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...445776444" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_PODESAVANJE_POD_BAR_CODE_CITAC()

        Try
            '-----------------------------
            'FORMA
            '-----------------------------
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            Dim frm_Serial_Conf As frm_Service_Pod_ExtUre_BARKOD_SKENER = New frm_Service_Pod_ExtUre_BARKOD_SKENER
            ' The scanner form is initialised from varConfig_BARCODE_SCANNER.
            frm_Serial_Conf.InitCurrentConfig(mod_CONFIGURATION.varConfig_BARCODE_SCANNER)
            frm_Serial_Conf.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...445006564" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_PODESAVANJE_SKINS()
        Try
            Dim frm_Serial_skin As frm_Service_Pod_Dod_SKINOVI = New frm_Service_Pod_Dod_SKINOVI
            ' SetData receives the current varConfig_SKIN before the form shows.
            frm_Serial_skin.SetData(varConfig_SKIN)
            frm_Serial_skin.ShowDialog()
        Catch ex As Exception
            ' The code string is followed by a literal 33 in the message.
            Throw New Exception("Throw...3435544555" & "33" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_PODESAVANJE_DISPLAY_KUPAC()
        Try
            Dim frm_Serial_Display_Prodavac As frm_Service_Pod_ExtUre_DISPLAY_KUPAC = New frm_Service_Pod_ExtUre_DISPLAY_KUPAC
            ' The customer display form is initialised from varConfig_DISPLAY_KUPAC.
            frm_Serial_Display_Prodavac.InitCurrentConfig(mod_CONFIGURATION.varConfig_DISPLAY_KUPAC)
            frm_Serial_Display_Prodavac.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...445006584" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Copies this program's settings into the public variables of the BluePOSM_Pekara_Solsato
    ''' module, then opens that module's main form modally. Every variable is therefore set before
    ''' that form is created.
    ''' </summary>
    Public Sub StartOption_SERVIS_PODESAVANJE_EXTERNI_SUSTAVI_SOLSATO()
        Try

            '-----------------------------------------------------
            'Prewrite EXTERNE varijable BLUE POS M tipa
            '-----------------------------------------------------
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
                BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_PROGRAM_ID = mod_custom_SOLSATO_PROGRAM_ID
            ElseIf varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_PROGRAM_ID = mod_custom_SIFRA_OBJEKTA
            Else
                BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_PROGRAM_ID = mod_custom_SOLSATO_PROGRAM_ID
            End If
            '-----------------------------------------------------

            '-----------------------------------------------------
            'Set Var old Blue_Pos
            '-----------------------------------------------------
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_IS_DEMO = mod_custom_SOLSATO_IS_DEMO
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_BLUE_POS_TYPE = mod_CUSTOM.mod_custom_SOLSATO_PROGRAM_TYPE

            ' The module receives the current database's connection string, plus a separate
            ' external connection string from mod_CUSTOM.
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_CONN_STRING_BLUE_POS = mod_CONFIGURATION.var_Config_DBASE.v_CONNECTION_STRING
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_CONN_STRING_EXTERNAL = mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING

            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_IS_USED = 0                                  'o use account invidual work hour (defined by employee)
            ' Both work-hour periods get 0 as start and end, alongside the IS_USED flag of 0.
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_PERIOD_1_HOUR_START = 0
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_PERIOD_1_HOUR_END = 0
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_PERIOD_2_HOUR_START = 0
            BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_WorkHour_PERIOD_2_HOUR_END = 0
            '------------------------------------------

            '--------------------------------------
            'Create&Show Login Screen
            '--------------------------------------
            Dim frmMain As New BluePOSM_Pekara_Solsato.frm_pub_MAIN
            ' The form is shown borderless and modally, so this option returns only after it
            ' closes.
            frmMain.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmMain.ShowDialog()
            '------------------------------------------


        Catch ex As Exception
            Throw New Exception("Throw...23423456584" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


End Class
