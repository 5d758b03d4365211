Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports Infragistics.Win

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Asks for a period on the shared period form and stores it in Param_Input_1 and Param_Input_2
    ''' as whole days. It then shows the wait view and starts a new background worker with
    ''' Current_BWindex 213. If the dialog does not end with OK, nothing is changed and no job
    ''' starts.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI()
        Try

            ' This period form is not created here, so the same instance is shown again on every
            ' call. The result is read from its DialogResult after the dialog closes.
            memFrm_Izvj_SelectPeriod.ShowDialog()
            ' ShowDialog blocks until the form closes, so this check sees the result of the dialog
            ' just shown. Closing it any way other than OK, including the window's close box,
            ' skips all the work below.
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                ' Truncating to midnight keeps the whole first day. For example, choosing the 3rd
                ' to the 5th gives the 3rd at 00:00:00 through the 5th at 23:59:59. Any time of
                ' day the picker carries is dropped.
                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                ' Setting the end to 23:59:59 includes every whole second of the last chosen day.
                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                ' The wait view is set on the UI thread before the worker starts, and the
                ' parameters above are all filled before RunWorkerAsync.
                Current_BWindex = 213
                ' A new worker is made for this run rather than reusing the previous one, so
                ' RunWorkerAsync cannot fail because the worker is busy, even if a job started
                ' earlier through bw_main has not finished. Current_BWindex is assigned just
                ' before, so it already holds 213 when the job starts.
                bw_main = New System.ComponentModel.BackgroundWorker
                ' RunWorkerAsync returns at once. The job then runs on a thread-pool thread, so
                ' this method does not wait for the result.
                bw_main.RunWorkerAsync()

            End If
        Catch ex As Exception
            ' The rethrown exception keeps only the inner exception of the caught one, not the
            ' caught one itself. Only its message text survives, appended after the tag that names
            ' this method.
            Throw New Exception("Throw...223300321232" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as StartOption_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI: period dialog,
    ''' whole-day range in Param_Input_1 and Param_Input_2, wait view, then a new worker. Only
    ''' Current_BWindex 214 and the tag string in the rethrow differ.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_FISKALIZACIJA_NAKNADNO_DOSTAVLJENI_RACUNI()
        Try

            ' The shared period form is shown again here, so it is the same instance the other
            ' period options use.
            memFrm_Izvj_SelectPeriod.ShowDialog()
            ' Only an OK result goes on. Cancelling leaves the parameter slots, Current_BWindex
            ' and bw_main as they were.
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                ' Example: a start picked as the 10th at 09:15 becomes the 10th at 00:00:00,
                ' because only Year, Month and Day are read from the picked value.
                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                ' Example: an end of the 12th becomes the 12th at 23:59:59, so a range of the 10th
                ' to the 12th covers three full days. Nothing here checks that the end falls on or
                ' after the start, so a reversed pair is passed on as chosen.
                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 214
                bw_main = New System.ComponentModel.BackgroundWorker
                ' The job runs after this method returns, so it reads the slots and
                ' Current_BWindex as they stand at that moment.
                bw_main.RunWorkerAsync()

            End If
        Catch ex As Exception
            ' This tag differs from the one in the paragon option, so a message tells the two
            ' methods apart even though their bodies match.
            Throw New Exception("Throw...223300321243" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job for Current_BWindex 200 at once. There is no dialog and no chance to cancel
    ''' before the wait view appears.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_SVI_RACUNI()
        Try
            ' SetView_PLEASE_WAIT is called before the worker is created, so if a later step
            ' throws, it has already run.
            SetView_PLEASE_WAIT()
            ' There is no input dialog. The job starts at once and leaves Param_Input_1 to
            ' Param_Input_4 as the last option set them.
            Current_BWindex = 200
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22330041" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a single day on memFrm_Izvj_SelectDay, a different form field from the period one,
    ''' and starts the job with Current_BWindex 201. Only Param_Input_1 is written. Param_Input_2 to
    ''' Param_Input_4 keep whatever an earlier option stored.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_SVI_RACUNI_ZA_DAN()
        Try

            ' Like the period form, memFrm_Izvj_SelectDay is not created here, so the same
            ' instance is reused across calls.
            memFrm_Izvj_SelectDay.ShowDialog()
            ' Only OK continues. Any other result leaves the slots and the worker untouched.
            If (memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK) Then

                ' Only the date is kept, so the time is midnight of the chosen day.
                Param_Input_1 = New DateTime(memFrm_Izvj_SelectDay.var_SelectedDay.Year, _
                                            memFrm_Izvj_SelectDay.var_SelectedDay.Month, _
                                            memFrm_Izvj_SelectDay.var_SelectedDay.Day)

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                ' Param_Input_1 is filled before this value is set and before the worker starts,
                ' so the day is in place when the job begins.
                Current_BWindex = 201
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330042" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Collects query criteria on a newly created form and starts the job with Current_BWindex 202.
    ''' The criteria are not unpacked or checked here, and whatever SelQueryObject holds goes to the
    ''' job as it is.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_POSEBNI_RACUNI()
        Try

            ' A new query form is created on each call. Its SelQueryObject is passed to the job
            ' unchanged in Param_Input_1.
            Dim objQueryForm As New frm_Pregledi_RACUN_List_Special_Query
            objQueryForm.ShowDialog()
            ' If the form closes without OK, Param_Input_1 is not replaced and no job starts.
            If (objQueryForm.DialogResult = Windows.Forms.DialogResult.OK) Then
                ' Only Param_Input_1 is set. The other slots keep earlier values.
                Param_Input_1 = objQueryForm.SelQueryObject

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 202
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...281130042" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period option for Current_BWindex 203, built like the paragon option: whole-day range in
    ''' Param_Input_1 and Param_Input_2, then the wait view and a new worker.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_RACUNI_ZA_TVRTKE()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                ' Example: the 1st at 17:40 to the 31st at 08:05 becomes the 1st at 00:00:00 to
                ' the 31st at 23:59:59.
                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)
                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 203
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330043" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period option for Current_BWindex 204. Apart from that value and the tag string, it matches
    ''' the option above step for step.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_RACUNI_ZA_KRED_KARTICE()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                ' A start picked at noon on the 7th becomes midnight on the 7th, since only the
                ' date parts are copied.
                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 204
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330044" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Two-step selection: a whole-day period first, then one payment method from a small list
    ''' form. Param_Input_3 and Param_Input_4 are filled, and the job starts with Current_BWindex
    ''' 205, only when both dialogs end with OK.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_RACUNI_PO_NACINU_PLACANJA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            ' Cancelling this first dialog returns before the payment list is fetched, so
            ' DBase_Get_NACINI_PLACANJA is not called.
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)

                ' The payment methods are loaded before the list dialog opens. Whatever row the
                ' user picks supplies both the id and the name.
                Dim objListData_Payment As DataTable = var_DatabaseObject.DBase_Get_NACINI_PLACANJA(1)
                ' The list kind is set through enum_CurFormSelectListSmall and the table is passed
                ' through SetData, both before ShowDialog, so the form has both when it opens.
                Dim frm_sel As New frm_Pub_LIST_SELECT_SMALL
                frm_sel.enum_CurFormSelectListSmall = Enum_SelectListSmall.NACINI_PLACANJA
                frm_sel.SetData(objListData_Payment)
                frm_sel.ShowDialog()

                ' If this second dialog is cancelled, no job starts. Param_Input_1 and
                ' Param_Input_2 have already been overwritten with the new period, though.
                If (frm_sel.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                    ' The id goes to Param_Input_3 and the display name to Param_Input_4. Both are
                    ' read from the columns np_id_pk and np_name of the selected row.
                    Param_Input_3 = mod_convert_data_DB_To_APP_Get_INTEGER(frm_sel.sel_SortByRow.Cells("np_id_pk").Value)
                    ' The row is read through sel_SortByRow, the selection property of the small
                    ' list form. The medium form used for companies below exposes sel_Row instead.
                    Param_Input_4 = mod_convert_data_DB_To_APP_Get_TEXT(frm_sel.sel_SortByRow.Cells("np_name").Value)

                    '---------------------------------------------------------------
                    SetView_PLEASE_WAIT()
                    ' Both slots 3 and 4 are filled before this value is set and the worker
                    ' starts.
                    Current_BWindex = 205
                    bw_main = New System.ComponentModel.BackgroundWorker
                    bw_main.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330045" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a period first, then one company from a medium list form. The chosen company is
    ''' copied into a new cls_osn_TVRTKA_Item and passed in Param_Input_3, and the job starts with
    ''' Current_BWindex 206.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_RACUNI_PO_POJEDINIM_TVRTKAMA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)

                ' The company list is fetched only after the period is confirmed. The form
                ' receives the DataView in Lista_DView, not the list object itself.
                Dim objData As cls_osn_TVRTKA_List = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)
                Dim frm_sel As New frm_Pub_LIST_SELECT_MEDIUM
                frm_sel.enum_FormSelectMedData = Enum_SelectListMedium.TVRTKE
                ' enum_FormSelectMedData is set before SetData and ShowDialog, matching the order
                ' used for the small list form above.
                frm_sel.SetData(objData.Lista_DView)
                frm_sel.ShowDialog()

                ' Cancelling the company list leaves Param_Input_1 and Param_Input_2 holding the
                ' new period, but Current_BWindex and Param_Input_3 keep their earlier values.
                If (frm_sel.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                    ' Only ID, Naziv, Adresa, Mjesto and MB are filled from the selected row. The
                    ' whole item is passed in Param_Input_3.
                    Dim objSelectedTvrtka As New cls_osn_TVRTKA_Item
                    ' The column names map onto the item's properties: tv_ime to Naziv,
                    ' tv_maticni_broj to MB, and so on. Renaming a column in the list data means
                    ' changing these strings too.
                    objSelectedTvrtka.ID = mod_convert_data_DB_To_APP_Get_INTEGER(frm_sel.sel_Row.Cells("tv_id_pk").Value)
                    objSelectedTvrtka.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm_sel.sel_Row.Cells("tv_ime").Value)
                    objSelectedTvrtka.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(frm_sel.sel_Row.Cells("tv_adresa").Value)
                    objSelectedTvrtka.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(frm_sel.sel_Row.Cells("tv_mjesto").Value)
                    objSelectedTvrtka.MB = mod_convert_data_DB_To_APP_Get_TEXT(frm_sel.sel_Row.Cells("tv_maticni_broj").Value)
                    Param_Input_3 = objSelectedTvrtka

                    '---------------------------------------------------------------
                    SetView_PLEASE_WAIT()
                    ' Param_Input_3 already holds the new item when Current_BWindex is set and the
                    ' worker starts.
                    Current_BWindex = 206
                    bw_main = New System.ComponentModel.BackgroundWorker
                    bw_main.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330046" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period option for Current_BWindex 207. It uses the same whole-day range and start sequence
    ''' as the other period options, with its own tag string.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_STORNIRANI_RACUNI()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)


                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 207
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330047" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period option for Current_BWindex 208 using the shared date-only form.
    ''' StartOption_PREGLEDI_LISTA_RACUNA_DETAIL_VRIJEME and
    ''' StartOption_PREGLEDI_LISTA_RACUNA_DETAIL_BROJEVI fill the same two slots from a time-aware
    ''' form and from a number range instead.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_LISTA_RACUNA_DETAIL()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                ' Example: an end picked as the 5th gives the 5th at 23:59:59, whereas the
                ' time-aware variant passes whatever hour and minute were chosen.
                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 208
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()

            End If
        Catch ex As Exception
            Throw New Exception("Throw...223303343" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a start and end that include a time of day on a new period form, passes them on
    ''' unchanged in Param_Input_1 and Param_Input_2, and starts the job with Current_BWindex 210.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_LISTA_RACUNA_DETAIL_VRIJEME()
        Try
            ' The constructor receives the description string
            ' str_frmQueryPeriodTime_DESC_LISTA_RACUNA_DETALJNA, and a new instance is made on
            ' each call.
            Dim frm_sel_dt As New frm_Pub_SELECT_PERIOD_WITH_TIME(str_frmQueryPeriodTime_DESC_LISTA_RACUNA_DETALJNA)
            frm_sel_dt.ShowDialog()

            If (frm_sel_dt.DialogResult = Windows.Forms.DialogResult.OK) Then
                ' This form picks times as well as dates, so unlike the other period options the
                ' start and end are passed on without being moved to midnight or 23:59:59.
                Dim _date_start As DateTime = frm_sel_dt.var_SelectedDay_Start
                ' Example: the 3rd at 08:00 to the 3rd at 14:30 reaches the job as exactly those
                ' two values, a window of six and a half hours. The date-only options would widen
                ' it to the whole of the 3rd.
                Dim _date_end As DateTime = frm_sel_dt.var_SelectedDay_End

                Param_Input_1 = _date_start
                Param_Input_2 = _date_end

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 210
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...224223343" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a first and last receipt number and starts the job with Current_BWindex 211. It
    ''' puts numbers rather than dates into Param_Input_1 and Param_Input_2, and the neighbouring
    ''' options put dates in the same two slots.
    ''' </summary>
    Public Sub StartOption_PREGLEDI_LISTA_RACUNA_DETAIL_BROJEVI()
        Try
            Dim frm_sel_br As New frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA
            frm_sel_br.ShowDialog()

            If (frm_sel_br.DialogResult = Windows.Forms.DialogResult.OK) Then
                ' The receipt number range is boxed as Integer into the Object slots, not as
                ' dates.
                Dim _nr_start As Integer = frm_sel_br.var_SelNr_Start
                ' Nothing here checks that the start number is not greater than the end number, so
                ' the pair is passed on as entered.
                Dim _nr_end As Integer = frm_sel_br.var_SelNr_End

                Param_Input_1 = _nr_start
                Param_Input_2 = _nr_end

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                ' Both number slots are written before the index is set and the worker starts.
                Current_BWindex = 211
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...225353343" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job for Current_BWindex 424 at once, with no dialog and no parameter written.
    ''' Param_Input_1 to Param_Input_4 keep earlier values.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_CJENIK()
        Try
            SetView_PLEASE_WAIT()
            Current_BWindex = 424
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22337760" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts at once, like StartOption_MANAGEMENT_CJENIK, with Current_BWindex 425 and its own tag
    ''' string.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_NALJEPNICE_ISPIS()
        Try
            SetView_PLEASE_WAIT()
            Current_BWindex = 425
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22337770" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period option that fills Param_Input_1 and Param_Input_2 with a whole-day range and starts
    ''' the job with Current_BWindex 411.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_FISKALIZACIJA_UNOS_PARAGON_BROJEVA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                ' Example: a start on the 20th at 11:11 becomes the 20th at 00:00:00.
                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)

                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 411
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()

            End If
        Catch ex As Exception
            Throw New Exception("Throw...223300320004" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Picks a screen from the configured provider value and shows it modally. This option never
    ''' calls SetView_PLEASE_WAIT.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_E_RACUN_POSREDNIK()
        Try

            ' The provider screens open modally on the UI thread. No background job is started, so
            ' Current_BWindex and the parameter slots are left unchanged.
            Select Case varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider_Index

                ' Each Case compares against a member of Module8_MER.Enum_ERACUN_PROVIDERI. A
                ' value that matches none of the three named members falls through to Case Else.
                Case Module8_MER.Enum_ERACUN_PROVIDERI.BEZ_PROVIDERA
                    ' BEZ_PROVIDERA only shows an error message, with the same text used in Case
                    ' Else below.
                    Dim msg1 As New frm_Pub_MESSAGEBOX("Opcija nije dozvoljena! Nije definiran ERačun posrednik!", Enum_MessageBox.MSG_ERROR)
                    msg1.ShowDialog()

                Case Module8_MER.Enum_ERACUN_PROVIDERI.E_POSLOVANJE
                    ' The provider screen is a new instance on each call. This method returns only
                    ' after it closes, since ShowDialog blocks.
                    Dim eposl As New Frm_Eracun_Eposlovanje_MAIN
                    eposl.ShowDialog()

                Case Module8_MER.Enum_ERACUN_PROVIDERI.MER
                    ' MER gets its own screen, shown in the same blocking way.
                    Dim mer_frm As New Frm_Eracun_MER_MAIN
                    mer_frm.ShowDialog()

                ' Any provider value not listed above gets the same error as BEZ_PROVIDERA.
                Case Else
                    Dim msg2 As New frm_Pub_MESSAGEBOX("Opcija nije dozvoljena! Nije definiran ERačun posrednik!", Enum_MessageBox.MSG_ERROR)
                    msg2.ShowDialog()

            End Select

        Catch ex As Exception
            Throw New Exception("Throw...223654005" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job with Current_BWindex 412 over a fixed wide range instead of a chosen period,
    ''' so the user is not asked for anything.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA()
        Try


            ' A fixed range from 2000-01-01 00:00:00 to 2100-01-01 23:59:59 takes the place of a
            ' user period. No dialog is shown, so the job starts immediately.
            Dim st_dt As New DateTime(2000, 1, 1)
            Dim en_dt As New DateTime(2100, 1, 1)

            ' Rebuilding st_dt with 0, 0, 0 leaves it unchanged, since New DateTime(2000, 1, 1) is
            ' already midnight.
            Param_Input_1 = New DateTime(st_dt.Year, _
                                        st_dt.Month, _
                                        st_dt.Day, _
                                        0, 0, 0)

            ' For the end the rebuild does move the time: 2100-01-01 at 00:00:00 becomes
            ' 2100-01-01 at 23:59:59.
            Param_Input_2 = New DateTime(en_dt.Year, _
                                        en_dt.Month, _
                                        en_dt.Day, _
                                        23, 59, 59)


            '---------------------------------------------------------------
            SetView_PLEASE_WAIT()
            Current_BWindex = 412
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()


        Catch ex As Exception
            Throw New Exception("Throw...223300320005" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period option for Current_BWindex 413. Where
    ''' StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA fixes the range, this one
    ''' takes it from the period form.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANIH_RACUNA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                ' As in the other period options, a start picked in the afternoon of a day becomes
                ' midnight of that same day.
                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)


                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 413
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...223300320006" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job with Current_BWindex 414 over a fixed range, with no dialog.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_NAPOJNICA()
        Try
            ' Both ends here are at midnight, so unlike the receipt variant above, the end is
            ' 2100-01-01 00:00:00 rather than 23:59:59.
            Param_Input_1 = New DateTime(2000, 1, 1, 0, 0, 0)
            Param_Input_2 = New DateTime(2100, 1, 1, 0, 0, 0)

            '---------------------------------------------------------------
            SetView_PLEASE_WAIT()
            Current_BWindex = 414
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...2237867805" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period option for Current_BWindex 415. It is the only option in this file that repaints and
    ''' processes messages between closing the dialog and checking its result.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANE_NAPOJNICE()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            ' Repaints the control and processes pending messages after the dialog closes, before
            ' the wait view and job start. This also runs when the dialog was cancelled.
            Refresh()
            ' DoEvents runs pending window messages on the UI thread before going on. This can run
            ' other event handlers, such as input queued while the dialog was open, before the
            ' result is checked.
            Application.DoEvents()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then

                Param_Input_1 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                            0, 0, 0)

                Param_Input_2 = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                            23, 59, 59)


                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 415
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...2237556" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job for Current_BWindex 420 at once, with no input and no parameter written.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_PONUDE_WORK()
        Try
            SetView_PLEASE_WAIT()
            Current_BWindex = 420
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22732283" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Collects criteria on a new frm_Manag_PONUDA_Query, passes SelQueryObject unchanged in
    ''' Param_Input_1, and starts the job with Current_BWindex 421.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_PONUDE_LISTA()
        Try
            Dim objQueryForm As New frm_Manag_PONUDA_Query
            objQueryForm.ShowDialog()
            ' Without OK, Param_Input_1 keeps its earlier value and no job starts.
            If (objQueryForm.DialogResult = Windows.Forms.DialogResult.OK) Then
                Param_Input_1 = objQueryForm.SelQueryObject

                SetView_PLEASE_WAIT()
                Current_BWindex = 421
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' This tag is identical to the one in StartOption_MANAGEMENT_PONUDE_WORK and
            ' StartOption_MANAGEMENT_PONUDE_ARTIKLI, so the message alone cannot tell these three
            ' apart.
            Throw New Exception("Throw...22732283" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same query form and the same Param_Input_1 handling as
    ''' StartOption_MANAGEMENT_PONUDE_LISTA. Only Current_BWindex 422 differs, and both share the
    ''' same catch tag.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_PONUDE_ARTIKLI()
        Try
            Dim objQueryForm As New frm_Manag_PONUDA_Query
            objQueryForm.ShowDialog()
            If (objQueryForm.DialogResult = Windows.Forms.DialogResult.OK) Then
                Param_Input_1 = objQueryForm.SelQueryObject

                SetView_PLEASE_WAIT()
                Current_BWindex = 422
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22732283" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job with Current_BWindex 423 at once, with no dialog and no parameter written.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_NAPOJNICE_IZDAVANJE()
        Try
            SetView_PLEASE_WAIT()
            Current_BWindex = 423
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22330051" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job with Current_BWindex 401 at once, leaving the parameter slots as they are.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_RACUN_UREDIVANJE_STORNIRANJE()
        Try
            SetView_PLEASE_WAIT()
            Current_BWindex = 401
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            ' This tag is also used in StartOption_MANAGEMENT_NAPOJNICE_IZDAVANJE and
            ' StartOption_MANAGEMENT_RACUN_UREDIVANJE_IZMJENA_PLACANJA.
            Throw New Exception("Throw...22330051" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job with Current_BWindex 402 at once, the same way as the option above.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_RACUN_UREDIVANJE_IZMJENA_PLACANJA()
        Try
            SetView_PLEASE_WAIT()
            Current_BWindex = 402
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22330051" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period option for Current_BWindex 408 that packs its inputs into a new parameter object
    ''' rather than using several slots.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_E_RACUN_LISTA_BLUEPOS()
        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                ' The object is created only after OK, so cancelling leaves Param_Input_1 holding
                ' whatever was there before.
                Dim objParam_LISTA As New cls_preg_Racuni_FISK2
                ' The period is wrapped inside a cls_preg_Racuni_FISK2 object instead of being
                ' spread over Param_Input_1 and Param_Input_2.
                objParam_LISTA.Query_Day_START = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Year, _
                                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Month, _
                                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_Start.Day, _
                                                            0, 0, 0)
                ' Example: the 1st to the 15th becomes Query_Day_START on the 1st at 00:00:00 and
                ' Query_Day_END on the 15th at 23:59:59, the same whole-day rule the slot-based
                ' options use.
                objParam_LISTA.Query_Day_END = New DateTime(memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Year, _
                                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Month, _
                                                            memFrm_Izvj_SelectPeriod.var_SelectedDay_End.Day, _
                                                            23, 59, 59)
                ' The status value and the list kind are set together on one parameter object,
                ' which travels in Param_Input_1 alone.
                objParam_LISTA.Query_STATUS = 0


                objParam_LISTA.var_Enum_ERacun_List = Enum_ERACUN_LIST.SVI_RACUNI_U_PERIODU

                ' Param_Input_1 now holds the whole object. Param_Input_2 to Param_Input_4 are not
                ' written here.
                Param_Input_1 = objParam_LISTA


                '---------------------------------------------------------------
                SetView_PLEASE_WAIT()
                Current_BWindex = 408
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()

            End If

        Catch ex As Exception
            Throw New Exception("Throw...27657452" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the job with Current_BWindex 409. It passes a new cls_preg_Racuni_FISK2 in
    ''' Param_Input_1 that carries a fixed range, status 2 and the list kind RACUNI_U_CEKANJU.
    ''' </summary>
    Public Sub StartOption_MANAGEMENT_E_RACUN_LISTA_CEKANJE()
        Try

            Dim objParam_LISTA As New cls_preg_Racuni_FISK2

            ' The waiting list ignores any period. It always spans 2000-01-01 to 2100-01-01, both
            ' at midnight, and no dialog is shown.
            objParam_LISTA.Query_Day_START = New DateTime(2000, 1, 1)
            objParam_LISTA.Query_Day_END = New DateTime(2100, 1, 1)

            ' The status value and list kind differ from the period list option, which uses 0 and
            ' SVI_RACUNI_U_PERIODU.
            objParam_LISTA.Query_STATUS = 2

            objParam_LISTA.var_Enum_ERacun_List = Enum_ERACUN_LIST.RACUNI_U_CEKANJU

            ' As in the period list, only Param_Input_1 is written, so the other slots keep
            ' earlier values.
            Param_Input_1 = objParam_LISTA

            '---------------------------------------------------------------
            SetView_PLEASE_WAIT()
            Current_BWindex = 409
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...28995534534" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


End Class
