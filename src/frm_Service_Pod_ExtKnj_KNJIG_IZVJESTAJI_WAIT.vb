' Builds the selected bookkeeping reports for a date range as PDF files on a background worker,
' shows progress step by step, and can email the PDFs as attachments. The caller fills the public
' fields and shows the form; Load calls START_WORK, which prepares the temp folder and file suffix
' and starts bw_main. DoWork runs the folder check, report creation and email sending in that
' order, each only while the previous step returned an empty string, and stores the outcome in
' m_bw_ErrMess. Each SubWork method renders one PDF and adds its path to v_AttachemtPaths_DTable,
' which the email step reads. The form refuses to close until RunWorkerCompleted sets FormCloseOK.
Option Explicit On
Option Strict On

''' <summary>
''' Callers must set CurIzvj_Settings_Obj, selDay_START, selDay_END, IsEmailSending and, when
''' sending, the v_ fields before the form is shown, because Load starts the work at once and reads
''' them. After the dialog returns, m_bw_ErrMess tells success (empty) from failure (message text).
''' </summary>
Public Class frm_Service_Pod_ExtKnj_KNJIG_IZVJESTAJI_WAIT

    ''' <summary>
    ''' Gate checked in FormClosing. It stays False while the worker runs, so the user can't close
    ''' the dialog mid-run. RunWorkerCompleted is the only place that sets it to True.
    ''' </summary>
    Private FormCloseOK As Boolean = False
    ''' <summary>
    ''' Result of the whole run. It is written on the worker thread at the end of DoWork and read by
    ''' the caller once the dialog has closed. An empty string means every step that ran returned no
    ''' error.
    ''' </summary>
    Public m_bw_ErrMess As String = ""
    ''' <summary>
    ''' Shared progress record that the stage methods change in place before each ReportProgress
    ''' call. Only the worker thread changes it; the UI receives separate objects built from it, not
    ''' oRes itself.
    ''' </summary>
    Public oRes As New cls_rest_PROGRESS_INFO

    ''' <summary>
    ''' Pauses in milliseconds. The main value is slept before each of the three steps, and the sub
    ''' value around the result hand-off and before each report. A run with all steps and N reports
    ''' sleeps at least 3×200 + 2×100 + N×100 ms.
    ''' </summary>
    Private SleepBetweenActionsMain As Integer = 200
    Private SleepBetweenActionsSub As Integer = 100
    ''' <summary>
    ''' Scratch value for the progress-bar fraction. It is used only inside bw_main_ProgressChanged,
    ''' on the UI thread.
    ''' </summary>
    Private TempDbl As Double
    ''' <summary>
    ''' Path of the PDF currently being built. Every SubWork method overwrites it before use, so its
    ''' value is only meaningful inside the method that set it.
    ''' </summary>
    Private TempFileName_FullPath As String

    ''' <summary>
    ''' Decides which reports run (its UseReport flags) and how many are expected
    ''' (GetNumberOfIncludedReports). Read on both the UI thread in START_WORK and the worker thread
    ''' in CREATE_REPORTS.
    ''' </summary>
    Public CurIzvj_Settings_Obj As cls_settings_ext_sust_knjig_izvjestaji
    ''' <summary>
    ''' Start and end of the period passed to every data query and used in the file suffix and the
    ''' period label. SKLAD_STANJE uses only the day part of selDay_END.
    ''' </summary>
    Public selDay_START As DateTime
    Public selDay_END As DateTime

    ''' <summary>
    ''' When False, START_WORK hides the sender and recipient labels and DoWork skips the email
    ''' step. The PDFs are still created in the temp folder.
    ''' </summary>
    Public IsEmailSending As Boolean
    Public v_ToAddress As String
    Public v_Email_Subject As String
    Public v_Email_Message As String
    Public v_SMTP_server As String
    Public v_Sender_Address As String
    Public v_Sender_UserName As String
    Public v_Sender_Password As String
    ''' <summary>
    ''' SSL flag and port are kept as strings and converted with CBool and CInt only in the email
    ''' step. A value that can't be converted throws there, and the error text is returned as that
    ''' step's result.
    ''' </summary>
    Public v_SMTP_enable_SSL As String
    Public v_SMTP_port As String
    ''' <summary>
    ''' One string column, AttachmentFullPath, filled by each SubWork after its PDF is written and
    ''' read row by row by the email step. Rows appear in report order, so attachments keep that
    ''' order.
    ''' </summary>
    Public v_AttachemtPaths_DTable As DataTable

    ''' <summary>
    ''' Starts as Nothing; START_WORK appends the start and end days as ddMMyyyy-ddMMyyyy. It is
    ''' appended, not assigned, so START_WORK must run only once per form instance or the suffix
    ''' doubles.
    ''' </summary>
    Private FileName_Sufix As String
    ''' <summary>
    ''' Temp folder returned by mod_filesystem_temp_folder_CREATE_CURRENT_TEMP_DIRECTORY. File names
    ''' are concatenated straight onto it with no separator added, so it must already end with a
    ''' path separator.
    ''' </summary>
    Private ReportFolder_FULL As String

    ''' <summary>
    ''' Styles the controls, then blanks every value label and hides the step rows and progress bar.
    ''' Steps appear only when the worker reports them. Any failure is logged, not thrown, so the
    ''' form still opens.
    ''' </summary>
    Public Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            DisplayGUI()

            ' Cleared so a form that is never run still reports "no error" to the caller.
            m_bw_ErrMess = ""

            ' Value labels start empty. START_WORK fills the period, count and email labels, and
            ' ProgressChanged fills the step labels.
            lbl_period.Text = ""
            lbl_email_send.Text = ""
            lbl_dostupnost_datoteka.Text = ""
            lbl_kreiranje_izvjestaja.Text = ""
            lbl_broj_izvjestaja.Text = ""

            lbl_current_item.Text = ""
            lbl_counter.Text = ""

            lbl_email_posiljatelj.Text = ""
            lbl_email_primatelj.Text = ""

            ' The step caption labels stay hidden until ProgressChanged reaches their stage. This
            ' way the user sees only the steps that have started.
            lbl_stat_dostupnost_datoteka.Visible = False
            lbl_stat_kreiranje_izvjestaja.Visible = False
            lbl_stat_email_send.Visible = False

            ' The bar is shown only during the report-creation stage (Add_Integer 2).
            UltraProgressBarMain.Value = 0
            UltraProgressBarMain.Visible = False

            ' Created here rather than in START_WORK so that rows collected during a run can be
            ' read by the email step. The column type is the System.String type resolved by name.
            v_AttachemtPaths_DTable = New DataTable
            ' Rows.Add with a single value, as the SubWork methods call it, fills this only
            ' column.
            v_AttachemtPaths_DTable.Columns.Add("AttachmentFullPath", Type.GetType("System.String"))

            ' Runs after DisplayGUI so the localized texts go onto already styled labels. It
            ' overwrites the window title and captions.
            SetAllStaticStrings()

        Catch ex As Exception
            ' Each handler in this form logs under its own numeric prefix, which identifies the
            ' method in the error file.
            mod_log_ErrorFileWrite("882078000" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Starts the work as soon as the form loads, so the public fields must be set before Show or
    ''' ShowDialog.
    ''' </summary>
    Private Sub frm_ftp_wait_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Try
            START_WORK()

        Catch ex As Exception
            mod_log_ErrorFileWrite("882078001" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Cancels every close attempt, including the title-bar button, until the worker has finished
    ''' and RunWorkerCompleted has set FormCloseOK.
    ''' </summary>
    Private Sub frm_ftp_wait_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' When the gate is open, e.Cancel keeps its incoming value and the close proceeds.
            If FormCloseOK = False Then
                e.Cancel = True
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("882078002" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Public, but it appends to FileName_Sufix and starts a new worker, so only Load should call
    ''' it, and only once. It does all UI updates before RunWorkerAsync, so the worker never touches
    ''' controls.
    ''' </summary>
    Public Sub START_WORK()

        Try
            ' Without email, the sender and recipient rows are hidden. lbl_stat_email_send stays
            ' hidden anyway unless stage 3 is reported, and stage 3 comes only from the email
            ' step.
            If IsEmailSending = False Then
                lbl_stat_email_posiljatelj.Visible = False
                lbl_email_posiljatelj.Visible = False

                lbl_stat_email_primatelj.Visible = False
                lbl_email_primatelj.Visible = False
            End If

            ' The folder path is only obtained here. The worker's first step checks that it exists
            ' and stops the run with an error if it does not.
            ReportFolder_FULL = mod_filesystem_temp_folder_CREATE_CURRENT_TEMP_DIRECTORY()
            ' Same suffix for every PDF in this run. Each report title makes the file names
            ' distinct, and RACUNI_LISTA_SA_STAVKAMA adds its PrintOption to the name to separate
            ' it from RACUNI_LISTA.
            FileName_Sufix = FileName_Sufix & selDay_START.ToString("ddMMyyyy") & "-" & selDay_END.ToString("ddMMyyyy")

            ' Shows the expected count up front. The same method sets Main_Counter_MAX in
            ' CREATE_REPORTS, so the label and the n/max counter agree.
            lbl_broj_izvjestaja.Text = CurIzvj_Settings_Obj.GetNumberOfIncludedReports().ToString
            lbl_email_primatelj.Text = v_ToAddress
            lbl_email_posiljatelj.Text = v_Sender_Address

            ' Display format dd.MM.yyyy, unlike the ddMMyyyy form used in file names.
            lbl_period.Text = selDay_START.ToString("dd.MM.yyyy") & " - " & selDay_END.ToString("dd.MM.yyyy")

            ' Assigning a new instance to the WithEvents field wires the Handles clauses below to
            ' it. It is created here on the UI thread, so ProgressChanged and RunWorkerCompleted
            ' are raised back on the UI thread.
            bw_main = New System.ComponentModel.BackgroundWorker
            ' Returns immediately. From here on, the form stays open until RunWorkerCompleted
            ' opens the FormCloseOK gate.
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            mod_log_ErrorFileWrite("882078003" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Puts the localized string resources into the window title and caption labels. The dynamic
    ''' value labels are left alone.
    ''' </summary>
    Public Sub SetAllStaticStrings()

        Try
            Me.Text = str_IzvjKnjig_Wait_LblMain
            lbl_main.Text = str_IzvjKnjig_Wait_LblMain

            lbl_stat_period.Text = str_PERIOD

            lbl_stat_email_posiljatelj.Text = str_PT_EMAIL_POSILJATELJ
            lbl_stat_email_primatelj.Text = str_PT_EMAIL_PRIMATELJ
            lbl_stat_dostupnost_datoteka.Text = str_PT_DOSTUPNOST_DATOTEKA
            lbl_stat_kreiranje_izvjestaja.Text = str_PT_KREIRANJE_IZVJESTAJA
            lbl_stat_broj_izvjestaja.Text = str_PT_BROJ_IZVJESTAJA
            lbl_stat_email_send.Text = str_PT_SLANJE_EMAILA

        Catch ex As Exception
            mod_log_ErrorFileWrite("882078004" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the shared skin: the form colour, a headline style, two static caption styles, the
    ''' main value style, a description style for the current item and counter, and the progress-bar
    ''' style.
    ''' </summary>
    Public Sub DisplayGUI()

        Try
            ' FORM:
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' LABELS:
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)

            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_period)

            SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_email_posiljatelj)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_email_primatelj)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_dostupnost_datoteka)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_kreiranje_izvjestaja)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_broj_izvjestaja)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_email_send)

            SET_GUI_FORMS_LABEL_MAIN(lbl_period)

            SET_GUI_FORMS_LABEL_MAIN(lbl_email_posiljatelj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_email_primatelj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_dostupnost_datoteka)
            SET_GUI_FORMS_LABEL_MAIN(lbl_kreiranje_izvjestaja)
            SET_GUI_FORMS_LABEL_MAIN(lbl_broj_izvjestaja)
            SET_GUI_FORMS_LABEL_MAIN(lbl_email_send)

            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_current_item)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_counter)

            ' ULTRA PROGRESSBARS:
            SET_GUI_FORMS_ULTRA_PROGRESSBAR(UltraProgressBarMain)

        Catch ex As Exception
            mod_log_ErrorFileWrite("882078005" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. WorkerReportsProgress is switched on first, because
    ''' ReportProgress throws InvalidOperationException when it is False, and every stage method
    ''' calls ReportProgress. MyResp carries the first error; an empty string lets the next step
    ''' run.
    ''' </summary>
    Private Sub bw_main_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork

        Try
            ' 1. Set progres reporting
            bw_main.WorkerReportsProgress = True

            ' 2. "Antibug protector
            Dim MyResp As String = ""

            ' 3. WORK
            Threading.Thread.Sleep(SleepBetweenActionsMain)
            ' Checked even for the first step so all three steps share one pattern, and any can be
            ' reordered without changing the gate.
            If MyResp = "" Then
                MyResp = bw_main_DoWork_TEST_DIRECTORIES()
            End If

            Threading.Thread.Sleep(SleepBetweenActionsMain)
            ' Skipped when the folder check failed, so no report is written into a missing folder.
            If MyResp = "" Then
                MyResp = bw_main_DoWork_CREATE_REPORTS()
            End If

            Threading.Thread.Sleep(SleepBetweenActionsMain)
            ' Both conditions apply: reports must have been created without error, and sending
            ' must be requested. Otherwise MyResp stays as it is and no email is sent.
            If MyResp = "" Then
                If IsEmailSending = True Then
                    MyResp = bw_main_DoWork_EMAILS_SEND()
                End If
            End If

            ' 4. Send Results back:
            Threading.Thread.Sleep(SleepBetweenActionsSub)
            ' The only hand-off of the result. An exception that escapes the stage methods lands
            ' in the Catch below and replaces it with the bare exception message.
            m_bw_ErrMess = MyResp
            Threading.Thread.Sleep(SleepBetweenActionsSub)

        Catch ex As Exception
            ' The stage methods catch their own exceptions, so this mainly covers failures outside
            ' them, such as ReportProgress itself.
            m_bw_ErrMess = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread for each ReportProgress call. Add_Boolean True means a stage change:
    ''' the labels and bar visibility are updated. Add_Integer 2 with any Add_Boolean also updates
    ''' the bar and counter. Per-report messages are sent with Add_Boolean False, so they only move
    ''' the bar.
    ''' </summary>
    Private Sub bw_main_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged

        ' The cast is done before the Try. UserState must be a cls_rest_PROGRESS_INFO, which every
        ' ReportProgress call in this form supplies.
        Dim lmao_i As cls_rest_PROGRESS_INFO = CType(e.UserState, cls_rest_PROGRESS_INFO)

        Try
            '1. Change client resoinse:
            If lmao_i.Add_Boolean = True Then
                ' Code 0 is accepted but changes no label.
                If lmao_i.Add_Integer = 0 Then

                ElseIf lmao_i.Add_Integer = 1 Then
                    lbl_dostupnost_datoteka.Text = str_U_TIJEKU
                    SET_GUI_FORMS_LABEL_MAIN(lbl_dostupnost_datoteka)
                    lbl_stat_dostupnost_datoteka.Visible = True

                ElseIf lmao_i.Add_Integer = 2 Then
                    lbl_dostupnost_datoteka.Text = str_USPJESNO_ZAVRSENO
                    SET_GUI_FORMS_LABEL_OK(lbl_dostupnost_datoteka)
                    lbl_kreiranje_izvjestaja.Text = str_U_TIJEKU
                    SET_GUI_FORMS_LABEL_MAIN(lbl_kreiranje_izvjestaja)
                    lbl_stat_kreiranje_izvjestaja.Visible = True

                ElseIf lmao_i.Add_Integer = 3 Then
                    lbl_kreiranje_izvjestaja.Text = str_USPJESNO_ZAVRSENO
                    SET_GUI_FORMS_LABEL_OK(lbl_kreiranje_izvjestaja)
                    lbl_email_send.Text = str_U_TIJEKU
                    SET_GUI_FORMS_LABEL_MAIN(lbl_email_send)
                    lbl_stat_email_send.Visible = True

                ElseIf lmao_i.Add_Integer = 4 Then
                    lbl_email_send.Text = str_USPJESNO_ZAVRSENO
                    SET_GUI_FORMS_LABEL_OK(lbl_email_send)

                End If

                ' Inside the stage-change block: entering stage 2 shows the bar and the item
                ' labels. Any other stage hides them and clears their text, so the bar is hidden
                ' again when the email step starts.
                If lmao_i.Add_Integer = 2 Then
                    Me.UltraProgressBarMain.Visible = True
                    lbl_current_item.Visible = True
                    lbl_counter.Visible = True
                Else
                    Me.UltraProgressBarMain.Visible = False
                    Me.lbl_current_item.Text = ""
                    Me.lbl_counter.Text = ""
                    lbl_current_item.Visible = False
                    lbl_counter.Visible = False
                End If
            End If

            '3. Report progress to Progress BAR
            If lmao_i.Add_Integer = 2 Then

                ' A zero maximum (no reports selected) gives 0 instead of dividing by zero, which
                ' would produce a value CInt could not turn into a bar position.
                If lmao_i.Main_Counter_MAX <> 0 Then
                    ' The fraction is rounded to two decimals, then scaled. For example, 3 of 7
                    ' gives 0.428…, rounded to 0.43, so the bar shows 43. The first message has
                    ' CURRENT 0, so the bar starts at 0.
                    TempDbl = Math.Round(lmao_i.Main_Counter_CURRENT / lmao_i.Main_Counter_MAX, 2)
                Else
                    TempDbl = 0
                End If

                UltraProgressBarMain.Value = CInt(100 * TempDbl)

                lbl_current_item.Text = lmao_i.Main_NAME
                ' Shows the raw counter, for example "3/7". Main_NAME is the localized option name
                ' set just before ReportProgress.
                lbl_counter.Text = lmao_i.Main_Counter_CURRENT & "/" & lmao_i.Main_Counter_MAX
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("882078006" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork ends, whether or not any step failed. The outcome is in
    ''' m_bw_ErrMess, not in e.Error, because DoWork catches its own exceptions.
    ''' </summary>
    Private Sub bw_main_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted

        Try
            ' This must come before the DialogResult assignment. Setting DialogResult on a modal
            ' form starts closing it, and FormClosing would cancel that while the flag was still
            ' False.
            FormCloseOK = True
            ' Always OK, even after an error. The caller must check m_bw_ErrMess to tell the two
            ' apart.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            mod_log_ErrorFileWrite("882078007" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reports stage 1, then checks only that the temp folder exists, without trying to write into
    ''' it. Returns an empty string on success and an error text otherwise. The counters are zeroed
    ''' so the UI shows no leftover count.
    ''' </summary>
    Private Function bw_main_DoWork_TEST_DIRECTORIES() As String

        Dim function_return As String = ""

        Try
            ' A fresh object built from oRes is passed, so the UI handler never reads oRes itself
            ' while the worker goes on changing it.
            oRes.Add_Boolean = True
            oRes.Main_NAME = ""
            oRes.Main_Counter_CURRENT = 0
            oRes.Main_Counter_MAX = 0
            oRes.Add_Integer = 1
            bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' The missing-folder text is a fixed literal, not one of the localized string
            ' resources used for the other errors.
            If System.IO.Directory.Exists(ReportFolder_FULL) = False Then
                function_return = "Error! Directory does not exists!"
            Else
                function_return = ""
            End If

            Return function_return

        Catch ex As Exception
            function_return = str_IzvjKnjig_Wait_ErrText_TEST_DIRECTORY & " - " & ex.Message
            Return function_return
        End Try

    End Function

    ''' <summary>
    ''' Reports stage 2 with the expected total, then runs each report whose UseReport flag is set,
    ''' in a fixed order of twenty-two sections. Before each one it increments the counter and
    ''' reports the option name. A SubWork exception stops the loop at that report and is returned
    ''' as text; PDFs already made stay in the attachment table.
    ''' </summary>
    Private Function bw_main_DoWork_CREATE_REPORTS() As String

        Dim function_return As String = ""

        Try
            ' Read again here rather than taken from the label. The n/max counter stays within
            ' range only if this count matches the number of UseReport flags that are True.
            Dim lmao_MAX As Integer = CurIzvj_Settings_Obj.GetNumberOfIncludedReports()

            oRes.Add_Boolean = True
            oRes.Main_NAME = ""
            oRes.Main_Counter_CURRENT = 0
            oRes.Main_Counter_MAX = lmao_MAX
            oRes.Add_Integer = 2
            ' This is the stage-change message (Add_Boolean True) that shows the bar at 0/max.
            bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
            ' Every later message in this method is a progress-only update: ProgressChanged skips
            ' the label block and just moves the bar and counter.
            oRes.Add_Boolean = False

            ' 1. IZVJ_FIN_OSNOVNO
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_OSNOVNO = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_OSNOVNO
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                ' Runs on the worker thread, like every SubWork. These methods touch no controls;
                ' they change only fields and v_AttachemtPaths_DTable.
                SubWork_IZVJ_FIN_OSNOVNO()
            End If

            ' 2. IZVJ_FIN_DJELATNICI
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_DJELATNICI = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_DJELATNICI
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_FIN_DJELATNICI()
            End If

            ' 3. IZVJ_FIN_DJELATNICI_PLACANJA
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_DJELATNICI_PLACANJA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_DJELATNICI_PLACANJA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_FIN_DJELATNICI_PLACANJA()
            End If

            ' 4. IZVJ_FIN_VRSTE_PLACANJA1
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_VRSTE_PLACANJA1 = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_VRSTE_PLACANJA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_FIN_VRSTE_PLACANJA()
            End If

            ' 5. IZVJ_FIN_VRSTE_PLACANJA_POREZI
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_VRSTE_PLACANJA_POREZI = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_VRSTE_PLACANJA_POREZI
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_FIN_VRSTE_PLACANJA_POREZI()
            End If

            ' 6. IZVJ_FIN_GRUPAMA
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_GRUPAMA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_GRUPAMA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_FIN_GRUPAMA()
            End If

            ' 7. IZVJ_FIN_KATEG_ARTIKALA
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_KATEG_ARTIKALA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_KATEG_ARTIKALA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_FIN_KATEG_ARTIKALA()
            End If

            ' 8. IZVJ_FIN_NAPOJNICE
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_NAPOJNICE = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_NAPOJNICE
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_FIN_NAPOJNICE()
            End If

            ' 9. ZBIRNI_IZVJ_PROMET_I_NAPOJNICE
            If CurIzvj_Settings_Obj.UseReport_IZVJ_FIN_PROMET_I_NAPOJNICE = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_FIN_PROMET_I_NAPOJNICE
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_FIN_PROMET_I_NAPOJNICE()
            End If

            ' 10. IZVJ_MAT_PRODANI_ARTIKLI
            If CurIzvj_Settings_Obj.UseReport_IZVJ_MAT_PRODANI_ARTIKLI = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_MAT_PRODANI_ARTIKLI
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_MAT_PRODANI_ARTIKLI()
            End If

            ' 11. IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA
            If CurIzvj_Settings_Obj.UseReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA()
            End If

            ' 12. IZVJ_KNJIGA_DNEVNIH_PROMETA
            If CurIzvj_Settings_Obj.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_KNJIGA_DNEVNIH_PROMETA()
            End If

            ' 13. IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA
            If CurIzvj_Settings_Obj.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA()
            End If

            ' 14. IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA
            If CurIzvj_Settings_Obj.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA()
            End If

            ' 15. IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA
            If CurIzvj_Settings_Obj.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_POREZIMA()
            End If

            ' 16. IZVJ_SKLAD_LISTA_PRIMKI
            If CurIzvj_Settings_Obj.UseReport_SKLAD_LISTA_PRIMKI = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_SKLAD_LISTA_PRIMKI
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_SKLAD_LISTA_PRIMKI()
            End If

            ' 17. IZVJ_SKLAD_LISTA_INVENTURA
            If CurIzvj_Settings_Obj.UseReport_SKLAD_LISTA_INVENTURA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_SKLAD_LISTA_INVENTURA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_SKLAD_LISTA_INVENTURA()
            End If

            ' 18. IZVJ_SKLAD_LISTA_IZDATNICA
            If CurIzvj_Settings_Obj.UseReport_SKLAD_LISTA_IZDATNICA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_SKLAD_LISTA_IZDATNICA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_SKLAD_LISTA_IZDATNICA()
            End If

            ' 19. IZVJ_SKLAD_STANJE
            If CurIzvj_Settings_Obj.UseReport_SKLAD_STANJE = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_SKLAD_STANJE
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_SKLAD_STANJE()
            End If

            ' 20. IZVJ_SKLAD_KNJIGA_POPISA
            If CurIzvj_Settings_Obj.UseReport_SKLAD_KNJIGA_POPISA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_SKLAD_KNJIGA_POPISA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_SKLAD_KNJIGA_POPISA()
            End If

            ' 21. IZVJ_RACUNI_LISTA
            If CurIzvj_Settings_Obj.UseReport_RACUNI_LISTA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_RACUNI_LISTA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_RACUNI_LISTA()
            End If

            ' 22. IZVJ_RACUNI_LISTA_SA_STAVKAMA
            If CurIzvj_Settings_Obj.UseReport_RACUNI_LISTA_SA_STAVKAMA = True Then
                oRes.Main_NAME = str_IzvjKnjig_Opt_RACUNI_LISTA_SA_STAVKAMA
                oRes.Main_Counter_CURRENT += 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                Threading.Thread.Sleep(SleepBetweenActionsSub)
                SubWork_RACUNI_LISTA_SA_STAVKAMA()
            End If

            ' Reached only when every selected report finished; the empty string lets DoWork go on
            ' to email.
            Return function_return

        Catch ex As Exception
            ' The SubWork message already carries the report title, so the final text reads as the
            ' step prefix, a dash, then the report-specific message.
            function_return = str_IzvjKnjig_Wait_ErrText_CREATE_REPORT & " - " & ex.Message
            Return function_return
        End Try

    End Function

    ''' <summary>
    ''' Reports stage 3, builds an email from the v_ fields, attaches every path collected in
    ''' v_AttachemtPaths_DTable and sends it to v_ToAddress. The CBool and CInt conversions of the
    ''' SSL flag and port happen inside this Try, so bad values come back as this step's error text.
    ''' </summary>
    Private Function bw_main_DoWork_EMAILS_SEND() As String

        Dim function_return As String = ""

        Try
            oRes.Add_Boolean = True
            oRes.Main_NAME = ""
            oRes.Main_Counter_CURRENT = 0
            oRes.Main_Counter_MAX = 0
            oRes.Add_Integer = 3
            bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            'Get Sender Parameters
            Dim cls_MyEmail As New cls_ser_EMAIL(v_SMTP_server, v_Sender_Address, v_Sender_UserName, v_Sender_Password, CBool(v_SMTP_enable_SSL), CInt(v_SMTP_port))

            ' Subject and message are set before the attachments are added; all three must be in
            ' place before SendEmailMessage.
            cls_MyEmail.Set_Subject(v_Email_Subject)
            cls_MyEmail.Set_Message(v_Email_Message)

            Dim i As Integer
            Dim TempCount As Integer = v_AttachemtPaths_DTable.Rows.Count
            ' With no rows (no reports selected) the loop does nothing and the email is sent
            ' without attachments.
            For i = 0 To TempCount - 1 Step 1
                cls_MyEmail.Add_Attachment(mod_convert_data_DB_To_APP_Get_TEXT(v_AttachemtPaths_DTable.Rows(i).Item("AttachmentFullPath")))
            Next i

            ' One recipient string. Any send failure is caught below and turned into the returned
            ' message.
            cls_MyEmail.SendEmailMessage(v_ToAddress)

            Return function_return

        Catch ex As Exception
            ' Only ex.Message is kept, prefixed with the localized email-step error text.
            function_return = str_IzvjKnjig_Wait_ErrText_EMAIL_SEND & " - " & ex.Message
            Return function_return
        End Try

    End Function

#Region "CREATE REPORTS BY REPORT TYPE"

    ''' <summary>
    ''' Every SubWork method has the same shape: load a data object for selDay_START to selDay_END,
    ''' build the PDF path, fill a LocalReport through CreateLocalReport with that report's print
    ''' index, write the PDF, then record the path. Because the path is added last, a failure at any
    ''' earlier point leaves no attachment row for this report.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_OSNOVNO()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Fin_OSNOVNO = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(selDay_START, selDay_END)

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_OSNOVNO & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            ' The print index picks the report layout that CreateLocalReport binds to RPS. It must
            ' match the type of data object passed.
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_OSNOVNO)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            ' The file lands in ReportFolder_FULL under the report title plus the shared suffix,
            ' so a second run with the same title and period writes to the same name.
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            ' The rethrown exception carries the localized action-failed text, the report title
            ' and ex.Message. Its inner exception is ex.InnerException, not ex itself.
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_OSNOVNO & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Financial report per employee, built with the shared pattern from a single query.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_DJELATNICI()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Fin_DJELATNICI = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA(selDay_START, selDay_END)

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_DJELATNICI & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_DJELATNICI & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Needs two queries for the same period: the per-employee payment data and the
    ''' per-payment-type data. The second is attached to the first before the layout is filled.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_DJELATNICI_PLACANJA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Fin_DJELATNICI_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(selDay_START, selDay_END)
            ' This is the same query that SubWork_IZVJ_FIN_VRSTE_PLACANJA runs. When both reports
            ' are selected, it runs once for each of them.
            Dim lmao_PLACANJA_OBJ As cls_izvj_Fin_VRSTE_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(selDay_START, selDay_END)

            ' 2. Refill Data
            RPS.PoVrstamaPlacanjaObj = lmao_PLACANJA_OBJ

            ' 3. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_DJELATNICI_PLACANJA & "_" & FileName_Sufix & ".pdf"

            ' 4. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA)

            ' 5. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 6. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_DJELATNICI_PLACANJA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Financial report per payment type, built with the shared pattern from a single query.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_VRSTE_PLACANJA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Fin_VRSTE_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(selDay_START, selDay_END)

            ' 2. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_VRSTE_PLACANJA & "_" & FileName_Sufix & ".pdf"

            ' 3. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA)

            ' 4. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 5. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_VRSTE_PLACANJA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Financial report per payment type and tax. The object created by New is replaced at once by
    ''' the query result, so the data comes only from the query.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_VRSTE_PLACANJA_POREZI()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As New cls_izvj_Fin_VRSTE_PLACANJA_POREZI
            RPS = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(selDay_START, selDay_END)

            ' 2. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_VRSTE_PLACANJA_POREZI & "_" & FileName_Sufix & ".pdf"

            ' 3. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI)

            ' 4. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 5. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_VRSTE_PLACANJA_POREZI & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Financial report per article group; the query's class and the report title use
    ''' GRUPE_ARTIKALA while the option uses GRUPAMA.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_GRUPAMA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Fin_GRUPE_ARTIKALA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_GRUPAMA_ARTIKALA(selDay_START, selDay_END)

            ' 2. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_GRUPE_ARTIKALA & "_" & FileName_Sufix & ".pdf"

            ' 3. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA)

            ' 4. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 5. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_GRUPE_ARTIKALA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' The category report is filled from the KATEGORIJAMA_POREZI query and its
    ''' cls_izvj_Fin_KATEGORIJE_POREZI result, under the category-of-articles title.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_KATEG_ARTIKALA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Fin_KATEGORIJE_POREZI = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_KATEGORIJAMA_POREZI(selDay_START, selDay_END)

            ' 2. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_KATEGORIJE_ARTIKALA & "_" & FileName_Sufix & ".pdf"

            ' 3. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA)

            ' 4. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 5. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_KATEGORIJE_ARTIKALA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Passes Enum_Period_Type.PERIOD so the query covers the selected range;
    ''' SubWork_IZVJ_FIN_PROMET_I_NAPOJNICE uses the same call.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_NAPOJNICE()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Fin_NAPOJNICE = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(selDay_START, selDay_END, Enum_Period_Type.PERIOD)

            ' 3. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_NAPOJNICE & "_" & FileName_Sufix & ".pdf"

            ' 4. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE)

            ' 5. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 6. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_NAPOJNICE & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' A combined report built from three separate queries: per employee with payments, per payment
    ''' type, and the NAPOJNICE query. They are merged into one cls_izvj_Fin_PROMET_I_NAPOJNICE
    ''' object.
    ''' </summary>
    Public Sub SubWork_IZVJ_FIN_PROMET_I_NAPOJNICE()

        Try
            ' 1. Include RawData AND Postavke
            Dim IZVJ_DJELATNICE_Obj As cls_izvj_Fin_DJELATNICI_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(selDay_START, selDay_END)
            Dim IZVJ_VRSTE_PLACANJA_Obj As cls_izvj_Fin_VRSTE_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(selDay_START, selDay_END)
            Dim IZVJ_NAPOJNICE_Obj As cls_izvj_Fin_NAPOJNICE = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(selDay_START, selDay_END, Enum_Period_Type.PERIOD)

            Dim RPS As New cls_izvj_Fin_PROMET_I_NAPOJNICE
            ' SetData_ALL receives the three sources first. The three FILL calls that follow build
            ' the report's tables from them, in the order shown.
            RPS.SetData_ALL(IZVJ_DJELATNICE_Obj, IZVJ_VRSTE_PLACANJA_Obj, IZVJ_NAPOJNICE_Obj)
            RPS.FILL_Promet_I_Napojnice_MAIN()
            RPS.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet()
            RPS.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL()

            ' 2. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_FIN_PROMET_NAPOJNICE_ZBIRNO & "_" & FileName_Sufix & ".pdf"

            ' 3. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO)

            ' 4. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 5. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_FIN_PROMET_NAPOJNICE_ZBIRNO & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Sold-articles report. Its view is sorted by article code and the printed sort caption is set
    ''' to match.
    ''' </summary>
    Public Sub SubWork_IZVJ_MAT_PRODANI_ARTIKLI()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA(selDay_START, selDay_END)
            ' Sorting is applied to the DataView before CreateLocalReport, so the PDF rows come
            ' out in this order.
            RPS.ArticlesDView_FULL.Sort = "ar_sifra"
            RPS.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA

            ' 2. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI & "_" & FileName_Sufix & ".pdf"

            ' 3. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI)

            ' 4. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 5. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Sold articles grouped. Orig_Artikli_DView is sorted by TOT_UKUPNO descending with ar_sifra
    ''' breaking ties, so equal totals still get a fixed order.
    ''' </summary>
    Public Sub SubWork_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_GRUPAMA(selDay_START, selDay_END)
            RPS.Orig_Artikli_DView.Sort = "TOT_UKUPNO DESC, ar_sifra"

            ' SortBy_ColumnName and the caption are set separately from the view sort above; both
            ' are handed to the report object as they stand.
            RPS.SortBy_ColumnName = "ar_sifra"
            RPS.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA

            ' 2. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPAMA & "_" & FileName_Sufix & ".pdf"

            ' 3. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA)

            ' 4. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 5. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPAMA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Daily turnover book. One financial query per day in the period adds a row for each day with
    ''' a non-zero total, and a last query over the whole period supplies the totals.
    ''' </summary>
    Public Sub SubWork_IZVJ_KNJIGA_DNEVNIH_PROMETA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As New cls_izvj_List_DNEVNI_PROMETI_Osnovno
            ' The period is stored on the report object, and the day loop below starts from it.
            RPS.Selected_Day_Start = selDay_START
            RPS.Selected_Day_End = selDay_END

            ' 2. Create LIST OF DAYS between
            Dim DnevniPrometList_DateLista As New List(Of DateTime)
            ' Days are stepped from the start time in whole days while they stay before the end.
            ' If the start is 00:00 of day 1 and the end is 00:00 of day 4, the list holds days 1,
            ' 2 and 3. If the start is not before the end, the list is empty and the table gets no
            ' rows.
            Dim CurrentLoopDay As DateTime = RPS.Selected_Day_Start
            While CurrentLoopDay < RPS.Selected_Day_End
                DnevniPrometList_DateLista.Add(CurrentLoopDay)
                CurrentLoopDay = CurrentLoopDay.AddDays(1)
            End While

            ' 3. Run Query over list
            Dim i As Integer
            Dim TempCount As Integer = DnevniPrometList_DateLista.Count
            Dim lmao_FINANCIJSKO_OSNOVNO As cls_izvj_Fin_OSNOVNO

            For i = 0 To TempCount - 1 Step 1
                ' Each day is queried alone with Nothing as the second argument, which for a
                ' DateTime parameter is the default DateTime value.
                lmao_FINANCIJSKO_OSNOVNO = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(DnevniPrometList_DateLista(i), Nothing)
                ' Days with a zero total add no row, so quiet days do not appear in the book. The
                ' whole-period query below still covers them.
                If lmao_FINANCIJSKO_OSNOVNO.tot_TOTAL <> 0 Then
                    Dim lmao_row_NEW As DataRow = RPS.ListaPrometa.NewRow

                    lmao_row_NEW.Item("rz_dan") = mod_convert_data_DB_To_APP_Get_DATE(lmao_FINANCIJSKO_OSNOVNO.SelectedDay)
                    lmao_row_NEW.Item("OSNOVICA") = lmao_FINANCIJSKO_OSNOVNO.tot_OSNOVICA
                    lmao_row_NEW.Item("POV_NAK") = lmao_FINANCIJSKO_OSNOVNO.tot_POVRATNA_NAKNADA
                    lmao_row_NEW.Item("PDV") = lmao_FINANCIJSKO_OSNOVNO.tot_PDV
                    lmao_row_NEW.Item("TOTAL") = lmao_FINANCIJSKO_OSNOVNO.tot_TOTAL

                    lmao_row_NEW.Item("BR_RACUNA") = lmao_FINANCIJSKO_OSNOVNO.UkupanBrojRacuna
                    lmao_row_NEW.Item("PocetniRacunFull") = mod_convert_data_DB_To_APP_Get_TEXT(lmao_FINANCIJSKO_OSNOVNO.PocetniRacunFull)
                    lmao_row_NEW.Item("ZavrsniRacunFull") = mod_convert_data_DB_To_APP_Get_TEXT(lmao_FINANCIJSKO_OSNOVNO.ZavrsniRacunFull)

                    RPS.ListaPrometa.Rows.Add(lmao_row_NEW)
                End If
            Next i

            ' The report reads the rows through the table's default view, which has no sort set
            ' here, so rows stay in day order.
            RPS.ListaPrometaDView = RPS.ListaPrometa.DefaultView

            ' One query over the whole period supplies the report totals instead of summing the
            ' daily rows here.
            RPS.Tot_DnevniPromet_Fin_OSNOVNO_Obj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(RPS.Selected_Day_Start, RPS.Selected_Day_End)

            ' 2. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_OSNOVNO & "_" & FileName_Sufix & ".pdf"

            ' 3. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO)

            ' 4. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 5. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_OSNOVNO & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Daily turnover by payment type. For each day with a non-zero total it adds one day row, plus
    ''' one main-table row and one payment row for each payment type of that day. All three are
    ''' linked by the running number lmao_rb.
    ''' </summary>
    Public Sub SubWork_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As New cls_izvj_List_DNEVNI_PROMETI_Placanja
            RPS.Selected_Day_Start = selDay_START
            RPS.Selected_Day_End = selDay_END

            ' 2. Create LIST OF DAYS between
            Dim DnevniPrometList_DateLista As New List(Of DateTime)
            Dim CurrentLoopDay As DateTime = RPS.Selected_Day_Start
            While CurrentLoopDay < RPS.Selected_Day_End
                DnevniPrometList_DateLista.Add(CurrentLoopDay)
                CurrentLoopDay = CurrentLoopDay.AddDays(1)
            End While

            ' 3. Run Query over list
            Dim i As Integer
            Dim TempCount As Integer = DnevniPrometList_DateLista.Count

            ' lmao_rb is the day's number in the period and links a day row to its payment rows.
            Dim lmao_rb As Integer = 0
            Dim lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA As cls_izvj_Fin_VRSTE_PLACANJA
            Dim lmao_rz_as_sypl_name As String

            Dim lmao_TOT_IznosPoNacinuPlacanja As Double
            Dim j As Integer
            Dim TempCount2 As Integer
            Dim lmao_FirstItem As Boolean

            For i = 0 To TempCount - 1 Step 1
                ' It is incremented for every day, including days skipped below, so the numbers
                ' can have gaps. If day 2 of three has a zero total, the rows carry 1 and 3.
                lmao_rb = lmao_rb + 1
                lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(DnevniPrometList_DateLista(i), Nothing)

                ' Zero-total days add nothing to any of the three tables.
                If lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_TOTAL <> 0 Then
                    TempCount2 = lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count

                    ' The day row is added before the payment loop, so a day with a non-zero total
                    ' but no payment rows still gets a day row and no main-table rows.
                    RPS.AddRow_PoPlacanjima_DataSet_DNEVNI_PROMETI(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.SelectedDay,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_OSNOVICA,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_POVRATNA_NAKNADA,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_PDV,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_TOTAL,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.UkupanBrojRacuna,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.PocetniRacunFull,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.ZavrsniRacunFull,
                                                              lmao_rb)

                    ' One pass per payment-type row of that day; its long name and TOTAL are
                    ' converted from the database values.
                    For j = 0 To TempCount2 - 1 Step 1
                        lmao_rz_as_sypl_name = mod_convert_data_DB_To_APP_Get_TEXT(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(j).Item("sypl_name_long"))
                        lmao_TOT_IznosPoNacinuPlacanja = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(j).Item("TOTAL")))

                        ' Only the first payment row of a day is flagged. This lets
                        ' AddRow_PoPlacanjima_DataTable_MAIN tell the first line of a day apart
                        ' from the rest, even though each line repeats the day's totals.
                        If j = 0 Then
                            lmao_FirstItem = True
                        Else
                            lmao_FirstItem = False
                        End If

                        RPS.AddRow_PoPlacanjima_DataTable_MAIN(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.SelectedDay,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_OSNOVICA,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_POVRATNA_NAKNADA,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_PDV,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_TOTAL,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.UkupanBrojRacuna,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.PocetniRacunFull,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.ZavrsniRacunFull,
                                                               lmao_FirstItem,
                                                               lmao_rz_as_sypl_name,
                                                               lmao_TOT_IznosPoNacinuPlacanja)

                        ' The payment row carries the same lmao_rb as its day row, which is how
                        ' the two are matched.
                        RPS.AddRow_PoPlacanjima_DataSet_PLACANJA(lmao_rz_as_sypl_name,
                                                                lmao_TOT_IznosPoNacinuPlacanja,
                                                                lmao_rb)
                    Next j
                End If
            Next i

            ' The report totals come from one query over the whole period, like the basic daily
            ' book.
            RPS.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(RPS.Selected_Day_Start, RPS.Selected_Day_End)
            ' The first table of the day dataset is copied (data and structure), so the view the
            ' report reads is separate from the dataset that built it.
            RPS.ListaPrometaDTable = RPS.DnevniPrometPoDanima_Po_Placanjima_DSet.Tables(0).Copy
            RPS.ListaPrometaDView = RPS.ListaPrometaDTable.DefaultView

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Daily turnover by tax rate. The shape is the same as the by-payment version, but each day is
    ''' queried with the basic financial query and split by that day's RekapitulacijaPoreza_DTable
    ''' rows. The name, base, tax and total for each rate are linked to the day row through lmao_rb.
    ''' </summary>
    Public Sub SubWork_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As New cls_izvj_List_DNEVNI_PROMETI_Porezi
            RPS.Selected_Day_Start = selDay_START
            RPS.Selected_Day_End = selDay_END

            ' 2. Create LIST OF DAYS between
            Dim DnevniPrometList_DateLista As New List(Of DateTime)
            Dim CurrentLoopDay As DateTime = RPS.Selected_Day_Start
            While CurrentLoopDay < RPS.Selected_Day_End
                DnevniPrometList_DateLista.Add(CurrentLoopDay)
                CurrentLoopDay = CurrentLoopDay.AddDays(1)
            End While

            ' 3. Run Query over list
            Dim i As Integer
            Dim TempCount As Integer = DnevniPrometList_DateLista.Count

            Dim lmao_rb As Integer = 0
            Dim lmao_DnevniPromet_Fin_OSNOVNO_Obj As cls_izvj_Fin_OSNOVNO
            Dim lmao_porez_naziv As String

            Dim lmao_TOT_por_OSNOVICA As Double
            Dim lmao_TOT_por_PDV As Double
            Dim lmao_TOT_por_TOTAL As Double

            Dim j As Integer
            Dim TempCount2 As Integer
            Dim lmao_FirstItem As Boolean

            For i = 0 To TempCount - 1 Step 1
                lmao_rb = lmao_rb + 1

                ' The per-day object supplies both the day totals and the per-tax breakdown used
                ' below.
                lmao_DnevniPromet_Fin_OSNOVNO_Obj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(DnevniPrometList_DateLista(i), Nothing)

                ' As in the other daily books, zero-total days are skipped, but lmao_rb has
                ' already been advanced for them.
                If lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL <> 0 Then
                    TempCount2 = lmao_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows.Count

                    RPS.AddRow_PoPorezima_DataSet_DNEVNI_PROMETI(lmao_DnevniPromet_Fin_OSNOVNO_Obj.SelectedDay,
                                                                 lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_OSNOVICA,
                                                                 lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_POVRATNA_NAKNADA,
                                                                 lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_PDV,
                                                                 lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL,
                                                                 lmao_DnevniPromet_Fin_OSNOVNO_Obj.UkupanBrojRacuna,
                                                                 lmao_DnevniPromet_Fin_OSNOVNO_Obj.PocetniRacunFull,
                                                                 lmao_DnevniPromet_Fin_OSNOVNO_Obj.ZavrsniRacunFull,
                                                                 lmao_rb)

                    ' One pass per tax rate of the day: gpdv_name with its OSNOVICA, PDV and
                    ' TOTAL.
                    For j = 0 To TempCount2 - 1 Step 1
                        lmao_porez_naziv = mod_convert_data_DB_To_APP_Get_TEXT(lmao_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(j).Item("gpdv_name"))

                        lmao_TOT_por_OSNOVICA = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(lmao_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(j).Item("OSNOVICA")))
                        lmao_TOT_por_PDV = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(lmao_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(j).Item("PDV")))
                        lmao_TOT_por_TOTAL = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(lmao_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(j).Item("TOTAL")))

                        If j = 0 Then
                            lmao_FirstItem = True
                        Else
                            lmao_FirstItem = False
                        End If

                        ' Each main-table row repeats the day totals next to one tax rate.
                        ' lmao_FirstItem marks only the first rate of the day.
                        RPS.AddRow_PoPorezima_DataTable_MAIN(lmao_DnevniPromet_Fin_OSNOVNO_Obj.SelectedDay,
                                                           lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_OSNOVICA,
                                                           lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_POVRATNA_NAKNADA,
                                                           lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_PDV,
                                                           lmao_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL,
                                                           lmao_DnevniPromet_Fin_OSNOVNO_Obj.UkupanBrojRacuna,
                                                           lmao_DnevniPromet_Fin_OSNOVNO_Obj.PocetniRacunFull,
                                                           lmao_DnevniPromet_Fin_OSNOVNO_Obj.ZavrsniRacunFull,
                                                           lmao_FirstItem,
                                                           lmao_porez_naziv,
                                                           lmao_TOT_por_OSNOVICA,
                                                           lmao_TOT_por_PDV,
                                                           lmao_TOT_por_TOTAL)

                        ' The tax row is keyed by lmao_rb to its day row.
                        RPS.AddRow_PoPorezima_DataSet_POREZI(lmao_porez_naziv,
                                                           lmao_TOT_por_OSNOVICA,
                                                           lmao_TOT_por_PDV,
                                                           lmao_TOT_por_TOTAL,
                                                           lmao_rb)
                    Next j
                End If
            Next i

            ' Totals for the whole period come from a single query, not from the rows added above.
            RPS.Tot_DnevniPromet_Fin_OSNOVNO_Obj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(RPS.Selected_Day_Start, RPS.Selected_Day_End)
            ' This copies the first table of the tax-day dataset, just as the by-payment version
            ' does with its own dataset.
            RPS.ListaPrometaDTable = RPS.DnevniPrometPoDanima_Po_Porezima_DSet.Tables(0).Copy
            RPS.ListaPrometaDView = RPS.ListaPrometaDTable.DefaultView

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Daily turnover by payment type and by tax. For each non-zero day it adds a day row, keeps
    ''' the day's result object, adds one payment row per payment type, and adds one main row per
    ''' tax-by-payment recap row. Init_Result_Dset then rebuilds the result tables, and the
    ''' whole-period query supplies the totals.
    ''' </summary>
    Public Sub SubWork_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_POREZIMA()

        Try
            ' 1. Include RawData AND Postavke
            Dim RPS As New cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi
            RPS.Selected_Day_Start = selDay_START
            RPS.Selected_Day_End = selDay_END

            ' 2. Create LIST OF DAYS between
            Dim DnevniPrometList_DateLista As New List(Of DateTime)
            Dim CurrentLoopDay As DateTime = RPS.Selected_Day_Start
            While CurrentLoopDay < RPS.Selected_Day_End
                DnevniPrometList_DateLista.Add(CurrentLoopDay)
                CurrentLoopDay = CurrentLoopDay.AddDays(1)
            End While

            ' 3. Run Query over list
            Dim i As Integer
            Dim j As Integer
            Dim TempCount As Integer = DnevniPrometList_DateLista.Count
            Dim lmao_rb As Integer = 0
            Dim TempCount2 As Integer
            ' The per-day result type here is cls_izvj_Fin_VRSTE_PLACANJA_POREZI, which holds both
            ' the payment-type table and the tax-by-payment recap.
            Dim lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA As cls_izvj_Fin_VRSTE_PLACANJA_POREZI
            Dim lmao_sypl_id As Integer
            Dim lmao_rz_as_sypl_name As String
            ' Assigning Nothing to a Double gives 0.0, so this holds 0 until the loops below
            ' first set it.
            Dim lmao_TOT_IznosPoNacinuPlacanja As Double = Nothing
            Dim lmao_FirstItem As Boolean

            For i = 0 To TempCount - 1 Step 1
                lmao_rb = lmao_rb + 1
                ' The day is queried alone with Nothing as the second argument, the same way as in
                ' the other daily books.
                lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(DnevniPrometList_DateLista(i), Nothing)

                If lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_TOTAL <> 0 Then

                    TempCount2 = lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows.Count

                    RPS.AddRow_PoPlacanjima_DataSet_DNEVNI_PROMETI(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.SelectedDay,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_OSNOVICA,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_POVRATNA_NAKNADA,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_PDV,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_TOTAL,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.UkupanBrojRacuna,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.PocetniRacunFull,
                                                              lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.ZavrsniRacunFull,
                                                              lmao_rb)

                    ' The whole per-day object is kept on RPS as well as the rows taken from it.
                    RPS.AddObject_ResultList(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA)

                    ' First pass: one payment row per payment type. Each total comes from
                    ' Get_Total_By_Placanje_ID on np_id_pk, not from a TOTAL column.
                    Dim lmao_placanje_RowCount As Integer = lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows.Count
                    For j = 0 To lmao_placanje_RowCount - 1 Step 1
                        lmao_sypl_id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows(j).Item("np_id_pk")))
                        lmao_rz_as_sypl_name = mod_convert_data_DB_To_APP_Get_TEXT(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows(j).Item("np_name"))
                        ' Before this line first runs, the variable holds 0.0.
                        lmao_TOT_IznosPoNacinuPlacanja = lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.Get_Total_By_Placanje_ID(lmao_sypl_id)

                        RPS.AddRow_PoPlacanjima_DataSet_PLACANJA(lmao_rz_as_sypl_name,
                                                               lmao_TOT_IznosPoNacinuPlacanja,
                                                               lmao_rb)
                    Next j

                    ' Second pass, over the tax-by-payment recap. TempCount2 was read from that
                    ' table's row count before the payment pass, and j is reused from it.
                    Dim lmao_por_RowCount As Integer = TempCount2
                    Dim lmao_por_naziv As String
                    Dim lmao_TOT_por_TOTAL As Double
                    Dim lmao_TOT_por_OSNOVICA As Double
                    Dim lmao_TOT_por_PDV As Double
                    Dim lmao_TOT_por_POV_NAK As Double
                    Dim lmao_por_id As Integer
                    Dim lmao_por_iznos As Double

                    ' Each recap row gives a payment type (np_id_pk, np_name) and a tax
                    ' (rs_gpdv_id_fk, gpdv_postotak, gpdv_name) with its POV_NAK, PDV and TOTAL.
                    ' The payment type's total is looked up again for each row.
                    For j = 0 To lmao_por_RowCount - 1 Step 1
                        lmao_sypl_id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(j).Item("np_id_pk")))
                        lmao_rz_as_sypl_name = mod_convert_data_DB_To_APP_Get_TEXT(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(j).Item("np_name"))
                        ' The same payment total is repeated on every recap row of that payment
                        ' type.
                        lmao_TOT_IznosPoNacinuPlacanja = lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.Get_Total_By_Placanje_ID(lmao_sypl_id)

                        lmao_por_id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(j).Item("rs_gpdv_id_fk")))
                        lmao_por_iznos = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(j).Item("gpdv_postotak")))

                        lmao_por_naziv = mod_convert_data_DB_To_APP_Get_TEXT(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(j).Item("gpdv_name"))

                        lmao_TOT_por_POV_NAK = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(j).Item("POV_NAK")))
                        lmao_TOT_por_PDV = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(j).Item("PDV")))
                        lmao_TOT_por_TOTAL = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(j).Item("TOTAL")))

                        ' The base is derived, not read. TOTAL 125.00 with POV_NAK 0.50 and PDV
                        ' 24.90 gives 125.00 − 0.50 − 24.90 = 99.60, rounded to two decimals.
                        lmao_TOT_por_OSNOVICA = mod_public_ROUND_DOUBLE(lmao_TOT_por_TOTAL - lmao_TOT_por_POV_NAK - lmao_TOT_por_PDV, 2)

                        ' Only the first recap row of the day is flagged, so a day with several
                        ' payment types and taxes still has exactly one first row.
                        If j = 0 Then
                            lmao_FirstItem = True
                        Else
                            lmao_FirstItem = False
                        End If

                        ' Unlike the other daily books, lmao_rb is passed to the main table too,
                        ' so main rows can also be tied to their day.
                        RPS.AddRow_PoPlacanjima_DataTable_MAIN(lmao_rb, lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.SelectedDay,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_OSNOVICA,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_POVRATNA_NAKNADA,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_PDV,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.tot_TOTAL,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.UkupanBrojRacuna,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.PocetniRacunFull,
                                                               lmao_FINANCIJSKO_PO_VRSTAMA_PLACANJA.ZavrsniRacunFull,
                                                               lmao_FirstItem,
                                                               lmao_rz_as_sypl_name,
                                                               lmao_TOT_IznosPoNacinuPlacanja,
                                                               lmao_por_id, lmao_por_iznos, lmao_por_naziv,
                                                               lmao_TOT_por_OSNOVICA, lmao_TOT_por_PDV, lmao_TOT_por_TOTAL)
                    Next j
                End If
            Next i

            ' 3. Rebuild FULL RESULT DSet
            RPS.Init_Result_Dset()

            ' The whole-period query uses the same payment-and-tax type, so the totals match the
            ' per-day breakdown.
            RPS.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(RPS.Selected_Day_Start, RPS.Selected_Day_End)

            ' This copies resDTable_DNEVNI_PROMETI, which Init_Result_Dset has just rebuilt, so
            ' this line must stay after that call.
            RPS.ListaPrometaDTable = RPS.resDTable_DNEVNI_PROMETI.Copy
            RPS.ListaPrometaDView = RPS.ListaPrometaDTable.DefaultView

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Receipt list for the period. A query object carries the start and end days with Is_All True,
    ''' Dobavljac_ID −1 and empty name and number fields. The returned list is sorted by
    ''' pr_sys_broj, and its SortBy fields are set to match.
    ''' </summary>
    Public Sub SubWork_SKLAD_LISTA_PRIMKI()

        Try
            ' 1. Include RawData AND Postavke
            Dim DSTART As DateTime = selDay_START
            Dim DEND As DateTime = selDay_END

            ' These query fields are passed to DBase_Skladiste_Get_PRIMKE_LIST exactly as set
            ' here.
            Dim qPrimka_HEADER As New cls_sklad_PRIMKA_Query
            qPrimka_HEADER.DateStart = DSTART
            qPrimka_HEADER.DateEnd = DEND
            qPrimka_HEADER.Is_All = True
            qPrimka_HEADER.Dobavljac_ID = -1
            qPrimka_HEADER.Dobavljac_Name = ""
            qPrimka_HEADER.Broj = ""

            Dim RPS As New cls_sklad_PRIMKA_List
            ' The instance created by New is replaced by the query result.
            RPS = var_DatabaseObject.DBase_Skladiste_Get_PRIMKE_LIST(qPrimka_HEADER)
            ' SortBy_Index and SortBy_Description describe the order set on PrimkeDView, and the
            ' printed caption comes from them.
            RPS.PrimkeDView.Sort = "pr_sys_broj"
            RPS.SortBy_Index = 1
            RPS.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_BROJ

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_LISTA_PRIMKE & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_PRIMKI)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_SKLAD_LISTA_PRIMKI & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Inventory list for the period, queried with True as the third argument and sorted by
    ''' iz_datetime. No SortBy caption is set, unlike the other list reports.
    ''' </summary>
    Public Sub SubWork_SKLAD_LISTA_INVENTURA()

        Try
            Dim RPS As cls_sklad_INVENTURA_List
            RPS = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_LIST(selDay_START, selDay_END, True)
            RPS.Result_DView.Sort = "iz_datetime"

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_LISTA_INVENTURA & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_INVENTURA)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_SKLAD_LISTA_INVENTURA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Issue-note list for the period, queried with True as the third argument and sorted by
    ''' iz_broj. The SortBy index and caption are set to match, as in the receipt list.
    ''' </summary>
    Public Sub SubWork_SKLAD_LISTA_IZDATNICA()

        Try
            Dim RPS As cls_sklad_IZDATNICA_List
            RPS = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICE_LIST(selDay_START, selDay_END, True)
            RPS.Result_DView.Sort = "iz_broj"
            RPS.SortBy_Index = 1
            RPS.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_BROJ

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_LISTA_IZDATNICE & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_IZDATNICA)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_SKLAD_LISTA_IZDATNICA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Stock state up to the end day. Every article from the article-list query gets its article
    ''' card from a fixed early start date up to the end of selDay_END, so selDay_START plays no
    ''' part here. One row per article goes into DTable_STANJE_SKLADISTA, running totals are kept,
    ''' and the tax recap is rebuilt from the rows.
    ''' </summary>
    Public Sub SubWork_SKLAD_STANJE()

        Try
            Dim RPS As New cls_sklad_REPORT_Stanje_Detaljno

            ' 2. Include RawData AND Postavke
            ' 2. IMPORTANT DATA
            RPS.DateStart = New DateTime(2000, 1, 1)
            ' The end is stretched to 23:59:59 of the selected end day, so movements at any time
            ' on that day are counted whatever time selDay_END carries.
            RPS.DateEnd = New DateTime(selDay_END.Year, selDay_END.Month, selDay_END.Day, 23, 59, 59)

            Dim qAR_list As New cls_osn_ARTIKAL_List
            ' These two filter values go to DBase_Get_ARTIKLI_LISTA as they stand, and its result
            ' replaces the query object.
            qAR_list.Query_ar_is_active = 1
            qAR_list.Query_ar_kat_id_fk = 1
            qAR_list = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(qAR_list)

            RPS.DTable_Artikli = qAR_list.Lista_DTable

            Dim lmao_ar_id As Integer
            Dim lmao_AR_NAZIV As String
            Dim lmao_NewRow As DataRow

            Dim lmao_skladiste_kartica_artikla_obj As cls_sklad_REPORT_Kartica_Artikla
            Dim i As Integer
            ' Each article costs one card query, so run time grows with the number of articles
            ' returned.
            Dim TempCount = RPS.DTable_Artikli.Rows.Count

            ' The totals are reset before the loop because they are accumulated with += below.
            RPS.Total_Kolicina_ULAZ = 0
            RPS.Total_Kolicina_IZLAZ = 0
            RPS.Total_Kolicina_STANJE = 0
            RPS.Total_Stanje_VPC = 0
            RPS.Total_Stanje_MPC = 0

            For i = 0 To TempCount - 1 Step 1
                lmao_ar_id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(RPS.DTable_Artikli.Rows(i).Item("ar_id_pk")))
                lmao_AR_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(RPS.DTable_Artikli.Rows(i).Item("ar_naziv"))

                ' Each card covers this report's start and end, not the selected period.
                lmao_skladiste_kartica_artikla_obj = var_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(RPS.DateStart, RPS.DateEnd, lmao_ar_id)
                lmao_NewRow = RPS.DTable_STANJE_SKLADISTA.NewRow

                lmao_NewRow.Item("ar_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.id)
                lmao_NewRow.Item("ar_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.sifra)
                lmao_NewRow.Item("ar_naziv") = mod_convert_data_APP_To_DB_Get_TEXT(lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.naziv)
                lmao_NewRow.Item("ar_jmj") = mod_convert_data_APP_To_DB_Get_TEXT(lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.jmj)
                lmao_NewRow.Item("ar_povratna_naknada") = lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.povratna_naknada
                lmao_NewRow.Item("ar_min_kol") = lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.min_kol_skladiste

                lmao_NewRow.Item("ar_pdv_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.pdv_id)
                lmao_NewRow.Item("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.pdv_naziv)
                lmao_NewRow.Item("gpdv_postotak") = lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.pdv_postotak

                lmao_NewRow.Item("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(lmao_skladiste_kartica_artikla_obj.res_Artikal_Obj.grupa_naziv)
                lmao_NewRow.Item("pros_nab_vpc") = lmao_skladiste_kartica_artikla_obj.var_Prosjecna_Nabavna_VPC

                ' The in-quantity column counts the opening stock as well as the period receipts.
                ' For example, an opening quantity of 5 with 12 received gives 17.
                lmao_NewRow.Item("kol_ulaz") = lmao_skladiste_kartica_artikla_obj.var_PocStanje_KOLICINA + lmao_skladiste_kartica_artikla_obj.var_period_KOLICINA_ULAZ
                lmao_NewRow.Item("kol_izlaz") = lmao_skladiste_kartica_artikla_obj.var_period_KOLICINA_IZLAZ
                lmao_NewRow.Item("kol_stanje") = lmao_skladiste_kartica_artikla_obj.var_period_KOLICINA_STANJE

                ' Stock value at purchase price is quantity times the average purchase price: 10
                ' units at 2.50 gives 25.00. The same product feeds Total_Stanje_Nabava_VPC below.
                lmao_NewRow.Item("stanje_nabava") = lmao_skladiste_kartica_artikla_obj.var_period_KOLICINA_STANJE * lmao_skladiste_kartica_artikla_obj.var_Prosjecna_Nabavna_VPC
                lmao_NewRow.Item("vpc") = lmao_skladiste_kartica_artikla_obj.res_Artikal_VPC
                lmao_NewRow.Item("mpc") = lmao_skladiste_kartica_artikla_obj.res_Artikal_MPC
                lmao_NewRow.Item("stanje_VPC") = lmao_skladiste_kartica_artikla_obj.var_Stanje_UKUPNO_VPC
                lmao_NewRow.Item("stanje_MPC") = lmao_skladiste_kartica_artikla_obj.var_Stanje_UKUPNO_MPC

                RPS.DTable_STANJE_SKLADISTA.Rows.Add(lmao_NewRow)

                ' Totals are summed at full precision and rounded only once after the loop, so
                ' small per-article rounding errors don't add up.
                RPS.Total_Kolicina_ULAZ += lmao_skladiste_kartica_artikla_obj.var_period_KOLICINA_ULAZ
                RPS.Total_Kolicina_IZLAZ += lmao_skladiste_kartica_artikla_obj.var_period_KOLICINA_IZLAZ
                RPS.Total_Kolicina_STANJE += lmao_skladiste_kartica_artikla_obj.var_period_KOLICINA_STANJE
                RPS.Total_Stanje_Nabava_VPC += lmao_skladiste_kartica_artikla_obj.var_period_KOLICINA_STANJE * lmao_skladiste_kartica_artikla_obj.var_Prosjecna_Nabavna_VPC

                RPS.Total_Stanje_VPC += lmao_skladiste_kartica_artikla_obj.var_Stanje_UKUPNO_VPC
                RPS.Total_Stanje_MPC += lmao_skladiste_kartica_artikla_obj.var_Stanje_UKUPNO_MPC
            Next i

            ' Every total is rounded to two decimals before the report reads it.
            RPS.Total_Kolicina_ULAZ = mod_public_ROUND_DOUBLE(RPS.Total_Kolicina_ULAZ, 2)
            RPS.Total_Kolicina_IZLAZ = mod_public_ROUND_DOUBLE(RPS.Total_Kolicina_IZLAZ, 2)
            RPS.Total_Kolicina_STANJE = mod_public_ROUND_DOUBLE(RPS.Total_Kolicina_STANJE, 2)
            RPS.Total_Stanje_Nabava_VPC = mod_public_ROUND_DOUBLE(RPS.Total_Stanje_Nabava_VPC, 2)
            RPS.Total_Stanje_VPC = mod_public_ROUND_DOUBLE(RPS.Total_Stanje_VPC, 2)
            RPS.Total_Stanje_MPC = mod_public_ROUND_DOUBLE(RPS.Total_Stanje_MPC, 2)

            ' The report reads the default view, sorted by article name, and the printed sort
            ' caption says so.
            RPS.DView_STANJE_SKLADISTA = RPS.DTable_STANJE_SKLADISTA.DefaultView
            RPS.DView_STANJE_SKLADISTA.Sort = "ar_naziv"
            RPS.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
            ' The tax recap is rebuilt only after every article row is in the table.
            RPS.Refill_REKAPITULACIJA_POREZA()

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_STANJE_SKLADISTA & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_SKLAD_STANJE & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Stocktaking book for the period, taken straight from DBase_Skladiste_Get_KNJIGA_POPISA with
    ''' no extra sorting.
    ''' </summary>
    Public Sub SubWork_SKLAD_KNJIGA_POPISA()

        Try
            Dim RPS As cls_sklad_REPORT_Knjiga_Popisa
            RPS = var_DatabaseObject.DBase_Skladiste_Get_KNJIGA_POPISA(selDay_START, selDay_END)

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_KNJIGA_POPISA & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_SKLADISTE_KNJIGA_POPISA)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_SKLAD_KNJIGA_POPISA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Invoice list for the period, with PrintOption 1. Both views are sorted by rz_broj so headers
    ''' and item details come out in the same invoice order.
    ''' </summary>
    Public Sub SubWork_RACUNI_LISTA()

        Try
            Dim RPS As cls_preg_Racuni_DETALJNA_List = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO(selDay_START, selDay_END)
            ' SubWork_RACUNI_LISTA_SA_STAVKAMA uses the same query and print index with
            ' PrintOption 2, so this value is what makes the two reports differ.
            RPS.PrintOption = 1

            RPS.ListaRacuna_Zaglavlje_DView.Sort = "rz_broj"
            RPS.ListaRacuna_StavkeDetails_Dview.Sort = "rz_broj"
            RPS.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_BROJU_RACUNA

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_RACUNI_DETALJNO & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_RACUNI_LISTA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' The same as SubWork_RACUNI_LISTA, but with PrintOption 2. The option number goes into the
    ''' file name as "_2_" before the suffix, so this PDF does not overwrite the option-1 file when
    ''' both reports are selected.
    ''' </summary>
    Public Sub SubWork_RACUNI_LISTA_SA_STAVKAMA()

        Try
            Dim RPS As cls_preg_Racuni_DETALJNA_List = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO(selDay_START, selDay_END)
            RPS.PrintOption = 2

            RPS.ListaRacuna_Zaglavlje_DView.Sort = "rz_broj"
            RPS.ListaRacuna_StavkeDetails_Dview.Sort = "rz_broj"
            RPS.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_BROJU_RACUNA

            ' 4. Crate REPORT FILE
            TempFileName_FullPath = ReportFolder_FULL & str_Report_Title_RACUNI_DETALJNO & "_" & CStr(RPS.PrintOption) & "_" & FileName_Sufix & ".pdf"

            ' 5. REPORTING
            Dim oLocalReport As New Microsoft.Reporting.WinForms.LocalReport
            CreateLocalReport(oLocalReport, RPS, Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO)

            ' 6. CREATE PDF
            Dim oReport_fns As New cls_rest_REPORT_TO_PDF
            oReport_fns.PrintReport(oLocalReport, TempFileName_FullPath)

            ' 7. Add File path to attachemnt
            v_AttachemtPaths_DTable.Rows.Add(TempFileName_FullPath)

        Catch ex As Exception
            Throw New Exception(str_GRESKA_U_AKCIJI & " " & str_IzvjKnjig_Opt_RACUNI_LISTA_SA_STAVKAMA & " - " & ex.Message, ex.InnerException)
        End Try

    End Sub

#End Region

End Class
