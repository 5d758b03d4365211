' Runs each administrator option as a two-step job on a BackgroundWorker and finishes it back on
' the UI thread. A StartOption routine switches to the please-wait view and stores a numeric job
' code in Current_BWindex. For the daily financial reports it first also stores the chosen day in
' Param_Input_1. It then creates a fresh bw_main and starts it. When the worker ends,
' bw_main_RunWorkerCompleted restores the normal view and shows any text left in
' Current_BW_Error_String, or otherwise calls the EndOption routine matching Current_BWindex.
' var_IsPleaseWaitActive is cleared on every completion path, and StartOption_EXIT does nothing
' while it is still True.
Imports BluePOSM.mod_LANGUAGE

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl


#Region "MAIN_BW FUNCTION"

    ''' <summary>
    ''' Bound by Handles, so bw_main is a WithEvents field: each new BackgroundWorker a StartOption
    ''' routine assigns to it gets this handler attached, and the previous instance is detached. The
    ''' workers are started from the UI thread, so this runs on the UI thread and may touch controls
    ''' and show dialogs directly.
    ''' </summary>
    Private Sub bw_main_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try
            ' The normal view is restored first, so both the error box and the EndOption output
            ' appear over the normal layout rather than the please-wait screen. DoEvents lets that
            ' repaint happen before a modal dialog blocks the message loop.
            SetView_NORMAL()
            Application.DoEvents()

            ' Any non-empty Current_BW_Error_String counts as a failed run. In that case no
            ' EndOption routine is called at all, so the user gets only the message and no
            ' results.
            If Current_BW_Error_String <> "" Then
                'error
                Dim msgString As String = mod_public_Get_DBase_ErrorMessage(Current_BW_Error_String)
                Dim msg As New frm_Pub_MESSAGEBOX(msgString, Enum_MessageBox.MSG_ERROR)
                msg.ShowDialog()


                mod_log_ErrorFileWrite("2304" & vbNewLine & msgString)
                ' The wait flag must also be cleared on this early exit; otherwise
                ' StartOption_EXIT would keep returning without asking.
                var_IsPleaseWaitActive = False
                Exit Sub
            End If

            ' Current_BWindex was set by the StartOption routine that launched this worker. Each
            ' code appears in exactly one Case, so Case order does not matter. A code with no Case
            ' gets no finishing step, only the flag reset after the Select. The bands follow the
            ' option prefixes: 1–11 OSN_PODACI, 100–147 IZVJESCE, 200–214 PREGLEDI, 300–323
            ' SKLADISTE, 401–425 MANAGEMENT, 512–520 SERVIS, and 600 the external card report.
            Select Case Current_BWindex
                Case 1
                    EndOption_OSN_PODACI_ARTIKLI_LISTA()
                Case 2
                    EndOption_OSN_PODACI_ARTIKLI_KPD_SIFRARNIK()
                Case 4
                    EndOption_OSN_PODACI_DOBAVLJACI()
                Case 5
                    EndOption_OSN_PODACI_TVRTKE()
                Case 8
                    EndOption_OSN_PODACI_TOUCH_SCREEN_GRUPE()
                Case 7
                    EndOption_OSN_PODACI_PDV_GRUPE()
                Case 6
                    EndOption_OSN_PODACI_NARUCITELJI()
                Case 9
                    EndOption_OSN_PODACI_GRUPE_ARTIKALA()
                Case 3
                    EndOption_OSN_PODACI_DJELATNICI()
                Case 11
                    EndOption_OSN_PODACI_MJESTA_OTPREME()
                Case 10
                    EndOption_OSN_PODACI_NACINI_PLACANJA()
                ' From here the IZVJESCE codes begin. Matching is by value, so 109–112 and
                ' 122–125, listed further down, still belong to this band.
                Case 100
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_OSNOVNO()
                Case 101
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA()
                Case 102
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA_PLACANJA()
                Case 103
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_GRUPAMA_ARTIKALA()
                Case 104
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KATEGORIJAMA_ARTIKALA()
                Case 105
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA()
                Case 106
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA_POREZI()
                Case 107
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA()
                Case 108
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA_PLACANJA()
                Case 113
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_OSNOVNO()
                Case 114
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA()
                Case 115
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA_PLACANJA()
                Case 116
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_GRUPAMA_ARTIKALA()
                Case 117
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KATEGORIJAMA_ARTIKALA()
                Case 118
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA()
                Case 119
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA_POREZI()
                Case 120
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA()
                Case 121
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA_PLACANJA()
                Case 126
                    EndOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI()
                Case 127
                    EndOption_IZVJESCE_MATERIJALNO_DNEVNO_POSEBNO_IZVJESCE()
                Case 128
                    EndOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPAMA()
                Case 129
                    EndOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPI()
                Case 130
                    EndOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()
                Case 131
                    EndOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI()
                Case 132
                    EndOption_IZVJESCE_MATERIJALNO_PERIOD_POSEBNO_IZVJESCE()
                Case 133
                    EndOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPAMA()
                Case 134
                    EndOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPI()
                Case 135
                    EndOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()
                Case 137
                    EndOption_IZVJESCE_KNJIGA_ULAZNIH_RACUNA()
                Case 138
                    EndOption_IZVJESCE_KNJIGA_IZLAZNIH_RACUNA()
                Case 139
                    EndOption_IZVJESCE_TOP_LISTA_ARTIKALA()
                Case 140
                    EndOption_IZVJESCE_PRODAJA_PO_SATIMA()
                Case 145
                    EndOption_IZVJESCE_PRODAJA_ARTIKLA_PO_DANIMA()
                Case 141
                    EndOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_OSNOVNO()
                Case 142
                    EndOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA()
                Case 143
                    EndOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA()
                Case 144
                    EndOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA()
                Case 146
                    EndOption_IZVJESCE_MJESECNI_PROMETI()
                Case 147
                    EndOption_IZVJESCE_POPUSTI_FINANCIJSKO()
                Case 109
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE()
                Case 110
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE_DJELATNIK()
                Case 122
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE()
                Case 123
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE_DJELATNIK()
                Case 111
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE()
                Case 124
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE()
                Case 112
                    EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE_DJELATNIK()
                Case 125
                    EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE_DJELATNIK()
                ' Fiscalisation reviews use 212–214, placed before the other PREGLEDI codes, which
                ' start at 200.
                Case 212
                    EndOption_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI()
                Case 213
                    EndOption_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI()
                Case 214
                    EndOption_PREGLEDI_FISKALIZACIJA_NAKNADNO_DOSTAVLJENI_RACUNI()
                Case 200
                    EndOption_PREGLEDI_SVI_RACUNI()
                Case 201
                    EndOption_PREGLEDI_SVI_RACUNI_ZA_DAN()
                Case 202
                    EndOption_PREGLEDI_POSEBNI_RACUNI()
                Case 203
                    EndOption_PREGLEDI_RACUNI_ZA_TVRTKE()
                Case 204
                    EndOption_PREGLEDI_RACUNI_ZA_KRED_KARTICE()
                Case 205
                    EndOption_PREGLEDI_RACUNI_PO_NACINU_PLACANJA()
                Case 206
                    EndOption_PREGLEDI_RACUNI_PO_POJEDINIM_TVRTKAMA()
                Case 207
                    EndOption_PREGLEDI_STORNIRANI_RACUNI()
                Case 208
                    EndOption_PREGLEDI_LISTA_RACUNA_DETAIL()
                Case 210
                    EndOption_PREGLEDI_LISTA_RACUNA_DETAIL_VRIJEME()
                Case 211
                    EndOption_PREGLEDI_LISTA_RACUNA_DETAIL_BROJEVI()
                ' The MANAGEMENT codes are also listed out of numeric order: the fiscalisation
                ' ones, 411–415, come before 401 and 402.
                Case 411
                    EndOption_MANAGEMENT_FISKALIZACIJA_UNOS_PARAGON_BROJEVA()
                Case 412
                    EndOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA()
                Case 413
                    EndOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_POTPISANIH_RACUNA()
                Case 414
                    EndOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_NAPOJNICA()
                Case 415
                    EndOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANE_NAPOJNICE()
                Case 401
                    EndOption_MANAGEMENT_RACUN_UREDIVANJE_STORNIRANJE()
                Case 402
                    EndOption_MANAGEMENT_RACUN_UREDIVANJE_IZMJENA_PLACANJA()
                Case 408
                    EndOption_MANAGEMENT_E_RACUN_LISTA_BLUEPOS()
                Case 409
                    EndOption_MANAGEMENT_E_RACUN_LISTA_CEKANJE()
                Case 410
                    EndOption_MANAGEMENT_E_RACUN_LISTA_TRANSAKCIJSKI_RACUNI_ZA_TVRTKE()
                Case 416
                    EndOption_MANAGEMENT_START_TIME_LOG()
                Case 417
                    EndOption_MANAGEMENT_DNEVNI_POLOG()
                Case 420
                    EndOption_MANAGEMENT_PONUDE_WORK()
                Case 421
                    EndOption_MANAGEMENT_PONUDE_LISTA()
                Case 422
                    EndOption_MANAGEMENT_PONUDE_ARTIKLI()
                Case 423
                    EndOption_MANAGEMENT_NAPOJNICE_IZDAVANJE()
                Case 424
                    EndOption_MANAGEMENT_CJENIK()
                Case 425
                    EndOption_MANAGEMENT_NALJEPNICE_ISPIS()
                ' Warehouse codes run from 300 to 323. As above, position in the list has no
                ' effect, only the value.
                Case 300
                    EndOption_SKLADISTE_PRIMKE_UPIS()
                Case 301
                    EndOption_SKLADISTE_PRIMKE()
                Case 302
                    EndOption_SKLADISTE_IZDATNICE_UPIS()
                Case 303
                    EndOption_SKLADISTE_IZDATNICE()
                Case 304
                    EndOption_SKLADISTE_INVENTURE()
                Case 305
                    EndOption_SKLADISTE_INVENTURE_UPIS()
                Case 311
                    EndOption_SKLADISTE_KARTICA_ARTIKLA()
                Case 310
                    EndOption_SKLADISTE_MATERIJALNI_DNEVNIK()
                Case 322
                    EndOption_SKLADISTE_ZPC_ZA_ARTIKAL()
                Case 323
                    EndOption_SKLADISTE_RUC()
                Case 306
                    EndOption_SKLADISTE_STANJE_SKLADISTA_OSNOVNO()
                Case 307
                    EndOption_SKLADISTE_STANJE_SKLADISTA_OSNOVNO_POVIJEST()
                Case 308
                    EndOption_SKLADISTE_STANJE_SKLADISTA_DETALJNO()
                Case 309
                    EndOption_SKLADISTE_STANJE_SKLADISTA_DETALJNO_POVIJEST()
                Case 312
                    EndOption_SKLADISTE_ZPC()
                Case 313
                    EndOption_SKLADISTE_ZPC_UPIS()
                Case 314
                    EndOption_SKLADISTE_KNJIGA_POPISA()
                Case 315
                    EndOption_SKLADISTE_POCETNO_STANJE()
                Case 318
                    EndOption_SKLADISTE_NEUSKLADJENI_ARTIKLI()
                Case 319
                    EndOption_SKLADISTE_AUTO_KREIRANJE_ZPC()
                Case 320
                    EndOption_SKLADISTE_ANALIZA_SKLADISTA()
                Case 321
                    EndOption_SKLADISTE_ANALIZA_KNJIGA_POPISA_SKLADISTE()
                Case 316
                    EndOption_SKLADISTE_NARUDZBENICE_UPIS()
                Case 317
                    EndOption_SKLADISTE_NARUDZBENICE()
                ' SERVIS uses only 512, 519 and 520 here, and the external report uses 600.
                Case 512
                    EndOption_SERVIS_PODESAVANJE_ID_KASE()
                Case 519
                    EndOption_SERVIS_LOG()
                Case 520
                    EndOption_SERVIS_ADMINISTRATORI()
                Case 600
                    EndOption_SERVIS_EXTERNAL_IZVJESTAJI_KARTICE_M2PAY()
            End Select

            ' Reached after any matched or unmatched code, so the control is unlocked for the next
            ' option once the finishing step returns.
            var_IsPleaseWaitActive = False

        Catch ex As Exception
            ' An exception thrown by an EndOption routine lands here. Unlike the early error
            ' branch, the log under tag 2305 gets the full ex.ToString, while the user sees the
            ' converted message.
            Dim msgString As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msg As New frm_Pub_MESSAGEBOX(msgString, Enum_MessageBox.MSG_ERROR)
            msg.ShowDialog()


            mod_log_ErrorFileWrite("2305" & vbNewLine & ex.ToString)
            ' Cleared again because the exception may have skipped the reset after the Select.
            var_IsPleaseWaitActive = False
        End Try

    End Sub


