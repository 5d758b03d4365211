' Starts report and review jobs from the administrator control. Each public entry point gathers
' input through modal dialogs (a shared single-day picker, a shared period picker, and list
' pickers for items or employees). It stores the choices in the control's Param_Input_1 to
' Param_Input_4 fields, sets Current_BWindex to a job number, switches to the please-wait view and
' launches a new BackgroundWorker. Closing any dialog without OK ends the method before a job
' starts. The Param fields and the job number are shared control state, so they are written before
' RunWorkerAsync, and which field holds which value and type differs from job to job. Every entry
' point catches any failure and rethrows a new exception whose text starts with a marker string
' followed by the caught message.
Imports System.ComponentModel
Imports Newtonsoft.Json
Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Asks for a period through the shared period dialog and starts job 139 with day-aligned
    ''' bounds in Param_Input_1 and Param_Input_2. Nothing runs unless the dialog is confirmed with
    ''' OK.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_TOP_LISTA_ARTIKALA()
        Try
            ' ShowDialog blocks until the dialog closes. A form shown this way is hidden rather
            ' than disposed on close, so its DialogResult and selected days can still be read
            ' afterwards. The same instance is reused by every period-based entry point in this
            ' class.
            memFrm_Izvj_SelectPeriod.ShowDialog()

            ' Only an OK result continues. Any other result leaves the Param fields and
            ' Current_BWindex as they were and starts nothing.
            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input date:
                Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                ' The start is moved to 00:00:00 and the end to 23:59:59 so that both end days are
                ' fully covered. For example, a start picked at 09:15 becomes 00:00:00 of that
                ' day, and an end picked at 14:30 becomes 23:59:59 of its day. If start and end
                ' fall on the same day, the range is exactly that one day.
                Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                ' The wait view is switched on while still on the UI thread, before the worker is
                ' launched, so it is already visible when the background run begins.
                SetView_PLEASE_WAIT()

                ' Current_BWindex selects which job the background run performs. It is set before
                ' RunWorkerAsync because the worker can begin on another thread as soon as it is
                ' launched, and it must find the job number and parameters already in place.
                Current_BWindex = 139

                ' A new BackgroundWorker is created for each run. A fresh instance is never busy,
                ' so RunWorkerAsync does not raise the InvalidOperationException that a worker
                ' still running an earlier job would raise.
                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            ' The marker text is put in front of the caught message so the rethrown text shows
            ' which entry point failed before the original wording.
            Throw New Exception("Throw...22330058" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Same period flow as the previous method: whole-day bounds in Param_Input_1 and
    ''' Param_Input_2, then job 140.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_PRODAJA_PO_SATIMA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input date:
                Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                SetView_PLEASE_WAIT()

                Current_BWindex = 140

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...6375622007" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Two-step input. First an active item is chosen from a list and copied into a new item object
    ''' held in Param_Input_3. Then a period is chosen and stored in Param_Input_1 and
    ''' Param_Input_2, after which job 145 starts. Cancelling either step starts nothing.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_PRODAJA_ARTIKLA_PO_DANIMA()
        Try
            '1 odaberi artikal
            Dim var_art_rows As New cls_osn_ARTIKAL_List
            ' The filter value is set on the list object before it is handed to the database call,
            ' so the returned list is limited by it.
            var_art_rows.Query_ar_is_active = 1
            ' The returned list replaces the query object, and its Lista_DView is what the picker
            ' shows.
            var_art_rows = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(var_art_rows)

            Dim MyFormListSelectMediumEdit As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            ' The enum value tells the shared picker form which kind of rows it is showing.
            MyFormListSelectMediumEdit.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.ARTIKLI
            MyFormListSelectMediumEdit.SetData(var_art_rows.Lista_DView)
            MyFormListSelectMediumEdit.ShowDialog()

            ' sel_Row is read only after an OK result, when the picker has a chosen row.
            If MyFormListSelectMediumEdit.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_osn_Artikal As New cls_osn_ARTIKAL_Item

                ' Each property is filled from the selected row's cell of the named column. The
                ' converter matches the property type: INTEGER for the ids, pdv_type and
                ' Kategorija_ID; TEXT for codes, unit and names; DOUBLE for the fee, the two
                ' prices and the percentage.
                var_osn_Artikal.id = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMediumEdit.sel_Row.Cells("ar_id_pk").Value)
                var_osn_Artikal.sifra = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMediumEdit.sel_Row.Cells("ar_sifra").Value)
                var_osn_Artikal.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMediumEdit.sel_Row.Cells("ar_kpd_sifra").Value)
                var_osn_Artikal.jmj = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMediumEdit.sel_Row.Cells("ar_jmj").Value)
                var_osn_Artikal.naziv = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMediumEdit.sel_Row.Cells("ar_naziv").Value)
                var_osn_Artikal.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(MyFormListSelectMediumEdit.sel_Row.Cells("ar_povratna_naknada").Value)
                var_osn_Artikal.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(MyFormListSelectMediumEdit.sel_Row.Cells("ar_cijena_vpc").Value)
                var_osn_Artikal.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(MyFormListSelectMediumEdit.sel_Row.Cells("ar_cijena_mpc_1").Value)
                var_osn_Artikal.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMediumEdit.sel_Row.Cells("ar_grupa_fk").Value)
                ' Group, tax and category names are read from columns with other prefixes (ga_,
                ' gpdv_, syak_) that sit in the same row as the ar_ columns.
                var_osn_Artikal.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMediumEdit.sel_Row.Cells("ga_name").Value)
                var_osn_Artikal.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMediumEdit.sel_Row.Cells("ar_pdv_fk").Value)
                var_osn_Artikal.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMediumEdit.sel_Row.Cells("gpdv_name").Value)
                var_osn_Artikal.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(MyFormListSelectMediumEdit.sel_Row.Cells("gpdv_postotak").Value)
                var_osn_Artikal.pdv_type = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMediumEdit.sel_Row.Cells("gpdv_type").Value)
                var_osn_Artikal.Kategorija_ID = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMediumEdit.sel_Row.Cells("ar_kat_id_fk").Value)
                var_osn_Artikal.Kategorija_Name = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMediumEdit.sel_Row.Cells("syak_name").Value)

                'param input
                'pass var_osn_Artikal object
                Param_Input_3 = var_osn_Artikal

                '2. Select Period
                memFrm_Izvj_SelectPeriod.ShowDialog()

                ' Param_Input_3 has already been written at this point. If the period dialog is
                ' cancelled, the field keeps the new item, but no job is started.
                If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                    Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                    'param input date:
                    Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                    ' Same whole-day widening as in the period-only reports: 00:00:00 on the first
                    ' day, 23:59:59 on the last.
                    Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                    SetView_PLEASE_WAIT()

                    ' Job 145 starts with the item in Param_Input_3 and the bounds in
                    ' Param_Input_1 and Param_Input_2.
                    Current_BWindex = 145

                    bw_main = New System.ComponentModel.BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If
            End If

        Catch ex As Exception
            Throw New Exception("Throw...223302312" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Period-only flow identical to the first method, but starting job 141.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_OSNOVNO()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input date:
                Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                SetView_PLEASE_WAIT()

                Current_BWindex = 141

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...22334439" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period-only flow with whole-day bounds, starting job 142.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input date:
                Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                SetView_PLEASE_WAIT()

                Current_BWindex = 142

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...22334539" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub
    ''' <summary>
    ''' Period-only flow with whole-day bounds, starting job 143.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input date:
                Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                SetView_PLEASE_WAIT()

                Current_BWindex = 143

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...22334639" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period-only flow with whole-day bounds, starting job 144.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input date:
                Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                SetView_PLEASE_WAIT()

                Current_BWindex = 144

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...08687639" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Starts job 146 at once, with no dialog and without writing any Param_Input field. Values
    ''' left there by an earlier run stay untouched.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MJESECNI_PROMETI()
        Try

            ' The wait view is set before the worker starts, as in the dialog-based entry points.
            SetView_PLEASE_WAIT()

            Current_BWindex = 146

            bw_main = New System.ComponentModel.BackgroundWorker()
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...2233554430" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period-only flow with whole-day bounds, starting job 147.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_POPUSTI_FINANCIJSKO()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input date:
                Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                SetView_PLEASE_WAIT()

                Current_BWindex = 147

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...2233554430" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Day-based report. The chosen day goes into a cls_izvj_Fin_NAPOJNICE object marked DNEVNO,
    ''' and that single object is passed as Param_Input_1 to job 109.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE()
        Try
            ' This is the shared single-day dialog, reused by every day-based entry point here.
            ' Like the period dialog, it is hidden rather than disposed, so var_SelectedDay stays
            ' readable after it closes.
            memFrm_Izvj_SelectDay.ShowDialog()

            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay

                'param input
                '1 pass one object, add classType to object in process
                Dim RptObj As New cls_izvj_Fin_NAPOJNICE
                RptObj.enum_PeriodType = Enum_Period_Type.DNEVNO
                ' The three-argument constructor drops the time part. A day picked at 17:45 is
                ' stored as 00:00:00 of that day.
                RptObj.SelectedDay = New DateTime(var_SelectedDay.Year, var_SelectedDay.Month, var_SelectedDay.Day)
                ' Only Param_Input_1 is written. The object carries its own period type, so one
                ' field holds all the input for this job.
                Param_Input_1 = RptObj

                SetView_PLEASE_WAIT()

                Current_BWindex = 109

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...546234436" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period counterpart of the previous method. It uses the same report object, marked PERIOD,
    ''' with start at 00:00:00 and end at 23:59:59, passed as Param_Input_1 to job 122.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                Dim RptObj As New cls_izvj_Fin_NAPOJNICE
                ' For PERIOD only SelectedDay_Start and SelectedDay_End are filled and SelectedDay
                ' is not set. The DNEVNO case does the reverse.
                RptObj.enum_PeriodType = Enum_Period_Type.PERIOD
                RptObj.SelectedDay_Start = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                RptObj.SelectedDay_End = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)
                Param_Input_1 = RptObj

                SetView_PLEASE_WAIT()

                Current_BWindex = 122

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...87566482" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Day first, then an employee from the list. Both go into a cls_izvj_Fin_DJELATNIK_NAPOJNICE
    ''' object marked DNEVNO, which becomes Param_Input_1 for job 110.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE_DJELATNIK()
        Try
            memFrm_Izvj_SelectDay.ShowDialog()

            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay

                '1. dajem da odaberem djelatnika koji podlježe odabiru, ali ako je odabran person na početnom ekranu, onda se to vidi iz glavnog inicijalnog stringa...
                Dim var_rows As cls_osn_DJELATNIK_List = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)   'zapocetni Ekran, aktivni djelatnik je podesen

                ' A new list picker is built for each call and filled from the employee list's
                ' data view. The enum tells it the rows are employees.
                Dim MyFormListSelectMedium As New frm_Pub_LIST_SELECT_MEDIUM
                MyFormListSelectMedium.enum_FormSelectMedData = Enum_SelectListMedium.DJELATNICI
                MyFormListSelectMedium.SetData(var_rows.Lista_DView)
                MyFormListSelectMedium.ShowDialog()
                ' Refresh repaints this control and DoEvents processes pending messages, so the
                ' area left by the closed picker is redrawn before the code continues.
                Me.Refresh()
                Application.DoEvents()
                ' If the employee choice is not confirmed, the day already picked is dropped and
                ' nothing starts.
                If MyFormListSelectMedium.DialogResult = Windows.Forms.DialogResult.OK Then
                    'param input
                    '1 pass one object, add classType to object in process
                    Dim RptObj As New cls_izvj_Fin_DJELATNIK_NAPOJNICE
                    RptObj.enum_PeriodType = Enum_Period_Type.DNEVNO
                    RptObj.SelectedDay = New DateTime(var_SelectedDay.Year, var_SelectedDay.Month, var_SelectedDay.Day)
                    ' The employee id and name come from the selected row's dj_id_pk and dj_name
                    ' cells, converted to Integer and text.
                    RptObj.DJELATNIK_ID = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMedium.sel_Row.Cells("dj_id_pk").Value)
                    RptObj.DJELATNIK_NAME = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMedium.sel_Row.Cells("dj_name").Value)
                    Param_Input_1 = RptObj

                    SetView_PLEASE_WAIT()

                    Current_BWindex = 110

                    bw_main = New System.ComponentModel.BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If
            End If

        Catch ex As Exception
            Throw New Exception("Throw...22332316" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the previous method, but with a period instead of a day: PERIOD type, whole-day
    ''' bounds on the report object, job 123.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE_DJELATNIK()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                '1. dajem da odaberem djelatnika koji podlježe odabiru, ali ako je odabran person na početnom ekranu, onda se to vidi iz glavnog inicijalnog stringa...
                Dim var_rows As cls_osn_DJELATNIK_List = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)   'zapocetni Ekran, aktivni djelatnik je podesen
                Dim MyFormListSelectMedium As New frm_Pub_LIST_SELECT_MEDIUM
                MyFormListSelectMedium.enum_FormSelectMedData = Enum_SelectListMedium.DJELATNICI
                MyFormListSelectMedium.SetData(var_rows.Lista_DView)
                MyFormListSelectMedium.ShowDialog()
                Me.Refresh()
                Application.DoEvents()
                If MyFormListSelectMedium.DialogResult = Windows.Forms.DialogResult.OK Then
                    'param input
                    '1 pass one object, add classType to object in process
                    Dim RptObj As New cls_izvj_Fin_DJELATNIK_NAPOJNICE
                    RptObj.enum_PeriodType = Enum_Period_Type.PERIOD
                    RptObj.SelectedDay_Start = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                    RptObj.SelectedDay_End = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)
                    RptObj.DJELATNIK_ID = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMedium.sel_Row.Cells("dj_id_pk").Value)
                    RptObj.DJELATNIK_NAME = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMedium.sel_Row.Cells("dj_name").Value)
                    Param_Input_1 = RptObj

                    SetView_PLEASE_WAIT()

                    Current_BWindex = 123

                    bw_main = New System.ComponentModel.BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If

            End If

        Catch ex As Exception
            Throw New Exception("Throw...7634555422" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' The day is passed as a bare DateTime in Param_Input_1 for job 111. Its time part is kept as
    ''' the dialog returned it, unlike the report-object paths above, which strip it.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE()
        Try
            memFrm_Izvj_SelectDay.ShowDialog()

            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay

                'param input:
                Param_Input_1 = var_SelectedDay

                SetView_PLEASE_WAIT()

                Current_BWindex = 111

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...98798786" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' The period is passed as the two DateTimes exactly as the dialog returned them, in
    ''' Param_Input_1 and Param_Input_2 for job 124. No whole-day widening is applied here.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input:
                Param_Input_1 = var_SelectedDay_Start
                Param_Input_2 = var_SelectedDay_End

                SetView_PLEASE_WAIT()

                Current_BWindex = 124

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...8786776682" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Employee first, then a day. The values go into separate fields for job 112: Param_Input_1
    ''' holds the day, Param_Input_2 the employee id as Integer, and Param_Input_3 the name as
    ''' String.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE_DJELATNIK()
        Try
            '1. dajem da odaberem djelatnika koji podlježe odabiru, ali ako je odabran person na početnom ekranu, onda se to vidi iz glavnog inicijalnog stringa...
            Dim var_rows As cls_osn_DJELATNIK_List = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)   'zapocetni Ekran, aktivni djelatnik je podesen

            Dim MyFormListSelectMedium As New frm_Pub_LIST_SELECT_MEDIUM
            MyFormListSelectMedium.enum_FormSelectMedData = Enum_SelectListMedium.DJELATNICI
            MyFormListSelectMedium.SetData(var_rows.Lista_DView)
            MyFormListSelectMedium.ShowDialog()
            If MyFormListSelectMedium.DialogResult = Windows.Forms.DialogResult.OK Then
                'var ID:
                Dim var_Dj_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMedium.sel_Row.Cells("dj_id_pk").Value)
                Dim var_Dj_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMedium.sel_Row.Cells("dj_name").Value)

                '2. Odaberem datum za koji sam trazim promet...
                memFrm_Izvj_SelectDay.ShowDialog()

                ' Cancelling the day dialog drops the chosen employee. No Param field has been
                ' written yet at that point, so earlier values remain.
                If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim var_SelectedDay As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay

                    'param input:
                    Param_Input_1 = var_SelectedDay
                    Param_Input_2 = var_Dj_ID
                    Param_Input_3 = var_Dj_Name


                    SetView_PLEASE_WAIT()

                    Current_BWindex = 112

                    bw_main = New System.ComponentModel.BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If
            End If

        Catch ex As Exception
            Throw New Exception("Throw...98798786" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period counterpart of the previous method for job 125. Param_Input_1 holds the start,
    ''' Param_Input_2 the end, Param_Input_3 the id and Param_Input_4 the name. In the day version
    ''' the id sits in Param_Input_2, so these positions must not be mixed up between the two jobs.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE_DJELATNIK()
        Try
            '1. dajem da odaberem djelatnika koji podlježe odabiru, ali ako je odabran person na početnom ekranu, onda se to vidi iz glavnog inicijalnog stringa...
            Dim var_rows As cls_osn_DJELATNIK_List = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)   'zapocetni Ekran, aktivni djelatnik je podesen

            Dim MyFormListSelectMedium As New frm_Pub_LIST_SELECT_MEDIUM
            MyFormListSelectMedium.enum_FormSelectMedData = Enum_SelectListMedium.DJELATNICI
            MyFormListSelectMedium.SetData(var_rows.Lista_DView)
            MyFormListSelectMedium.ShowDialog()
            If MyFormListSelectMedium.DialogResult = Windows.Forms.DialogResult.OK Then
                'var ID:
                Dim var_Dj_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(MyFormListSelectMedium.sel_Row.Cells("dj_id_pk").Value)
                Dim var_Dj_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(MyFormListSelectMedium.sel_Row.Cells("dj_name").Value)

                '2. Odaberem datum za koji sam trazim promet...
                memFrm_Izvj_SelectPeriod.ShowDialog()

                ' As in the day version, nothing is written to the Param fields until this dialog
                ' returns OK.
                If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                    Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                    'param input:
                    Param_Input_1 = var_SelectedDay_Start
                    ' The bounds are stored as the dialog returned them, without whole-day
                    ' widening, matching the period turnover method without an employee.
                    Param_Input_2 = var_SelectedDay_End
                    Param_Input_3 = var_Dj_ID
                    Param_Input_4 = var_Dj_Name


                    SetView_PLEASE_WAIT()

                    Current_BWindex = 125

                    bw_main = New System.ComponentModel.BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If
            End If

        Catch ex As Exception
            Throw New Exception("Throw...8787665682" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period flow for job 212, with day-aligned bounds in Param_Input_1 and Param_Input_2, the
    ''' same as the other period reports.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_SelectedDay_Start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim var_SelectedDay_End As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'param input date:
                Param_Input_1 = New DateTime(var_SelectedDay_Start.Year, var_SelectedDay_Start.Month, var_SelectedDay_Start.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(var_SelectedDay_End.Year, var_SelectedDay_End.Month, var_SelectedDay_End.Day, 23, 59, 59)

                SetView_PLEASE_WAIT()

                Current_BWindex = 212

                bw_main = New System.ComponentModel.BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...223300321221" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
