Imports System.ComponentModel 'Background Worker...
Imports Infragistics.Win.UltraWinGrid

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Asks for one day and, on OK, starts a background run with Current_BWindex 107. Any other
    ''' dialog result leaves Param_Input_1, Current_BWindex and bw_main exactly as they were, and
    ''' nothing starts.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA()
        Try
            ' memFrm_Izvj_SelectDay is one form held by this control and shared by every
            ' single-day report in this file. ShowDialog blocks the UI thread until the form
            ' closes, and only then is its DialogResult read.
            memFrm_Izvj_SelectDay.ShowDialog()
            If (memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                ' Drops the time part: a pick of 14:30 on a day gives that day at 00:00:00.
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day)
                ' The wait view is set after the input is fixed but before the worker is created,
                ' so it is already showing when the run begins.
                SetView_PLEASE_WAIT()
                ' This value and the code text in the Catch are all that set this method apart
                ' from the payment variant below. That variant takes the same one-day input and
                ' writes 108 instead.
                Current_BWindex = 107
                ' Each start builds a new BackgroundWorker and replaces whatever bw_main held
                ' before, so a run never reuses an earlier instance.
                bw_main = New BackgroundWorker()
                ' Current_BWindex and the Param_Input fields are written before this call, so they
                ' are already in place when the worker starts.
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' The new exception's message carries the code text plus the caught message. Its inner
            ' exception is the caught one's InnerException, which is Nothing when the caught one
            ' had none.
            Throw New Exception("Throw...22332321" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the daily by-register report: one day, cut to 00:00:00, goes into
    ''' Param_Input_1. For example, a pick of the 5th at 09:10 reaches the worker as the 5th at
    ''' 00:00:00, and Current_BWindex becomes 108.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA_PLACANJA()
        Try
            memFrm_Izvj_SelectDay.ShowDialog()
            If (memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day)
                SetView_PLEASE_WAIT()
                ' 108 is the only thing that differs from the report above. Both put the same kind
                ' of value into Param_Input_1, so the index alone decides what runs.
                Current_BWindex = 108
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...254534421" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' First of the period reports. Start and end days become whole-day bounds in Param_Input_1 and
    ''' Param_Input_2, then a worker starts with Current_BWindex 113.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_OSNOVNO()
        Try
            ' memFrm_Izvj_SelectPeriod is the single period dialog reused by every period report
            ' here. Its start and end values are read only after it returns OK.
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                ' The two picks are not compared here. An end day earlier than the start day
                ' passes to the worker unchanged, with the same 00:00:00 and 23:59:59 times.
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                ' Whole days: picking the 1st to the 3rd gives the 1st at 00:00:00 to the 3rd at
                ' 23:59:59, so the last day is included.
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' Several period reports below fill Param_Input_1 and Param_Input_2 the same way,
                ' so this number is what separates them.
                Current_BWindex = 113
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' Each method throws with its own code text, which helps trace which start method a
            ' wrapped error came from. Two pairs in this file share a text.
            Throw New Exception("Throw...22332322" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Same period input as the report above (the start day at 00:00:00 to the end day at
    ''' 23:59:59), started with Current_BWindex 114.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' Param_Input_3 and Param_Input_4 are not written here, so they keep whatever an
                ' earlier group report stored.
                Current_BWindex = 114
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22332323" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period input as in the other period reports, with Current_BWindex 115. Cancel on the period
    ''' dialog writes nothing.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA_PLACANJA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' 115 differs from 114 above only in this number and the Catch text, since both
                ' pass the same two bounds.
                Current_BWindex = 115
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...4543523333" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period input with Current_BWindex 116. Unlike the per-group methods further down, this
    ''' report asks for no group, so only the two dates are set.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_GRUPAMA_ARTIKALA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' Param_Input_3 and Param_Input_4 keep stale values from any earlier per-group
                ' run. Only the index set here tells the worker that they do not apply.
                Current_BWindex = 116
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22332324" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period input with Current_BWindex 117, built the same way as the group report that comes
    ''' just before it.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KATEGORIJAMA_ARTIKALA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' Between the two reports with the shared Catch text, this index (117 against 116)
                ' is still distinct.
                Current_BWindex = 117
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' This code text is the same as the one in the group report, so the text alone does
            ' not tell the two apart.
            Throw New Exception("Throw...22332324" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period input with Current_BWindex 118. A pick of the 1st to the 1st gives one full day, from
    ''' 00:00:00 to 23:59:59.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' The index is written after SetView_PLEASE_WAIT and before the new worker, the
                ' same order as every other start method here.
                Current_BWindex = 118
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22332327" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period input with Current_BWindex 119. Its date handling matches the plain payment-type
    ''' report just above, which uses 118.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA_POREZI()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' 119 is the only difference in input from the report above; both write only
                ' Param_Input_1 and Param_Input_2.
                Current_BWindex = 119
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...20876327" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period input with Current_BWindex 120, the period counterpart of the daily by-register
    ''' report. That one passes a single day in Param_Input_1 only.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' Param_Input_2 is set here, whereas the daily by-register run leaves it
                ' untouched, so its value depends on which report ran last.
                Current_BWindex = 120
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22332328" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period input with Current_BWindex 121, the period counterpart of the daily payment
    ''' by-register report, which uses 108.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA_PLACANJA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' 121 follows 120 for the plain by-register period report. Both pass the same two
                ' bounds.
                Current_BWindex = 121
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' This code text is the same as the one in the by-register period report.
            Throw New Exception("Throw...22332328" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' First of the daily reports in this group. One day at 00:00:00 goes into Param_Input_1, and
    ''' the worker starts with Current_BWindex 126.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI()
        Try
            memFrm_Izvj_SelectDay.ShowDialog()
            If (memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day)
                SetView_PLEASE_WAIT()
                ' Only Param_Input_1 is refreshed. Param_Input_2 through Param_Input_4 still hold
                ' values from whatever ran before.
                Current_BWindex = 126
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...223300209" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Two dialogs in a row: first a day, then a query form for that day. The worker starts with
    ''' 127 only if both return OK.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_DNEVNO_POSEBNO_IZVJESCE()
        Try
            memFrm_Izvj_SelectDay.ShowDialog()
            If (memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                ' This whole-day value stays local and is passed only to the query form.
                ' Param_Input_1 is not written until the second dialog returns OK.
                Dim In_Param_1_type_Date As New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day)
                ' The day goes to the query form, not into Param_Input_1. The worker receives only
                ' the form's CurrObject.
                Dim SelectQueueForm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Special_Query
                SelectQueueForm.SetData_FOR_DNEVNO(In_Param_1_type_Date)
                ' If this dialog is cancelled, the earlier day pick is dropped and no worker
                ' starts. Param_Input_1 keeps its previous value because nothing has been written
                ' to it yet.
                SelectQueueForm.ShowDialog()
                If (SelectQueueForm.DialogResult = Windows.Forms.DialogResult.OK) Then
                    ' Param_Input_1 is replaced by a non-date object for report 127.
                    Param_Input_1 = SelectQueueForm.CurrObject
                    SetView_PLEASE_WAIT()
                    ' For 127, Param_Input_1 holds the query form's CurrObject, not a date, unlike
                    ' the plain daily report with 126.
                    Current_BWindex = 127
                    bw_main = New BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330033" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily input with Current_BWindex 128. The day goes straight to Param_Input_1, and no group
    ''' is asked for here, unlike the per-group method below.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPAMA()
        Try
            memFrm_Izvj_SelectDay.ShowDialog()
            If (memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day)
                SetView_PLEASE_WAIT()
                ' 128 uses only Param_Input_1, so the group values left in Param_Input_3 and
                ' Param_Input_4 by any earlier group run are not refreshed here.
                Current_BWindex = 128
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...2233007123" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Asks for a day, then for one article group, and starts with Current_BWindex 129 only after
    ''' both return OK.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPI()
        Try

            memFrm_Izvj_SelectDay.ShowDialog()
            If (memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                ' This is set before the group list is shown, so a cancel there still leaves the
                ' new date in Param_Input_1.
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day)

                'DO SELECT OF artikal...
                var_parentForm.Refresh()
                ' Processes pending window messages so the main form repaints where the date
                ' dialog closed, before the group list is read on this UI thread. Other queued
                ' clicks can also run at this point.
                Application.DoEvents()

                ' The group table is read on the UI thread while the wait view is not yet shown. A
                ' failure here is caught below and rethrown with this method's code text.
                Dim TableArtikli As DataTable = var_DatabaseObject.DBase_Get_GRUPA_ARTIKALA()
                Dim SelectQueueForm As New frm_Pub_LIST_SELECT_SMALL()
                ' The list kind is set on the new selector before SetData hands it the group
                ' table.
                SelectQueueForm.enum_CurFormSelectListSmall = Enum_SelectListSmall.GRUPE_ARTIKALA


                SelectQueueForm.SetData(TableArtikli)
                ' A new selector instance is built and shown for every call, so no selection
                ' carries over from an earlier run.
                SelectQueueForm.ShowDialog()
                If (SelectQueueForm.DialogResult = Windows.Forms.DialogResult.OK) Then
                    ' The cell values are converted to String, so ga_id_pk reaches the worker as
                    ' text.
                    Dim sel_ga_id_pk As String = SelectQueueForm.sel_SortByRow.Cells("ga_id_pk").Value
                    ' Both values come from the same row that the selector exposes after OK,
                    ' looked up by key in its Cells collection.
                    Dim sel_ga_name As String = SelectQueueForm.sel_SortByRow.Cells("ga_name").Value
                    ' Only Param_Input_1, 3 and 4 are set for report 129. Param_Input_2 keeps its
                    ' earlier value.
                    Param_Input_3 = sel_ga_id_pk
                    Param_Input_4 = sel_ga_name
                    SetView_PLEASE_WAIT()
                    ' With 129, the worker gets the day in Param_Input_1 and the group id and name
                    ' in Param_Input_3 and Param_Input_4.
                    Current_BWindex = 129
                    bw_main = New BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If ' IF CANCEL WAS PRESSED IN SELECT ARTIKAL DISCARD THIS...
            End If
        Catch ex As Exception
            Throw New Exception("Throw...4005400079400" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Daily input with Current_BWindex 130. Only Param_Input_1 is written, cut to midnight the
    ''' same way as the other daily reports.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()
        Try
            memFrm_Izvj_SelectDay.ShowDialog()
            If (memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day)
                SetView_PLEASE_WAIT()
                ' 130 and 135 cover the same kind of report for a day and for a period. The date
                ' input is what differs between them.
                Current_BWindex = 130
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...2253453500209" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Although the name refers to a day, this method asks for a period. The report then runs
    ''' entirely inside a modal form on the UI thread, not through bw_main.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODAJA_ARTIKALA_AUTOPRINT()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                ' The dates stay local. This report runs inside the modal form without bw_main or
                ' the wait view, and leaves the Param_Input fields untouched.
                In_Param_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                In_Param_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)


                Dim frm_Special As New frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print
                ' The form receives whole-day bounds. For example, picking the 2nd to the 4th
                ' gives the 2nd at 00:00:00 to the 4th at 23:59:59.
                frm_Special.SetData(In_Param_1, In_Param_2)
                ' ShowDialog blocks here for the whole time the form is open, and no wait view is
                ' set around it.
                frm_Special.ShowDialog()
                If (frm_Special.DialogResult = Windows.Forms.DialogResult.OK) Then


                    ' Shown only when the form returns OK. A cancel ends with no message.
                    Dim memFrm_MessageBox As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.str_UC_Admin_MsgBox_Mat_AutoPrint_Complete, Enum_MessageBox.MSG_INFO)
                    ' The message text comes from mod_LANGUAGE and is shown as info. The box is
                    ' modal, so this method returns only after it is closed.
                    memFrm_MessageBox.ShowDialog()

                End If

            End If
        Catch ex As Exception
            Throw New Exception("Throw...34353333222" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period input with Current_BWindex 131, the period counterpart of the daily report with 126.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' Both bounds are written before this index, so the worker sees a matching pair
                ' for the same run.
                Current_BWindex = 131
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330030" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period counterpart of the daily query report: a period, then the query form, then a worker
    ''' with Current_BWindex 132.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_PERIOD_POSEBNO_IZVJESCE()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1_St As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2_En As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                ' Whole days are passed to the query form. The worker later receives only the
                ' form's CurrObject in Param_Input_1.
                In_Param_1_St = New DateTime(In_Param_1_St.Year, In_Param_1_St.Month, In_Param_1_St.Day, 0, 0, 0)
                In_Param_2_En = New DateTime(In_Param_2_En.Year, In_Param_2_En.Month, In_Param_2_En.Day, 23, 59, 59)

                Dim SelectQueueForm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Special_Query
                ' The query form gets the period bounds, not the raw picks, through its
                ' period-specific setter instead of SetData_FOR_DNEVNO.
                SelectQueueForm.SetData_FOR_PERIOD(In_Param_1_St, In_Param_2_En)
                SelectQueueForm.ShowDialog()
                If (SelectQueueForm.DialogResult = Windows.Forms.DialogResult.OK) Then
                    ' As with 127, the query form's CurrObject replaces Param_Input_1 here, and
                    ' Param_Input_2 is left as it was.
                    Param_Input_1 = SelectQueueForm.CurrObject
                    SetView_PLEASE_WAIT()
                    Current_BWindex = 132
                    bw_main = New BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330034" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    'IZVJESCE_MATERIJALNO_PERIOD_GRUPE
    Public Sub StartOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPAMA()
        ' Period input with Current_BWindex 133, the period counterpart of the daily report with
        ' 128. No group is asked for.
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' 133 sets only the two dates, so group values from an earlier group run stay in
                ' Param_Input_3 and Param_Input_4.
                Current_BWindex = 133
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...223305232" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period version of the daily per-group report: a period, then one article group, and the
    ''' worker starts with Current_BWindex 134.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPI()
        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                ' Both bounds are set before the group list is shown, so a cancel there still
                ' leaves them in Param_Input_1 and Param_Input_2.
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)

                'DO SELECT OF artikal...
                var_parentForm.Refresh()
                ' Lets the main form repaint before the group list is read on this UI thread.
                ' Other queued clicks can also run here.
                Application.DoEvents()

                ' The same group table and selector setup as the daily per-group method, read
                ' synchronously before the selector opens.
                Dim TableArtikli As DataTable = var_DatabaseObject.DBase_Get_GRUPA_ARTIKALA()
                Dim SelectQueueForm As New frm_Pub_LIST_SELECT_SMALL()
                SelectQueueForm.enum_CurFormSelectListSmall = Enum_SelectListSmall.GRUPE_ARTIKALA

                SelectQueueForm.SetData(TableArtikli)
                ' Cancel here ends the method with no worker started, but the new period bounds
                ' written above stay in the shared fields.
                SelectQueueForm.ShowDialog()
                If (SelectQueueForm.DialogResult = Windows.Forms.DialogResult.OK) Then
                    Dim sel_ga_id_pk As String = SelectQueueForm.sel_SortByRow.Cells("ga_id_pk").Value
                    Dim sel_ga_name As String = SelectQueueForm.sel_SortByRow.Cells("ga_name").Value
                    ' The group id and name go to the worker as strings, alongside the period in
                    ' Param_Input_1 and Param_Input_2.
                    Param_Input_3 = sel_ga_id_pk
                    Param_Input_4 = sel_ga_name
                    SetView_PLEASE_WAIT()
                    ' With 134, the worker has the period in Param_Input_1 and Param_Input_2 and
                    ' the group in Param_Input_3 and Param_Input_4.
                    Current_BWindex = 134
                    bw_main = New BackgroundWorker()
                    bw_main.RunWorkerAsync()
                End If ' IF CANCEL WAS PRESSED IN SELECT ARTIKAL DISCARD THIS...
            End If
        Catch ex As Exception
            Throw New Exception("Throw...4005400079401" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period input with Current_BWindex 135, the period counterpart of the daily report with 130.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' Like the other period reports, this one leaves Param_Input_3 and Param_Input_4
                ' untouched.
                Current_BWindex = 135
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...226456460030" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period input with Current_BWindex 137. It follows the same dialog, whole-day bounds, wait
    ''' view and new-worker sequence as the financial period reports.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_KNJIGA_ULAZNIH_RACUNA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' No method in this file sets 136. The numbers run from 135 straight to 137.
                Current_BWindex = 137
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...22330035" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Period input with Current_BWindex 138. Its bounds are built the same way as the report
    ''' above, which uses 137.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_KNJIGA_IZLAZNIH_RACUNA()
        Try
            memFrm_Izvj_SelectPeriod.ShowDialog()
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                Dim In_Param_1 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim In_Param_2 As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_1 = New DateTime(In_Param_1.Year, In_Param_1.Month, In_Param_1.Day, 0, 0, 0)
                Param_Input_2 = New DateTime(In_Param_2.Year, In_Param_2.Month, In_Param_2.Day, 23, 59, 59)
                SetView_PLEASE_WAIT()
                ' 138 is the only input difference from the 137 report above; both pass the same
                ' two whole-day bounds.
                Current_BWindex = 138
                bw_main = New BackgroundWorker()
                bw_main.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' As everywhere in this file, the rethrown exception takes ex.InnerException, not ex,
            ' as its inner exception, and the caught exception's own type and stack are not kept
            ' on the new one.
            Throw New Exception("Throw...22330037" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
