''' <summary>
''' Runs one long job on a BackgroundWorker while a window shows two progress bars, one for the
''' outer loop and one for the inner loop. The caller passes the job kind, its parameter object and
''' a database object to the constructor. Load starts bw_main, DoWork picks the job by v_UseIndex,
''' and the job sends snapshots of the shared oRes through ReportProgress so ProgressChanged can
''' update labels and bars on the UI thread. The window refuses to close until FormCloseOK is set,
''' which happens when the work ends or fails, and DialogResult OK then closes it. The caller reads
''' v_ResultObj for the result and Var_ErrorDescription for a failure message.
''' </summary>
Public Class frm_Pub_WAIT_BW_PROGRESS_SUB
    'pokazuje formu sa dva ProgressBara main i sub
    'dva workera : prvi pokrece: bw_main
    'drugi ide u bgthreadu ali u while LOOPU sleepa

    Private FormCloseOK As Boolean = False 'ako je OK onda dopusti zatvaranje forme
    ''' <summary>
    ''' Cleared at the start of DoWork and set to the exception message if the job throws, so after
    ''' the dialog returns a non-empty value means the job failed and v_ResultObj may be incomplete
    ''' or Nothing.
    ''' </summary>
    Public Var_ErrorDescription As String

    Dim ThreadWaitMiliSec As Integer = 10
    ''' <summary>
    ''' Delay in milliseconds that DoWork sleeps before starting the job, so nothing is reported
    ''' during the first 200 ms.
    ''' </summary>
    Dim ThreadWaitMiliSec_Main As Integer = 200

    ''' <summary>
    ''' Progress state shared between the job's reporting steps; only the worker changes it, and
    ''' each report passes a new object built from it rather than oRes itself.
    ''' </summary>
    Dim oRes As New cls_rest_PROGRESS_INFO 'inicijalizacija.main objecta

    Public v_UseIndex As mod_CONSTANTS.Enum_DB_Wait_With_Progress
    Public v_ParamObj As Object 'ako ima parametara
    ''' <summary>
    ''' Set only when the job reaches its end; stays Nothing for an unknown v_UseIndex or when the
    ''' job throws first.
    ''' </summary>
    Public v_ResultObj As Object 'ovo je za datasetReturn templjate pattern v_UseIndex se koristi kao templjate za do work
    Private cur_DatabaseObject As cls_db_DATABASE 'DATABASE KONEKCIJA ZA ISTU



    ''' <summary>
    ''' InitializeComponent must run before any control is touched; errors are only logged, not
    ''' rethrown, so the window can still open with some labels unset.
    ''' </summary>
    Public Sub New(UseIndex As mod_CONSTANTS.Enum_DB_Wait_With_Progress, Message As String, ParamObj As Object, Db_object As cls_db_DATABASE)

        Try

            'This call is required by the designer.
            InitializeComponent()
            v_UseIndex = UseIndex
            v_ParamObj = ParamObj
            cur_DatabaseObject = Db_object

            Call Display_GUI()
            'Add any initialization after the InitializeComponent() call.
            lbl_main.Text = Message
            lbl_current.Text = ""
            lbl_count.Text = ""

            lbl_current_sub.Text = ""
            lbl_count_sub.Text = ""

            UltraProgressBarMain.Value = 0
            UltraProgressBarSub.Value = 0

            'staticne stringove staviti tu....
            Call Me.SetAllStaticStrings()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("11442000" & vbCrLf & ex.ToString)
        End Try

    End Sub


    Private Sub cls_wait_progress_with_sub_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Assigning a new instance to the event-bound field hooks the Handles methods to it
            ' before RunWorkerAsync starts the job.
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("11442001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub cls_wait_progress_with_sub_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Blocks user closing while the job runs; every way the job ends sets FormCloseOK
            ' before DialogResult, otherwise setting DialogResult would be cancelled here.
            If (FormCloseOK = False) Then
                e.Cancel = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("11442002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_DBPleaseWait_WithProgress_Caption
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("11442003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies skin colours and label and progress bar styles; the constructor calls it before
    ''' filling label texts.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            'POSTAVKE IZGLEDA SKIN-a
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'set defaults MAIN
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_current_sub)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_count_sub)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_current)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count)

            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_PROGRESSBAR(Me.UltraProgressBarSub)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_PROGRESSBAR(Me.UltraProgressBarMain)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("11442004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork

        Try

            ' ReportProgress throws if this is False, so it must be set before the job makes its
            ' first report.
            bw_main.WorkerReportsProgress = True
            Var_ErrorDescription = ""
            Threading.Thread.Sleep(ThreadWaitMiliSec_Main)

            ' Each case casts v_ParamObj to the type its job needs; a wrong type throws
            ' InvalidCastException, which the Catch below turns into Var_ErrorDescription.
            Select Case v_UseIndex
                Case Enum_DB_Wait_With_Progress.RAZLIKA_SKLADISTE_KNJIGA_POPISA
                    Dim oRSKnjP As cls_sklad_SERVIS_Razlika_Skladiste_KnjPopisa = v_ParamObj
                    Call bw_main_Subwork_RAZLIKA_SKLADISTE_KNJIGA_POPISA(oRSKnjP)


                ' Unknown job kinds do no work, yet the window still closes with OK and
                ' v_ResultObj stays Nothing.
                Case Else


            End Select

            ' Order matters: FormCloseOK first so FormClosing lets the close caused by
            ' DialogResult through.
            FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("11442005" & vbCrLf & ex.ToString)
            ' The job itself has no Try, so any failure inside it ends up here, is logged, and
            ' still closes the window.
            Var_ErrorDescription = ex.Message
            FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End Try

    End Sub
    ''' <summary>
    ''' Runs on the UI thread; a MAX of -1 leaves that section's labels and bar as they are, 0
    ''' blanks the count and empties the bar, and any other value shows CURRENT/MAX and a
    ''' percentage.
    ''' </summary>
    Private Sub bw_main_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged

        Try

            Dim oRinfo As cls_rest_PROGRESS_INFO = e.UserState

            'MAIN VALUES
            If (oRinfo.Main_Counter_MAX <> -1) Then
                lbl_current.Text = oRinfo.Main_NAME
                If (oRinfo.Main_Counter_MAX <> 0) Then
                    lbl_count.Text = oRinfo.Main_Counter_CURRENT & "/" & oRinfo.Main_Counter_MAX
                    ' Example: CURRENT 3 and MAX 8 give 300/8 = 37.5, which CInt rounds to 38;
                    ' CURRENT 1 and MAX 3 give 33.
                    UltraProgressBarMain.Value = CInt((100 * oRinfo.Main_Counter_CURRENT) / oRinfo.Main_Counter_MAX)
                Else
                    lbl_count.Text = ""
                    UltraProgressBarMain.Value = 0
                End If
            End If


            'SUB VALUES
            If (oRinfo.Sub_Counter_MAX <> -1) Then
                lbl_current_sub.Text = oRinfo.Sub_NAME
                If (oRinfo.Sub_Counter_MAX <> 0) Then
                    lbl_count_sub.Text = oRinfo.Sub_Counter_CURRENT & "/" & oRinfo.Sub_Counter_MAX
                    UltraProgressBarSub.Value = CInt((100 * oRinfo.Sub_Counter_CURRENT) / oRinfo.Sub_Counter_MAX)
                Else
                    lbl_count_sub.Text = ""
                    UltraProgressBarSub.Value = 0
                End If
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("11442006" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the close flags again after the worker finishes, so the window closes even when DoWork
    ''' ended early.
    ''' </summary>
    Private Sub bw_main_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try

            FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("11442007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Produces one result row per calendar day in the selected range. Each row compares the stock
    ''' value at retail price for all listed articles, summed from each article's card up to the end
    ''' of that day, with the inventory book balance for the same span. No Try here, so errors
    ''' surface in DoWork's Catch.
    ''' </summary>
    Public Sub bw_main_Subwork_RAZLIKA_SKLADISTE_KNJIGA_POPISA(inObj As cls_sklad_SERVIS_Razlika_Skladiste_KnjPopisa)

        'TREBA SREDITI DATE LISTU PO DANIMA
        Dim cur_Date_START As Date = inObj.SelectedDay_Start
        Dim DateListe As New List(Of Date)
        ' Builds the inclusive list of days, keeping the time of SelectedDay_Start. For example,
        ' start on the 1st and end on the 3rd give three dates; a start after the end gives an
        ' empty list, so no rows are produced and the main counter shows blank.
        Do While (cur_Date_START <= inObj.SelectedDay_End)
            DateListe.Add(cur_Date_START)
            cur_Date_START = cur_Date_START.AddDays(1)
        Loop

        Dim d_count As Integer = DateListe.Count 'broj dateova

        Dim dcx As Integer
        Dim cur_Datum As Date

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        ' The main bar counts days; the sub bar is set to 0 here so its count stays blank until
        ' the first day begins.
        oRes.Main_Counter_MAX = d_count


        oRes.Sub_NAME = ""
        oRes.Sub_Counter_MAX = 0
        oRes.Sub_Counter_CURRENT = 0

        ' First report so the UI shows the day total before any database work.
        bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        'tu treba odraditi posao po danima
        Dim cur_kjM_rep As cls_sklad_REPORT_Knjiga_Popisa '<---- knjiga popisa na odredjeni datum
        Dim cur_st_DET As cls_sklad_REPORT_Stanje_Detaljno 'stanje skladišta red i svi ostali total podaci
        Dim cur_artikal_ID As Integer
        Dim cur_artikal_NAZIV As String
        Dim cur_dRow As DataRow
        Dim cur_kart_art_rep As cls_sklad_REPORT_Kartica_Artikla

        'RAZLIKA SKLADIŠTA I KNJIGE POPISA / PO DATUMIMA
        'stanje skladišta = cur_st_DET.Total_Stanje_MPC
        'knjiga popisa = cur_kjM_rep.Ukupno_SALDO
        'razlika = cur_st_DET.Total_Stanje_MPC - cur_kjM_rep.Ukupno_SALDO
        Dim dc_VAL As Double 'prirpema se vrijednost



        Dim dx, jx, max_jx As Integer
        Dim cur_dT_ROW As DataRow
        Dim cur_stavka_opis As String

        Dim cur_artikli_list As New cls_osn_ARTIKAL_List
        ' The article list is filtered by both query fields equal to 1; only those articles enter
        ' each day's stock total.
        cur_artikli_list.Query_ar_is_active = 1
        cur_artikli_list.Query_ar_kat_id_fk = 1
        cur_artikli_list = cur_DatabaseObject.DBase_Get_ARTIKLI_LISTA(cur_artikli_list) 'punjenje artikala

        ' Read once, so every day loops over the same article rows.
        max_jx = cur_artikli_list.Lista_DTable.Rows.Count

        'ovdje se dodje do knjige popisa i za razdoblje i za skladiste i ide dan po dan
        For dx = 0 To d_count - 1
            'ovdje sredi danasnji datum da je 23:59
            cur_Datum = DateListe(dx)
            ' Moves the date to 23:59:59 so each report for that day includes all of its entries;
            ' both the inventory book and the article cards span from SelectedDay_Start up to this
            ' moment, so values are cumulative, not per single day.
            cur_Datum = New Date(cur_Datum.Year, cur_Datum.Month, cur_Datum.Day, 23, 59, 59)

            oRes.Main_NAME = DateListe(dx).ToString("dd.MM.yyyy")
            oRes.Main_Counter_CURRENT = dx + 1
            bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            'dohvacanje knjige popisa za taj datum +1
            cur_kjM_rep = cur_DatabaseObject.DBase_Skladiste_Get_KNJIGA_POPISA(inObj.SelectedDay_Start, New Date(cur_Datum.Year, cur_Datum.Month, cur_Datum.Day, 23, 59, 59))

            'dohvacanje STANJE DETALJNO za taj datum STANJE DETALJNO SKLADIŠTA ZA SVE ARTIKLE (za MPC vrijednost i za artikle sve)
            cur_st_DET = New cls_sklad_REPORT_Stanje_Detaljno
            cur_st_DET.DateStart = inObj.SelectedDay_Start
            cur_st_DET.DateEnd = New Date(cur_Datum.Year, cur_Datum.Month, cur_Datum.Day, 23, 59, 59)

            oRes.Sub_NAME = ""
            oRes.Sub_Counter_CURRENT = 0
            ' The sub bar restarts for every day and counts articles.
            oRes.Sub_Counter_MAX = max_jx
            bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            'pocetni i konacni postovi
            cur_st_DET.Total_Kolicina_ULAZ = 0.0
            cur_st_DET.Total_Kolicina_IZLAZ = 0.0
            cur_st_DET.Total_Kolicina_STANJE = 0.0
            cur_st_DET.Total_Stanje_VPC = 0.0
            cur_st_DET.Total_Stanje_MPC = 0.0

            ' One article card is loaded per article per day, so the database calls number days
            ' times articles; 10 days of 200 articles make 2000 calls.
            For jx = 0 To max_jx - 1
                'za svaki i-ti artikal
                cur_artikal_ID = mod_convert_data_DB_To_APP_Get_INTEGER(cur_artikli_list.Lista_DTable.Rows(jx).Item("ar_id_pk"))
                cur_artikal_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(cur_artikli_list.Lista_DTable.Rows(jx).Item("ar_naziv"))

                oRes.Sub_NAME = cur_artikal_NAZIV
                oRes.Sub_Counter_CURRENT = jx + 1
                bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

                cur_kart_art_rep = cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(inObj.SelectedDay_Start, cur_Datum, cur_artikal_ID)

                'ispunjavanje cur_dRow podacima i ubacivanje u cur_st_DET.DTable_STANJE_SKLADISTA

                cur_dT_ROW = cur_st_DET.DTable_STANJE_SKLADISTA.NewRow
                cur_dT_ROW.Item("ar_id_pk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(cur_kart_art_rep.res_Artikal_Obj.id)
                cur_dT_ROW.Item("ar_sifra") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(cur_kart_art_rep.res_Artikal_Obj.sifra)
                cur_dT_ROW.Item("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(cur_kart_art_rep.res_Artikal_Obj.naziv)
                cur_dT_ROW.Item("ar_jmj") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(cur_kart_art_rep.res_Artikal_Obj.jmj)
                cur_dT_ROW.Item("ar_povratna_naknada") = cur_kart_art_rep.res_Artikal_Obj.povratna_naknada

                cur_dT_ROW.Item("ar_min_kol") = cur_kart_art_rep.res_Artikal_Obj.min_kol_skladiste

                cur_dT_ROW.Item("ar_pdv_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(cur_kart_art_rep.res_Artikal_Obj.pdv_id)
                cur_dT_ROW.Item("gpdv_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(cur_kart_art_rep.res_Artikal_Obj.pdv_naziv)
                cur_dT_ROW.Item("gpdv_postotak") = cur_kart_art_rep.res_Artikal_Obj.pdv_postotak

                cur_dT_ROW.Item("ga_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(cur_kart_art_rep.res_Artikal_Obj.grupa_naziv)

                ' Purchase value of stock is quantity times average purchase price, e.g. 4 units
                ' at 2.50 give 10.00.
                cur_dT_ROW.Item("pros_nab_vpc") = cur_kart_art_rep.var_Prosjecna_Nabavna_VPC

                'ulaz  = cur_kart_art_rep.var_PocStanje_KOLICINA + cur_kart_art_rep.var_period_KOLICINA_ULAZ
                cur_dT_ROW.Item("kol_ulaz") = cur_kart_art_rep.var_PocStanje_KOLICINA + cur_kart_art_rep.var_period_KOLICINA_ULAZ
                ' In the row the inflow column includes the opening quantity, while
                ' Total_Kolicina_ULAZ below adds only the period inflow.
                cur_dT_ROW.Item("kol_izlaz") = cur_kart_art_rep.var_period_KOLICINA_IZLAZ
                cur_dT_ROW.Item("kol_stanje") = cur_kart_art_rep.var_period_KOLICINA_STANJE

                'nabavna vrijednost stanja i prodajne vrijednosti
                cur_dT_ROW.Item("stanje_nabava") = cur_kart_art_rep.var_period_KOLICINA_STANJE * cur_kart_art_rep.var_Prosjecna_Nabavna_VPC

                cur_dT_ROW.Item("vpc") = cur_kart_art_rep.res_Artikal_VPC
                cur_dT_ROW.Item("mpc") = cur_kart_art_rep.res_Artikal_MPC

                cur_dT_ROW.Item("stanje_VPC") = cur_kart_art_rep.var_Stanje_UKUPNO_VPC
                cur_dT_ROW.Item("stanje_MPC") = cur_kart_art_rep.var_Stanje_UKUPNO_MPC

                'add na glavni table
                cur_st_DET.DTable_STANJE_SKLADISTA.Rows.Add(cur_dT_ROW)

                'sve ostale vrijednosti
                cur_st_DET.Total_Kolicina_ULAZ += cur_kart_art_rep.var_period_KOLICINA_ULAZ
                ' Totals are summed at full precision and rounded only once after the loop, so
                ' per-row rounding does not pile up.
                cur_st_DET.Total_Kolicina_IZLAZ += cur_kart_art_rep.var_period_KOLICINA_IZLAZ
                cur_st_DET.Total_Kolicina_STANJE += cur_kart_art_rep.var_period_KOLICINA_STANJE
                cur_st_DET.Total_Stanje_Nabava_VPC += cur_kart_art_rep.var_period_KOLICINA_STANJE * cur_kart_art_rep.var_Prosjecna_Nabavna_VPC

                'stanje VPC i MPC
                cur_st_DET.Total_Stanje_VPC += cur_kart_art_rep.var_Stanje_UKUPNO_VPC
                cur_st_DET.Total_Stanje_MPC += cur_kart_art_rep.var_Stanje_UKUPNO_MPC

            Next

            'taman je sad i cur_st_DET tu punjen
            'cur_st_DET.DTable_STANJE_SKLADISTA <- datatable lista artikla

            'total nakon puno okupljanja podataka i rekalkulacije
            cur_st_DET.Total_Kolicina_ULAZ = mod_public_ROUND_DOUBLE(cur_st_DET.Total_Kolicina_ULAZ, 2)
            cur_st_DET.Total_Kolicina_IZLAZ = mod_public_ROUND_DOUBLE(cur_st_DET.Total_Kolicina_IZLAZ, 2)
            cur_st_DET.Total_Kolicina_STANJE = mod_public_ROUND_DOUBLE(cur_st_DET.Total_Kolicina_STANJE, 2)

            cur_st_DET.Total_Stanje_Nabava_VPC = mod_public_ROUND_DOUBLE(cur_st_DET.Total_Stanje_Nabava_VPC, 2)
            cur_st_DET.Total_Stanje_VPC = mod_public_ROUND_DOUBLE(cur_st_DET.Total_Stanje_VPC, 2)
            cur_st_DET.Total_Stanje_MPC = mod_public_ROUND_DOUBLE(cur_st_DET.Total_Stanje_MPC, 2)

            'default view treba postavit
            cur_st_DET.DView_STANJE_SKLADISTA = cur_st_DET.DTable_STANJE_SKLADISTA.DefaultView


            'one dve varijable trebale bi dati razliku
            'stanje skladišta = cur_st_DET.Total_Stanje_MPC
            'knjiga popisa = cur_kjM_rep.Ukupno_SALDO
            'razlika = cur_st_DET.Total_Stanje_MPC - cur_kjM_rep.Ukupno_SALDO
            dc_VAL = Math.Round(cur_st_DET.Total_Stanje_MPC - cur_kjM_rep.Ukupno_SALDO, 2)

            ' Rounding the difference to 2 places first stops tiny floating residues from being
            ' flagged; 1250.00 minus 1249.99 gives 0.01, marked as an error, while a residue like
            ' 1E-13 becomes 0 and is marked correct.
            If (dc_VAL = 0) Then
                cur_stavka_opis = str_ISPRAVNO
            Else
                cur_stavka_opis = str_GRESKA
            End If

            cur_dRow = inObj.ResultList_Dtable.NewRow
            ' The stored date carries the 23:59:59 time used for the reports, not the time from
            ' the day list.
            cur_dRow.Item("Nadnevak") = cur_Datum

            cur_dRow.Item("Saldo_Skladiste") = cur_st_DET.Total_Stanje_MPC
            cur_dRow.Item("Saldo_KnjigaPopisa") = cur_kjM_rep.Ukupno_SALDO
            cur_dRow.Item("Saldo_Razlika") = dc_VAL
            cur_dRow.Item("Saldo_Opis") = cur_stavka_opis

            'dodati u glavnu listu
            inObj.ResultList_Dtable.Rows.Add(cur_dRow)

        Next

        'puni se infoobj i sprema u v_ResultObj
        inObj.ResultList_DView = inObj.ResultList_Dtable.DefaultView
        ' The same parameter object, now holding the filled table and its view, is handed back
        ' through v_ResultObj.
        v_ResultObj = inObj

    End Sub


End Class
