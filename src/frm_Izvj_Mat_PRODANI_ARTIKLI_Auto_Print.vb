''' <summary>
''' Automatski ispis materijalnog izvjesca prodanih artikala za svaki dan odabranog razdoblja na POS
''' pisac (kao visestruki ispis racuna): dani bez prodaje se preskacu, izmedu dva ispisa je pauza
''' Config_AUTOPRINT_SLEEP_DNEVNO_MATERIJALNO sekundi. Ispis tece u zasebnoj niti; ESC ili Odustani
''' prekida ga nakon tekuceg dana. Forma se zatvara s DialogResult.OK kad su svi dani obradeni, a s
''' Cancel kad je ispis prekinut.
''' </summary>
Public Class frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print

    'IN
    Public var_DayStart As DateTime
    ''' <summary>
    ''' Both dates are stored with the time of day cut off by SetData, and the print thread walks
    ''' every calendar day from var_DayStart to var_DayEnd, both ends included.
    ''' </summary>
    Public var_DayEnd As DateTime

    'INTERNAL
    Private FormCloseOK As Boolean = False
    ''' <summary>
    ''' The UI thread sets this from FormClosing, ESC or the cancel button, and the print thread
    ''' reads it once per day, after that day's print. A stop request therefore takes effect only
    ''' when the current day is done.
    ''' </summary>
    Private FormTriedToClose As Boolean = False
    Private Thread_PRINT As Threading.Thread

    ''' <summary>
    ''' These delegates let the print thread hand label, progress and close updates to the UI thread
    ''' through BeginInvoke, because controls must not be touched from the print thread.
    ''' </summary>
    Delegate Sub Delegate_StartPrintDay(ByVal DayText As String)
    Delegate Sub Delegate_DONE_ALL(ByVal inResult As DialogResult)

    ''' <summary>
    ''' v_count_TOTAL is the number of days in the range and v_count_CURRENT is the number of days
    ''' already handled. v_count_CURRENT is changed only on the UI thread, in
    ''' EventHandler_StartPrintDay.
    ''' </summary>
    Private v_count_TOTAL As Integer = 0
    Private v_count_CURRENT As Integer = 0

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120000" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Call this before the form is shown, because Load starts the print thread and that thread
    ''' reads var_DayStart and var_DayEnd straight away.
    ''' </summary>
    Public Sub SetData(ByVal inDayStart As DateTime, ByVal inDayEnd As DateTime)
        Try
            ' Removing the time gives a whole-day difference. For example, a start of day 1 at
            ' 18:00 and an end of day 3 at 09:00 become day 1 and day 3, so TotalDays is 2 and
            ' v_count_TOTAL is 3.
            var_DayStart = New DateTime(inDayStart.Year, inDayStart.Month, inDayStart.Day)
            var_DayEnd = New DateTime(inDayEnd.Year, inDayEnd.Month, inDayEnd.Day)

            ' razdoblje s pocetkom nakon kraja nema ni jednog dana
            v_count_TOTAL = Math.Max(0, CInt((var_DayEnd - var_DayStart).TotalDays) + 1)
            v_count_CURRENT = 0

            UltraProgressBarMain.Value = 0
            lbl_period.Text = str_ZA_PERIOD & " " & var_DayStart.ToString("dd.MM.yyyy") & " - " & var_DayEnd.ToString("dd.MM.yyyy")
            lbl_count_TOTAL.Text = CStr(v_count_TOTAL)
            lbl_count_CURRENT.Text = CStr(v_count_CURRENT)
            lbl_currentDay.Text = ""
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120001" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_AUTOPRINT
            lbl_main.Text = "AUTOMATSKI ISPIS PRODANIH ARTIKALA U TIJEKU, PRIČEKAJTE TRENUTAK..."
            lbl_stat1.Text = "Ukupan broj dana:"
            lbl_stat2.Text = "Broj obrađenih dana:"
            lab_F_options.Text = "ESC - Odustani"
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120002" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_count_TOTAL)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_count_CURRENT)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_currentDay)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_PROGRESSBAR(UltraProgressBarMain)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' The PC edition shows the ESC hint instead of the cancel button. Both ways of
            ' stopping only set FormTriedToClose.
            Dim isPC As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options.Visible = isPC
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120003" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The print runs on its own thread so the form keeps painting and can take ESC or the
            ' cancel click while days are printing.
            Thread_PRINT = New Threading.Thread(AddressOf Start_PRINT_NEW_THREAD)
            Thread_PRINT.Start()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120004" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' forma se zatvara tek kad nit ispisa zavrsi; pokusaj zatvaranja samo trazi prekid
        If Not FormCloseOK Then
            ' Closing is refused until EventHandler_CloseForm sets FormCloseOK. A close attempt
            ' only records the stop request, which the print thread picks up after the current
            ' day.
            e.Cancel = True
            FormTriedToClose = True
        End If
    End Sub

    Private Sub frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then FormTriedToClose = True
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        FormTriedToClose = True
    End Sub

    '------------------------------------------------------------------------------------------------
    ' ISPIS (nit): dan po dan od pocetka do kraja razdoblja
    '------------------------------------------------------------------------------------------------
    Public Sub Start_PRINT_NEW_THREAD()
        ' The result stays OK unless a stop request or an exception changes it to Cancel.
        Dim v_Result As DialogResult = DialogResult.OK
        Try
            Dim v_Day As DateTime = var_DayStart
            While v_Day <= var_DayEnd
                ' One report is fetched for each day. A day whose ArticlesDataTable_FULL has no
                ' rows is counted but not printed.
                Dim v_Report As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA(v_Day, Nothing)
                Dim v_Printed As Boolean = False
                If v_Report.ArticlesDataTable_FULL.Rows.Count <> 0 Then
                    Dim CurrentPrintPOS As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                    CurrentPrintPOS.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI, v_Report, Nothing, Nothing)
                    v_Printed = True
                End If
                ' Progress is reported for every day, printed or not, so the counter can reach
                ' v_count_TOTAL.
                CallDelegate_StartPrintDay(v_Day.ToString("dd.MM.yyyy"))

                ' The check comes after the day's print and before the pause, so a stop request
                ' skips the pause and does not start the next day.
                If FormTriedToClose Then
                    v_Result = DialogResult.Cancel
                    Exit While
                End If
                ' The pause happens only after a day that really printed and never after the last
                ' day. For example, a setting of 5 sleeps 5000 ms between two printed days.
                If v_Printed And v_Day < var_DayEnd Then
                    Threading.Thread.Sleep(varConfig_PRINT_OPTIONS.Config_AUTOPRINT_SLEEP_DNEVNO_MATERIJALNO * 1000)
                End If
                v_Day = v_Day.AddDays(1)
            End While
        Catch ex As Exception
            v_Result = DialogResult.Cancel
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120005" & ControlChars.NewLine & ex.ToString)
        End Try
        ' This call sits outside the Try, so the form is closed with a result even after an
        ' exception.
        CallDelegate_CloseForm(v_Result)
    End Sub

    Public Sub CallDelegate_StartPrintDay(ByVal inValue As String)
        Try
            ' BeginInvoke queues the update without blocking the print thread, and the updates run
            ' on the UI thread in the order they were posted.
            Me.BeginInvoke(New Delegate_StartPrintDay(AddressOf EventHandler_StartPrintDay), inValue)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120006" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Public Sub CallDelegate_CloseForm(ByVal inResult As DialogResult)
        Try
            Me.BeginInvoke(New Delegate_DONE_ALL(AddressOf EventHandler_CloseForm), inResult)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120007" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The progress value is a percentage of days handled. For example, 3 of 7 days gives 100 ×
    ''' 0.4286 = 42.86, which CInt rounds to 43. Math.Min caps the value at 100.
    ''' </summary>
    Public Sub EventHandler_StartPrintDay(ByVal inVal As String)
        Try
            v_count_CURRENT += 1
            lbl_count_CURRENT.Text = CStr(v_count_CURRENT)
            ' An empty range has v_count_TOTAL 0. In that case the progress bar is left untouched
            ' instead of dividing by zero.
            If v_count_TOTAL <> 0 Then
                UltraProgressBarMain.Value = CInt(100 * Math.Min(1, v_count_CURRENT / v_count_TOTAL))
            End If
            lbl_currentDay.Text = inVal
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120008" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Public Sub EventHandler_CloseForm(ByVal inResult As DialogResult)
        Try
            ' FormCloseOK must be set before DialogResult, because setting DialogResult starts
            ' FormClosing again and that handler would otherwise cancel the close.
            FormCloseOK = True
            Me.DialogResult = inResult
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35120009" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

End Class
