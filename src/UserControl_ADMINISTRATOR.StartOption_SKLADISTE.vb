Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.ComponentModel

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Starts job 410 with no dialog. It builds a query object with the SVI_RACUNI_ZA_TVRTKE list
    ''' kind over a fixed, wide date range and passes it to the run through Param_Input_1.
    ''' </summary>
    Sub StartOption_MANAGEMENT_E_RACUN_LISTA_TRANSAKCIJSKI_RACUNI_ZA_TVRTKE()
        Try
            ' A fresh query object is built on each call, so no filter from an earlier run is
            ' carried into this one.
            Dim LocalQueryObject As New cls_preg_Racuni_FISK2
            ' The fixed range from the year 2000 to 2100 means the list is not limited by a chosen
            ' period.
            LocalQueryObject.Query_Day_START = New Date(2000, 1, 1)
            LocalQueryObject.Query_Day_END = New Date(2100, 1, 1)
            ' The list kind here and the status 3 below are passed on as they are. Their effect
            ' lies with the code that reads the query object.
            LocalQueryObject.var_Enum_ERacun_List = Enum_ERACUN_LIST.SVI_RACUNI_ZA_TVRTKE

            LocalQueryObject.Query_STATUS = 3

            ' Here the query object replaces whatever Param_Input_1 held. The other parameter
            ' slots are left as they were.
            Me.Param_Input_1 = LocalQueryObject
            ' The wait view is shown on the UI thread before any background work begins.
            Me.SetView_PLEASE_WAIT()
            ' Every option in this class sets its parameter slots and Current_BWindex before
            ' RunWorkerAsync, so both are in place before the worker's DoWork can run.
            Me.Current_BWindex = 410
            ' bw_main is declared WithEvents, so assigning a new worker moves every Handles
            ' bw_main handler onto it and off the previous one. A run still going on the old
            ' worker then finishes with no handler attached. Because the worker is new each time,
            ' RunWorkerAsync cannot fail for being busy.
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            ' The new exception copies ex.Message and passes ex.InnerException, so the caught
            ' exception's type and stack trace are not carried on. The numeric tag marks where it
            ' was thrown. Only setup failures arrive here, because the worker's own work runs
            ' after RunWorkerAsync returns.
            Throw New Exception("Throw...235665464" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


#Region "SKLADISTE - PRIMKE"

    ''' <summary>
    ''' Entry options set no parameter slots, so the slots keep their previous contents.
    ''' </summary>
    Sub StartOption_SKLADISTE_PRIMKE_UPIS()
        Try
            Me.SetView_PLEASE_WAIT()
            ' The entry options use their own job codes (300, 302, 305, 313), separate from the
            ' list jobs of the same area, and none of them opens a dialog.
            Me.Current_BWindex = 300
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330062" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub


    ''' <summary>
    ''' Lists receipts for a chosen period. After the period dialog, a two-choice dialog picks
    ''' either all suppliers or one supplier. Both paths start job 301 and differ only in
    ''' Param_Input_4 and Param_Input_5.
    ''' </summary>
    Sub StartOption_SKLADISTE_PRIMKE()
        Try
            ' The period form is one shared instance. A form shown with ShowDialog is hidden, not
            ' disposed, when it closes, so this option and the others can show it again.
            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()
            ' Any result other than OK, including closing the window, leaves every slot unchanged
            ' and starts nothing.
            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' Only the date parts of the chosen values are used below, so any time they carry is
            ' dropped.
            Dim DaySelectStart As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Dim DaySelectEnd As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
            ' The chosen period is widened to whole days. A choice of 1.3. to 5.3. becomes 1.3.
            ' 00:00:00 through 5.3. 23:59:59.
            Me.Param_Input_1 = New Date(DaySelectStart.Year, DaySelectStart.Month, DaySelectStart.Day, 0, 0, 0)
            Me.Param_Input_2 = New Date(DaySelectEnd.Year, DaySelectEnd.Month, DaySelectEnd.Day, 23, 59, 59)
            ' False goes with real dates here. The _ALL variant uses the same job code with True
            ' and both dates set to Nothing.
            Me.Param_Input_3 = False

            ' Using disposes the choice dialog at End Using. It is also disposed when an Exit Sub
            ' or an exception leaves the block from inside.
            Using LocalFormTWO As New frm_Input_TWO_OPTIONS("OPCIJA ZA LISTU PRIMKI", "SVE PRIMKE U PERIODU", "PRIMKE ODABRANOG DOBAVLJAČA U PERIODU")
            LocalFormTWO.ShowDialog()
            ' This repaints the area the closed dialog covered before the next dialog or database
            ' read holds the UI thread.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ' Yes and No each lead to a run. Any other result falls to the Else branch and exits,
            ' with the dates already stored.
            If LocalFormTWO.DialogResult = Windows.Forms.DialogResult.Yes Then
                'SVE PRIMKE U PERIODU
                Me.Param_Input_4 = -1
                Me.Param_Input_5 = ""
                Me.SetView_PLEASE_WAIT()
                Me.Current_BWindex = 301
                Me.bw_main = New System.ComponentModel.BackgroundWorker()
                Me.bw_main.RunWorkerAsync()

            ElseIf LocalFormTWO.DialogResult = Windows.Forms.DialogResult.No Then
                'PRIMKE ODABRANOG DOBAVLJACA U PERIODU...
                Dim QueryObject_DOBAVLJACI As cls_osn_DOBAVLJAC_List = mod_CONFIGURATION.var_DatabaseObject.DBase_Get_DOBAVLJACI_LISTA()
                Dim LocalList As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
                LocalList.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.DOBAVLJACI
                LocalList.SetData(QueryObject_DOBAVLJACI.Lista_DView)
                LocalList.ShowDialog()
                Me.Refresh()
                System.Windows.Forms.Application.DoEvents()
                ' Cancelling the supplier list starts nothing, but the dates in Param_Input_1 to 3
                ' are already replaced.
                If Not LocalList.DialogResult = Windows.Forms.DialogResult.OK Then Exit Sub
                ' The id and name are taken from the selected row by the column names do_id_pk and
                ' do_name, through the project's conversion helpers.
                Dim rValue_DO_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(LocalList.sel_Row.Cells("do_id_pk").Value)
                Dim rValue_DO_Naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(LocalList.sel_Row.Cells("do_name").Value)

                ' Only on this path do slots 4 and 5 hold a real supplier. The period in slots 1
                ' to 3 is the one chosen at the top of the method.
                Me.Param_Input_4 = rValue_DO_ID
                Me.Param_Input_5 = rValue_DO_Naziv
                Me.SetView_PLEASE_WAIT()
                Me.Current_BWindex = 301
                Me.bw_main = New System.ComponentModel.BackgroundWorker()
                Me.bw_main.RunWorkerAsync()

            Else
                ' Cancel or a closed window ends here, and End Using still disposes the dialog.
                Exit Sub
            End If
            End Using

        Catch ex As Exception
            Throw New Exception("Throw...22330063" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub



    ''' <summary>
    ''' Lists every receipt with no period. Unlike the other _ALL options, it also resets slots 4
    ''' and 5, so no supplier from an earlier run carries over.
    ''' </summary>
    Sub StartOption_SKLADISTE_PRIMKE_ALL()
        Try
            ' No period is given, so both date slots are Nothing and must not be read as dates for
            ' this run.
            Me.Param_Input_1 = Nothing
            Me.Param_Input_2 = Nothing
            ' True marks this run as having no period, while the dated options store False.
            Me.Param_Input_3 = True
            Me.Param_Input_4 = -1
            Me.Param_Input_5 = ""
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 301
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...25675673" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "SKLADISTE - IZDATNICE"

    ''' <summary>
    ''' Starts job 302 with no dialog and without setting any slot.
    ''' </summary>
    Sub StartOption_SKLADISTE_IZDATNICE_UPIS()
        Try
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 302
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330066" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub


    ''' <summary>
    ''' Period variant of job 303. Its _ALL twin below uses the same code, with True and no dates.
    ''' </summary>
    Sub StartOption_SKLADISTE_IZDATNICE()
        Try
            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()
            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim DaySelectStart As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Dim DaySelectEnd As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
            ' As in the receipts list, a choice from day A to day B becomes A 00:00:00 through B
            ' 23:59:59. Records on the last day therefore count up to its final whole second.
            Me.Param_Input_1 = New Date(DaySelectStart.Year, DaySelectStart.Month, DaySelectStart.Day, 0, 0, 0)
            Me.Param_Input_2 = New Date(DaySelectEnd.Year, DaySelectEnd.Month, DaySelectEnd.Day, 23, 59, 59)
            Me.Param_Input_3 = False

            ' Param_Input_4 and Param_Input_5 are not set here and keep whatever an earlier option
            ' stored.
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 303
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330067" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub


    ''' <summary>
    ''' Works like the period variant, but slots 1 and 2 are Nothing and slot 3 is True. Slots 4 and
    ''' 5 are not touched here either.
    ''' </summary>
    Sub StartOption_SKLADISTE_IZDATNICE_ALL()
        Try
            Me.Param_Input_1 = Nothing
            Me.Param_Input_2 = Nothing
            Me.Param_Input_3 = True

            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 303
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330067" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub

#End Region

#Region "SKLADISTE - INVENTURE"

    ''' <summary>
    ''' Period variant of job 304. It is built like the other period lists: whole days, with False
    ''' in Param_Input_3.
    ''' </summary>
    Sub StartOption_SKLADISTE_INVENTURE()
        Try
            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()
            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim DaySelectStart As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Dim DaySelectEnd As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
            Me.Param_Input_1 = New Date(DaySelectStart.Year, DaySelectStart.Month, DaySelectStart.Day, 0, 0, 0)
            Me.Param_Input_2 = New Date(DaySelectEnd.Year, DaySelectEnd.Month, DaySelectEnd.Day, 23, 59, 59)
            Me.Param_Input_3 = False
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 304
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22361067" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub


    ''' <summary>
    ''' All-records variant of job 304, following the same slot pattern as the other _ALL options.
    ''' </summary>
    Sub StartOption_SKLADISTE_INVENTURE_ALL()
        Try
            Me.Param_Input_1 = Nothing
            Me.Param_Input_2 = Nothing
            Me.Param_Input_3 = True

            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 304
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22644457" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub


    ''' <summary>
    ''' Starts job 305 with no dialog and without setting any slot.
    ''' </summary>
    Sub StartOption_SKLADISTE_INVENTURE_UPIS()
        Try
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 305
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...66230062" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub

#End Region

#Region "SKLADISTE - STANJE SKLADISTA"

    ''' <summary>
    ''' Runs three steps in a fixed order: pick an item, store it, then pick a period. Job 311
    ''' starts only if both dialogs end with OK.
    ''' </summary>
    Sub StartOption_SKLADISTE_KARTICA_ARTIKLA()
        Try
            'OVDJE CE BITI ODABIR ARTIKLA...
            Dim LocalQuery As New cls_osn_ARTIKAL_List
            ' Both filter fields are set before the read. The same object is handed to
            ' DBase_Get_ARTIKLI_LISTA, and the variable is then replaced by the object it returns.
            LocalQuery.Query_ar_is_active = 1
            LocalQuery.Query_ar_kat_id_fk = 1
            LocalQuery = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(LocalQuery)
            Dim LocalListData As New frm_Pub_LIST_SELECT_MEDIUM
            LocalListData.enum_FormSelectMedData = Enum_SelectListMedium.ARTIKLI
            LocalListData.SetData(LocalQuery.Lista_DView)
            ' The item list is modal, so nothing below runs until it closes.
            LocalListData.ShowDialog()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ' Cancelling the item list leaves all parameter slots untouched and starts nothing.
            If Not LocalListData.DialogResult = Windows.Forms.DialogResult.OK Then Exit Sub
            ' A new item object is filled from the selected row, one grid column per field. The
            ' column names must match those in the list view that the read returned.
            Dim OBJ_data As New cls_osn_ARTIKAL_Item
            OBJ_data.id = mod_convert_data_DB_To_APP_Get_INTEGER(LocalListData.sel_Row.Cells("ar_id_pk").Value)
            OBJ_data.naziv = mod_convert_data_DB_To_APP_Get_TEXT(LocalListData.sel_Row.Cells("ar_naziv").Value)
            OBJ_data.jmj = mod_convert_data_DB_To_APP_Get_TEXT(LocalListData.sel_Row.Cells("ar_jmj").Value)
            OBJ_data.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(LocalListData.sel_Row.Cells("ar_pdv_fk").Value)
            OBJ_data.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(LocalListData.sel_Row.Cells("gpdv_name").Value)
            OBJ_data.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(LocalListData.sel_Row.Cells("gpdv_postotak").Value)
            OBJ_data.pdv_type = mod_convert_data_DB_To_APP_Get_INTEGER(LocalListData.sel_Row.Cells("gpdv_type").Value)
            OBJ_data.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(LocalListData.sel_Row.Cells("ar_grupa_fk").Value)
            OBJ_data.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(LocalListData.sel_Row.Cells("ga_name").Value)
            OBJ_data.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(LocalListData.sel_Row.Cells("ar_cijena_vpc").Value)
            OBJ_data.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(LocalListData.sel_Row.Cells("ar_cijena_mpc_1").Value)
            OBJ_data.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(LocalListData.sel_Row.Cells("ar_cijena_mpc_2").Value)
            OBJ_data.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(LocalListData.sel_Row.Cells("ar_cijena_mpc_3").Value)
            OBJ_data.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(LocalListData.sel_Row.Cells("ar_min_kol").Value)    'min kol je u tablici _skladiste 
            OBJ_data.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(LocalListData.sel_Row.Cells("ar_povratna_naknada").Value)
            ' The item goes into Param_Input_3, the slot other options use for the all-records
            ' flag. It is stored before the period is asked, so cancelling the period dialog
            ' leaves it there without starting a run.
            Me.Param_Input_3 = OBJ_data

            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()
            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim DaySelectStart As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Dim DaySelectEnd As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
            ' Param_Input_3 is not set to False in this option, because it already holds the
            ' selected item.
            Me.Param_Input_1 = New Date(DaySelectStart.Year, DaySelectStart.Month, DaySelectStart.Day, 0, 0, 0)
            Me.Param_Input_2 = New Date(DaySelectEnd.Year, DaySelectEnd.Month, DaySelectEnd.Day, 23, 59, 59)

            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 311
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...2234230068" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub


    ''' <summary>
    ''' Period list for job 310 that sets only slots 1 and 2. Param_Input_3 keeps the Boolean or
    ''' item an earlier option left there.
    ''' </summary>
    Sub StartOption_SKLADISTE_MATERIJALNI_DNEVNIK()
        Try
            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()
            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim DaySelectStart As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Dim DaySelectEnd As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
            Me.Param_Input_1 = New Date(DaySelectStart.Year, DaySelectStart.Month, DaySelectStart.Day, 0, 0, 0)
            Me.Param_Input_2 = New Date(DaySelectEnd.Year, DaySelectEnd.Month, DaySelectEnd.Day, 23, 59, 59)
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 310
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330073" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Shows current stock with no dialog, running job 306 from the start of this year up to now.
    ''' </summary>
    Sub StartOption_SKLADISTE_STANJE_SKLADISTA_OSNOVNO()
        Try
            ' Current stock runs from the start of the current year up to now, cut to whole
            ' seconds. At 14:05:33.7 on 10 June the range is 1 Jan 00:00:00 to 10 June 14:05:33.
            Me.Param_Input_1 = New Date(Now.Year, 1, 1, 0, 0, 0)
            Me.Param_Input_2 = New Date(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second)


            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 306
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...225543461" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Shows stock at a chosen past moment: a day dialog, then a time dialog, then job 307.
    ''' Cancelling either dialog exits before any slot changes.
    ''' </summary>
    Sub StartOption_SKLADISTE_STANJE_SKLADISTA_OSNOVNO_POVIJEST()
        Try
            mod_STARTUP.memFrm_Izvj_SelectDay.ShowDialog()
            If mod_STARTUP.memFrm_Izvj_SelectDay.DialogResult <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' Past stock also counts from 1 January, but of the chosen day's year, not the current
            ' one.
            Dim SelectedDayReport As New Date(mod_STARTUP.memFrm_Izvj_SelectDay.var_SelectedDay.Year, 1, 1, 0, 0, 0)
            ' Only the year, month and day of SelectedDay are used later. Its time part is
            ' replaced by the chosen hour and minute.
            Dim SelectedDay As Date = mod_STARTUP.memFrm_Izvj_SelectDay.var_SelectedDay

            ' The time dialog opens at the current hour and minute.
            Dim LocalWithTimeForm As New frm_Pub_SELECT_DAY_WITH_TIME
            ' The chosen day reaches the time form only as display text in dd.MM.yyyy form. The
            ' range end is built from SelectedDay, and the form contributes only the hour and
            ' minute.
            LocalWithTimeForm.SetData(mod_LANGUAGE.str_frmQueryTime_STANJE_SKLADISTA,
                                      mod_LANGUAGE.str_frmQueryTime_SELECTED_DATE,
                                      SelectedDay.ToString("dd.MM.yyyy"),
                                      Now.Hour,
                                      Now.Minute)
            LocalWithTimeForm.ShowDialog()
            If LocalWithTimeForm.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' Seconds are fixed at 0. Day 15.3. with 09:30 gives the range 1.1. 00:00:00 to 15.3.
            ' 09:30:00.
            Dim SelectedDayReport_OK As Date = New Date(SelectedDay.Year, SelectedDay.Month, SelectedDay.Day, LocalWithTimeForm.var_Selected_HOUR, LocalWithTimeForm.var_Selected_MINUTE, 0)  'vrijeme radim natenanko

            ' Both slots are written only after both dialogs have ended with OK.
            Me.Param_Input_1 = SelectedDayReport
            Me.Param_Input_2 = SelectedDayReport_OK

            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 307
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...226454552" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same range as the basic current stock, but runs job 308.
    ''' </summary>
    Sub StartOption_SKLADISTE_STANJE_SKLADISTA_DETALJNO()
        Try
            Me.Param_Input_1 = New Date(Now.Year, 1, 1, 0, 0, 0)
            Me.Param_Input_2 = New Date(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second)
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 308
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330061" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same dialogs and range as the basic past stock, but runs job 309.
    ''' </summary>
    Sub StartOption_SKLADISTE_STANJE_SKLADISTA_DETALJNO_POVIJEST()
        Try
            mod_STARTUP.memFrm_Izvj_SelectDay.ShowDialog()
            If mod_STARTUP.memFrm_Izvj_SelectDay.DialogResult <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            Dim SelectedDayReport As New Date(mod_STARTUP.memFrm_Izvj_SelectDay.var_SelectedDay.Year, 1, 1, 0, 0, 0)
            Dim SelectedDay As Date = mod_STARTUP.memFrm_Izvj_SelectDay.var_SelectedDay

            ' A new time form is created on each call, unlike the shared day and period forms, so
            ' it never shows values left from an earlier call.
            Dim LocalWithTimeForm As New frm_Pub_SELECT_DAY_WITH_TIME
            LocalWithTimeForm.SetData(mod_LANGUAGE.str_frmQueryTime_STANJE_SKLADISTA,
                                      mod_LANGUAGE.str_frmQueryTime_SELECTED_DATE,
                                      SelectedDay.ToString("dd.MM.yyyy"),
                                      Now.Hour,
                                      Now.Minute)
            LocalWithTimeForm.ShowDialog()
            If LocalWithTimeForm.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim SelectedDayReport_OK As Date = New Date(SelectedDay.Year, SelectedDay.Month, SelectedDay.Day, LocalWithTimeForm.var_Selected_HOUR, LocalWithTimeForm.var_Selected_MINUTE, 0)  'vrijeme radim natenanko

            Me.Param_Input_1 = SelectedDayReport
            Me.Param_Input_2 = SelectedDayReport_OK

            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 309
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330072" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "SKLADISTE - ZPC"

    ''' <summary>
    ''' Period variant of job 312, using whole days and False in Param_Input_3.
    ''' </summary>
    Sub StartOption_SKLADISTE_ZPC()
        Try
            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()
            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim DaySelectStart As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Dim DaySelectEnd As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
            Me.Param_Input_1 = New Date(DaySelectStart.Year, DaySelectStart.Month, DaySelectStart.Day, 0, 0, 0)
            Me.Param_Input_2 = New Date(DaySelectEnd.Year, DaySelectEnd.Month, DaySelectEnd.Day, 23, 59, 59)
            Me.Param_Input_3 = False
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 312
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22345363" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' All-records variant of job 312, with the same slot pattern as the other _ALL options.
    ''' </summary>
    Sub StartOption_SKLADISTE_ZPC_ALL()
        Try
            Me.Param_Input_1 = Nothing
            Me.Param_Input_2 = Nothing
            Me.Param_Input_3 = True

            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 312
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...98757766" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts job 313 with no dialog and without setting any slot.
    ''' </summary>
    Sub StartOption_SKLADISTE_ZPC_UPIS()
        Try
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 313
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...67444062" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "SKLADISTE - KNJIGA POPISA U POSLOVNICE"

    ''' <summary>
    ''' Period list for job 314. Like job 310, it sets only slots 1 and 2 and leaves Param_Input_3
    ''' as it was.
    ''' </summary>
    Sub StartOption_SKLADISTE_KNJIGA_POPISA()
        Try

            mod_STARTUP.memFrm_Izvj_SelectPeriod.ShowDialog()
            If mod_STARTUP.memFrm_Izvj_SelectPeriod.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim DaySelectStart As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
            Dim DaySelectEnd As Date = mod_STARTUP.memFrm_Izvj_SelectPeriod.var_SelectedDay_End
            Me.Param_Input_1 = New Date(DaySelectStart.Year, DaySelectStart.Month, DaySelectStart.Day, 0, 0, 0)
            Me.Param_Input_2 = New Date(DaySelectEnd.Year, DaySelectEnd.Month, DaySelectEnd.Day, 23, 59, 59)

            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 314
            Me.bw_main = New System.ComponentModel.BackgroundWorker()
            Me.bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330063" & vbNewLine & ex.Message, ex.InnerException)
        End Try


    End Sub

#End Region

#Region "RUC - IZVJESTAJI"

    ''' <summary>
    ''' A report run that uses its own query dialog instead of the shared period form. Job 323
    ''' starts only when that dialog ends with OK.
    ''' </summary>
    Sub StartOption_SKLADISTE_RUC()
        Try

            ' The dialog is created on each call and builds SelQueryObject itself, so this method
            ' passes it on without reading its fields.
            Dim LocalFormQueryObject As New frm_Skladiste_Report_RUC_Query()
            LocalFormQueryObject.ShowDialog()
            If LocalFormQueryObject.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' Only Param_Input_1 is set, and it holds the query object built by the dialog. The
            ' other slots keep earlier values.
            Me.Param_Input_1 = LocalFormQueryObject.SelQueryObject
            Me.SetView_PLEASE_WAIT()
            Me.Current_BWindex = 323
            ' BackgroundWorker resolves through the System.ComponentModel import. It is the same
            ' type that the other options write out in full.
            Me.bw_main = New BackgroundWorker
            Me.bw_main.RunWorkerAsync()


        Catch ex As Exception
            Throw New Exception("Throw...22330063" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub

#End Region


End Class