#End Region

#Region "STARTUP SUBS"

    ''' <summary>
    ''' Asks for confirmation, then either returns to the login screen after an update job or ends
    ''' the process, depending on the licence user type.
    ''' </summary>
    Public Sub StartOption_EXIT()
        Try

            ' While a background option is still running, the exit request is ignored silently.
            ' The flag is cleared only in bw_main_RunWorkerCompleted.
            If var_IsPleaseWaitActive = True Then Exit Sub

            Dim questionString As String = ""
            ' The prompt text depends on the licence user type. Only BLAGAJNA takes the path back
            ' to login below, so it gets the admin-exit wording.
            If (varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA) Then
                questionString = str_UC_Admin_MsgBox_askAdminExit
            Else
                questionString = str_UC_Djelatnik_MsgBox_Exit
            End If

            ' Any result other than OK leaves the control as it was.
            Dim msg As New frm_Pub_MESSAGEBOX(questionString, Enum_MessageBox.MSG_QUESTION)
            msg.ShowDialog()

            'after long thread 
            Me.Refresh()
            ' Refresh plus DoEvents redraws the area the dialog covered before the next, possibly
            ' long, step starts.
            Application.DoEvents()

            If msg.DialogResult = Windows.Forms.DialogResult.OK Then
                ' For any user type other than BLAGAJNA, the End statement stops the whole process
                ' at once, without raising form closing events.
                If (varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA) Then
                    ' The BLAGAJNA path runs the UPDATE_WHEN_EXIT_ADMIN wait job.
                    ' var_OriginalDBSettings is handed over through var_Argument1 before
                    ' ShowDialog, because the modal call blocks until the job is done.
                    Dim frm As New frm_Pub_WAIT_INSIDE_THREAD(var_parentForm, Enum_Wait_SameThread.UPDATE_WHEN_EXIT_ADMIN, str_UC_Admin_WaitMsg_Main_EXIT_ADMIN, str_UC_Admin_WaitMsg_Desc_EXIT_ADMIN)
                    frm.var_Argument1 = var_OriginalDBSettings
                    frm.ShowDialog()

                    'after long thread 
                    Me.Refresh()
                    Application.DoEvents()

                    ' Select and Focus put the caret in the login password box, so the next user
                    ' can type at once.
                    var_parentForm.UC_Login.TextBox_password.Select()
                    var_parentForm.UC_Login.TextBox_password.Focus()
                Else
                    End
                End If
            End If


        Catch ex As Exception
            ' Failures on the exit path are only logged, under tag 300540343; no message is shown
            ' to the user.
            mod_log_ErrorFileWrite("300540343" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '*********************************************************************************************************
    '*********************************************************************************************************
    '*********************************************************************************************************
    '*********************************************************************************************************
    '*********************************************************************************************************
    '*********************************************************************************************************

#Region "OSNOVNI PODACI"

    ''' <summary>
    ''' The basic-data options take no input: show the wait view, record the code, start a new
    ''' worker. The code must be set before RunWorkerAsync, because the completion handler reads it
    ''' to choose the EndOption routine.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_ARTIKLI_LISTA()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 1

            ' A new BackgroundWorker for every run means RunWorkerAsync is never called on an
            ' instance still busy, which BackgroundWorker rejects with an exception. Assigning it
            ' to the WithEvents field also wires up the completion handler.
            bw_main = New System.ComponentModel.BackgroundWorker
            ' Returns at once. The outcome arrives later through bw_main_RunWorkerCompleted.
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            ' The rethrow puts a numeric tag in front of ex.Message so the caller can tell which
            ' option failed to start. The new exception carries ex.InnerException as its inner
            ' exception.
            Throw New Exception("Throw...22330000" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 2 must stay in step with the Case that calls
    ''' EndOption_OSN_PODACI_ARTIKLI_KPD_SIFRARNIK; changing one without the other sends the result
    ''' to the wrong finishing routine.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_ARTIKLI_KPD_SIFRARNIK()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 2

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Throw New Exception("Throw...22775784666" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 4, dispatched to EndOption_OSN_PODACI_DOBAVLJACI. Codes are fixed per option, not by
    ''' position in this region.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_DOBAVLJACI()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 4

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330004" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 5, finished by EndOption_OSN_PODACI_TVRTKE.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_TVRTKE()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 5

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330005" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 8, finished by EndOption_OSN_PODACI_TOUCH_SCREEN_GRUPE.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_TOUCH_SCREEN_GRUPE()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 8

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22365408" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 7, finished by EndOption_OSN_PODACI_PDV_GRUPE.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_PDV_GRUPE()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 7

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330007" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Code 6, finished by EndOption_OSN_PODACI_NARUCITELJI.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_NARUCITELJI()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 6

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330006" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 9, finished by EndOption_OSN_PODACI_GRUPE_ARTIKALA.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_GRUPE_ARTIKALA()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 9

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330009" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Code 3, finished by EndOption_OSN_PODACI_DJELATNICI, even though this routine comes near the
    ''' end of the region.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_DJELATNICI()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 3

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330003" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Code 11, finished by EndOption_OSN_PODACI_MJESTA_OTPREME. It is one higher than the
    ''' NACINI_PLACANJA code below.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_MJESTA_OTPREME()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 11

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330013" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 10, finished by EndOption_OSN_PODACI_NACINI_PLACANJA.
    ''' </summary>
    Public Sub StartOption_OSN_PODACI_NACINI_PLACANJA()
        Try
            SetView_PLEASE_WAIT()

            Current_BWindex = 10

            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22330012" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "IZVJESCE FINANCIJSKO DNEVNO"

    '*********************************************************************************************************
    '*********************************************************************************************************
    '*********************************************************************************************************
    '*********************************************************************************************************
    '*********************************************************************************************************
    '*********************************************************************************************************

    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_OSNOVNO()
        ' Each daily report first asks for a day through the shared memFrm_Izvj_SelectDay form,
        ' which is reused rather than created per call. If the form closes with anything but OK,
        ' nothing else happens: no wait view, no worker.
        Try

            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then

                ' Only the date part is kept. A day picked at a time of 14:35 becomes midnight of
                ' that same day, so Param_Input_1 always holds the start of the selected day.
                Dim d As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(d.Year, d.Month, d.Day)

                ' The wait view is switched on only after the dialog closes with OK, so a cancel
                ' leaves the screen unchanged.
                SetView_PLEASE_WAIT()

                ' Param_Input_1 and Current_BWindex are both fields shared by every option, and
                ' both are set before RunWorkerAsync.
                Current_BWindex = 100

                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            ' Failures from the dialog or the worker start are rethrown with tag 22332315 in front
            ' of the message.
            Throw New Exception("Throw...22332315" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub


    ''' <summary>
    ''' Same day selection and truncation as the basic daily report, with code 101.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA()
        Try

            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim d As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(d.Year, d.Month, d.Day)

                SetView_PLEASE_WAIT()

                Current_BWindex = 101

                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...22332316" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub


    ''' <summary>
    ''' Code 102. Like the others, the chosen day reaches the worker only through Param_Input_1.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA_PLACANJA()
        Try

            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim d As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(d.Year, d.Month, d.Day)

                SetView_PLEASE_WAIT()

                Current_BWindex = 102

                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...339063004" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub


    ''' <summary>
    ''' Code 103, same flow: on OK, the day is truncated to midnight, the view switches, and a new
    ''' worker starts.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_GRUPAMA_ARTIKALA()
        Try

            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim d As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(d.Year, d.Month, d.Day)

                SetView_PLEASE_WAIT()

                Current_BWindex = 103

                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...22332317" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 104, finished by EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KATEGORIJAMA_ARTIKALA. Its
    ''' rethrow tag is the same as in the routine above, so the log text alone does not tell the two
    ''' apart.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KATEGORIJAMA_ARTIKALA()
        Try

            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim d As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(d.Year, d.Month, d.Day)

                SetView_PLEASE_WAIT()

                Current_BWindex = 104

                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...22332317" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Code 105. A cancelled day dialog returns without touching Param_Input_1, so the previous
    ''' value stays in place.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA()
        Try

            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim d As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(d.Year, d.Month, d.Day)

                SetView_PLEASE_WAIT()

                Current_BWindex = 105

                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...22332319" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Code 106, finished by EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA_POREZI once
    ''' the worker completes without an error string.
    ''' </summary>
    Public Sub StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA_POREZI()
        Try

            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim d As DateTime = memFrm_Izvj_SelectDay.var_SelectedDay
                Param_Input_1 = New DateTime(d.Year, d.Month, d.Day)

                SetView_PLEASE_WAIT()

                Current_BWindex = 106

                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...276345319" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


#End Region

#End Region
End Class
