' Runs one of several long warehouse and turnover report jobs on a BackgroundWorker behind a modal
' wait dialog, showing the current item, an n/m counter and a percentage bar. The caller
' constructs it with a job selector, a database object, a heading and a parameter object, then
' shows it. Load starts the worker; DoWork casts the parameter to the type that job expects and
' calls the matching work method, which writes its result into v_ResultObj. Progress goes through
' the shared oRes field: the work methods fill it and pass it to ReportProgress, and
' ProgressChanged turns it into label and bar updates. The form refuses to close until FormCloseOK
' is set. Both the success and failure paths close with DialogResult OK, so errors show up only
' through Var_ErrorDescription.
Option Strict On
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Pub_WAIT_BW_PROGRESS

    ''' <summary>
    ''' Gate checked by FormClosing. While False, every close attempt is cancelled, including the
    ''' user's. The worker sets it True just before it assigns DialogResult, so the close that this
    ''' assignment starts is allowed through.
    ''' </summary>
    Dim FormCloseOK As Boolean = False
    ''' <summary>
    ''' Holds an empty string after a successful run, or the exception message when DoWork's own
    ''' catch is reached. Callers must check this rather than DialogResult, which is OK either way.
    ''' Exceptions swallowed by a per-row catch inside a work method never reach it.
    ''' </summary>
    Public Var_ErrorDescription As String
    Private ThreadWaitMiliSec As Integer = 50
    ''' <summary>
    ''' Pause in milliseconds after the first, zeroed progress report, before the selected job
    ''' starts.
    ''' </summary>
    Private ThreadWaitMiliSec_Main As Integer = 200

    ''' <summary>
    ''' Shared progress record, written only by the worker thread. Work methods set Main_NAME,
    ''' Main_Counter_CURRENT and Main_Counter_MAX on it and report a new cls_rest_PROGRESS_INFO
    ''' built from it. Fields that are not reassigned carry over between reports; for example,
    ''' Main_Counter_MAX stays set after a loop ends, so a later report without a new maximum still
    ''' shows the old counter.
    ''' </summary>
    Private oRes As New cls_rest_PROGRESS_INFO

    ''' <summary>
    ''' Selects the work method that DoWork runs. It also fixes the type v_ParamObj must hold,
    ''' because DoWork DirectCasts the parameter per case; a mismatch throws InvalidCastException,
    ''' which ends the job through DoWork's catch.
    ''' </summary>
    Public v_UseIndex As Enum_DB_Wait_With_Progress
    Public v_ParamObj As Object
    ''' <summary>
    ''' Output the caller reads after the dialog closes. Each work method assigns it once, as its
    ''' last step, so an exception mid-job leaves it unchanged (Nothing on a fresh form). For most
    ''' jobs it is the mutated input object. SKLADISTE_NEUSKLADENI_ARTIKLI, SKLADISTE_AUTO_ZPC,
    ''' INVENTURA_KALKULACIJA_ARTIKALA, INVENTURA_UNOS_ARTIKALA_GRUPNO and ANALIZA_SKLADISTA return
    ''' a different object.
    ''' </summary>
    Public v_ResultObj As Object

    ''' <summary>
    ''' Database object supplied by the caller. Every query and insert the jobs make goes through
    ''' it, and all of those calls run on the worker thread.
    ''' </summary>
    Private cur_DatabaseObject As cls_db_DATABASE

    '-----------------------------------------------------------------------------
    Public Sub New(ByVal UseIndex As Enum_DB_Wait_With_Progress, ByVal in_DatabaseObject As cls_db_DATABASE, ByVal Message As String, ByVal ParamObj As Object)
        ' A failure anywhere in construction is only logged, so the caller still gets a form,
        ' possibly with its labels not yet set.
        Try
            ' ovo mora biti prvo 
            InitializeComponent()
            ' podešavanje zadane datoteke i procedure

            cur_DatabaseObject = in_DatabaseObject

            ' Job selector and parameter are stored before the form is shown, because DoWork,
            ' started from Load, reads them.
            v_UseIndex = UseIndex
            v_ParamObj = ParamObj

            ' Skin colours and label styles are applied before any text is assigned below.
            Call Me.Display_GUI()

            ' lbl_main keeps the caller's heading for the whole run. lbl_current and lbl_count
            ' start blank and are filled only by progress reports, and the bar starts at 0.
            Me.lbl_main.Text = Message
            Me.lbl_current.Text = ""
            Me.lbl_count.Text = ""
            Me.UltraProgressBarMain.Value = 0

            ' Sets the window caption from the language module; it is the only language-dependent
            ' text on the form.
            SetAllStaticStrings()

        Catch ex As Exception
            ' Each catch in this file writes its own distinct numeric code ahead of the exception
            ' text, so the log shows which handler fired.
            mod_log_ErrorFileWrite("3200122002000" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub frm_PUBLIC_DB_Wait_With_Progress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Refresh and DoEvents paint the dialog once before the worker starts, so the heading
            ' and empty bar are visible even before the first report arrives.
            Me.Refresh()
            Application.DoEvents()

            ' bw_main's events are wired with Handles, so assigning a new BackgroundWorker to it
            ' attaches DoWork, ProgressChanged and RunWorkerCompleted to the new instance.
            ' RunWorkerAsync is called here on the UI thread, so progress and completion events
            ' are raised back on that thread.
            Me.bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            mod_log_ErrorFileWrite("3200122002001" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub frm_PUBLIC_DB_Wait_With_Progress_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is blocked until the worker has set FormCloseOK. The DialogResult assignment
        ' that follows it raises this event again, and that time the close passes. Any close the
        ' user attempts while the job runs is cancelled.
        Try
            ' ako forma nema uvjete za zatvaranje - cancel 

            ' ako je OK došla sa pozivnog modula - dopusti zatvaranje forme 
            If FormCloseOK = False Then
                e.Cancel = True
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("3200122002002" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_DBPleaseWait_WithProgress_Caption

        Catch ex As Exception
            mod_log_ErrorFileWrite("3200122002003" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub Display_GUI()
        Try
            ' Styling comes from the shared skin object and GUI module; only the four controls
            ' listed here are styled.
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_current)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_PROGRESSBAR(Me.UltraProgressBarMain)

        Catch ex As Exception
            mod_log_ErrorFileWrite("3200122002004" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ' ReportProgress throws InvalidOperationException unless WorkerReportsProgress is
            ' True, so it is set before the first report below.
            Me.bw_main.WorkerReportsProgress = True
            ' Cleared before the job so a message left from an earlier run cannot be read as a new
            ' failure.
            Var_ErrorDescription = ""

            ' The first report has counter max 0, which ProgressChanged renders as an empty
            ' counter and a bar at 0.
            oRes.Main_NAME = ""
            oRes.Main_Counter_CURRENT = 0
            oRes.Main_Counter_MAX = 0
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
            Threading.Thread.Sleep(ThreadWaitMiliSec_Main)

            ' Parameter types per case: RUC and RUC_CALVATEC both use cls_sklad_REPORT_Ruc, the
            ' two INVENTURA cases use cls_sklad_INVENTURA_LISTA_ARTIKALA_Param, and
            ' SKLADISTE_AUTO_ZPC and ZPC_AUTO use cls_sklad_SERVIS_Auto_ZPC. ANALIZA_SKLADISTA
            ' does not read v_ParamObj. An enum value with no case falls through, and the form
            ' closes with v_ResultObj unchanged and no error text.
            Select Case v_UseIndex

                Case Enum_DB_Wait_With_Progress.STANJE_SKLADISTA_ZA_ZPC
                    Dim objCasted As cls_rest_DATATABLE_WITH_PERIOD = DirectCast(v_ParamObj, cls_rest_DATATABLE_WITH_PERIOD)
                    Call bw_main_DoWork_STANJE_SKLADISTA_ZA_ZPC(objCasted)


                Case Enum_DB_Wait_With_Progress.ARTIKLI_IZMJENA_CIJENA
                    Dim objCasted As DataTable = DirectCast(v_ParamObj, DataTable)
                    Call bw_main_DoWork_ARTIKLI_IZMJENA_CIJENA(objCasted)


                Case Enum_DB_Wait_With_Progress.SKLADISTE_STANJE
                    Dim ReportObj As cls_sklad_REPORT_Stanje_Detaljno = DirectCast(v_ParamObj, cls_sklad_REPORT_Stanje_Detaljno)
                    Call bw_main_DoWork_SKLADISTE_STANJE(ReportObj)

                Case Enum_DB_Wait_With_Progress.SKLADISTE_STANJE_POCETNO_STANJE
                    Dim ReportObj As cls_man_SKLADISTE_POCETNO_STANJE_Item = DirectCast(v_ParamObj, cls_man_SKLADISTE_POCETNO_STANJE_Item)
                    Call bw_main_DoWork_SKLADISTE_STANJE_POCETNO_STANJE(ReportObj)

                Case Enum_DB_Wait_With_Progress.SKLADISTE_MATERIJALNI_DNEVNIK
                    Dim ReportObj As cls_sklad_REPORT_Materijalni_Dnevnik = DirectCast(v_ParamObj, cls_sklad_REPORT_Materijalni_Dnevnik)
                    Call bw_main_DoWork_SKLADISTE_MATERIJALNI_DNEVNIK(ReportObj)

                Case Enum_DB_Wait_With_Progress.SKLADISTE_NEUSKLADENI_ARTIKLI
                    Dim ReportObj As cls_osn_ARTIKAL_List = DirectCast(v_ParamObj, cls_osn_ARTIKAL_List)
                    Call bw_main_DoWork_SKLADISTE_NEUSKLADJENI_ARTIKLI(ReportObj)

                Case Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA
                    Dim ReportObj As cls_izvj_List_DNEVNI_PROMETI_Osnovno = DirectCast(v_ParamObj, cls_izvj_List_DNEVNI_PROMETI_Osnovno)
                    Call bw_main_DoWork_KNJIGA_DNEVNIH_PROMETA(ReportObj)

                Case Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA_PO_POREZIMA
                    Dim ReportObj As cls_izvj_List_DNEVNI_PROMETI_Porezi = DirectCast(v_ParamObj, cls_izvj_List_DNEVNI_PROMETI_Porezi)
                    Call bw_main_DoWork_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA(ReportObj)

                Case Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA
                    Dim ReportObj As cls_izvj_List_DNEVNI_PROMETI_Placanja = DirectCast(v_ParamObj, cls_izvj_List_DNEVNI_PROMETI_Placanja)
                    Call bw_main_DoWork_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA(ReportObj)

                Case Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA_POREZI
                    Dim ReportObj As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi = DirectCast(v_ParamObj, cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi)
                    Call bw_main_DoWork_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_POREZI(ReportObj)

                Case Enum_DB_Wait_With_Progress.SKLADISTE_AUTO_ZPC
                    Dim ReportObj As cls_sklad_SERVIS_Auto_ZPC = DirectCast(v_ParamObj, cls_sklad_SERVIS_Auto_ZPC)
                    Call bw_main_DoWork_SKLADISTE_AUTO_ZPC(ReportObj)

                Case Enum_DB_Wait_With_Progress.RUC
                    Dim ReportObj As cls_sklad_REPORT_Ruc = DirectCast(v_ParamObj, cls_sklad_REPORT_Ruc)
                    Call bw_main_DoWork_SKLADISTE_RUC(ReportObj)

                Case Enum_DB_Wait_With_Progress.RUC_CALVATEC
                    Dim ReportObj As cls_sklad_REPORT_Ruc = DirectCast(v_ParamObj, cls_sklad_REPORT_Ruc)
                    Call bw_main_DoWork_SKLADISTE_RUC_CALVATEC(ReportObj)


                Case Enum_DB_Wait_With_Progress.INVENTURA_KALKULACIJA_ARTIKALA
                    Dim Param As cls_sklad_INVENTURA_LISTA_ARTIKALA_Param = DirectCast(v_ParamObj, cls_sklad_INVENTURA_LISTA_ARTIKALA_Param)
                    Call bw_main_DoWork_INVENTURA_SELECT_ARTIKLI_ZA_GRUPNI_UNOS(Param)


                Case Enum_DB_Wait_With_Progress.INVENTURA_UNOS_ARTIKALA_GRUPNO
                    Dim Param As cls_sklad_INVENTURA_LISTA_ARTIKALA_Param = DirectCast(v_ParamObj, cls_sklad_INVENTURA_LISTA_ARTIKALA_Param)
                    Call bw_main_DoWork_INVENTURA_UNOS_ARTIKALA_GRUPNO(Param)


                Case Enum_DB_Wait_With_Progress.ZPC_AUTO
                    Dim ReportObj As cls_sklad_SERVIS_Auto_ZPC = DirectCast(v_ParamObj, cls_sklad_SERVIS_Auto_ZPC)
                    Call bw_main_DoWork_ZPC_AUTO(ReportObj)


                Case Enum_DB_Wait_With_Progress.ANALIZA_SKLADISTA
                    Call bw_main_DoWork_ANALIZA_SKLADISTA()


            End Select


            ' Reached only after the work method returns normally. FormCloseOK is set first, so
            ' FormClosing does not cancel the close that the DialogResult assignment triggers.
            FormCloseOK = True
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' Every failure ends the job here, including a wrong parameter type and any exception
            ' a work method does not catch per row. The message goes to Var_ErrorDescription, and
            ' the dialog still closes with OK.
            mod_log_ErrorFileWrite("3200122002005" & vbNewLine & ex.ToString)
            Var_ErrorDescription = ex.Message
            FormCloseOK = True
            Me.DialogResult = DialogResult.OK
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub bw_main_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged
        Try
            ' UserState carries the cls_rest_PROGRESS_INFO passed to ReportProgress. The
            ' percentage argument is 0 in every call in this file and is not read.
            Dim PROGRESS_INFO As cls_rest_PROGRESS_INFO = DirectCast(e.UserState, cls_rest_PROGRESS_INFO)

            ' An empty name leaves the previous text on lbl_current, so reports with Main_NAME ""
            ' keep the last item visible; a single space does replace it, visibly blanking the
            ' label.
            If PROGRESS_INFO.Main_NAME <> "" Then
                Me.lbl_current.Text = PROGRESS_INFO.Main_NAME
            End If

            ' The counter and bar are shown only when a maximum is known, which also avoids
            ' dividing by zero. Example: CURRENT 3 of MAX 8 shows "3/8", and 100*3/8 = 37.5, which
            ' CType to Integer rounds to the even value 38. CURRENT 1 of 8 gives 12.5, which
            ' rounds to 12.
            If PROGRESS_INFO.Main_Counter_MAX <> 0 Then
                Me.lbl_count.Text = CType(PROGRESS_INFO.Main_Counter_CURRENT, String) & "/" & CType(PROGRESS_INFO.Main_Counter_MAX, String)
                Me.UltraProgressBarMain.Value = CType((100 * PROGRESS_INFO.Main_Counter_CURRENT / PROGRESS_INFO.Main_Counter_MAX), Integer)
            Else
                Me.lbl_count.Text = ""
                Me.UltraProgressBarMain.Value = 0
            End If


            ' Repaints the three controls at once rather than waiting for the next paint message.
            Me.lbl_current.Refresh()
            Me.lbl_count.Refresh()
            Me.UltraProgressBarMain.Refresh()

        Catch ex As Exception
            ' A malformed report is only logged; the worker continues and the next report repaints
            ' normally.
            mod_log_ErrorFileWrite("3200122002006" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub bw_main_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try
            ' Repeats DoWork's closing steps once the worker has finished, again setting
            ' FormCloseOK before DialogResult so FormClosing lets the close through.
            FormCloseOK = True
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            mod_log_ErrorFileWrite("3200122002007" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_STANJE_SKLADISTA_ZA_ZPC(ByVal inObj As cls_rest_DATATABLE_WITH_PERIOD)

        ' Fills the stock and charge columns of each price-change row in inObj.DTable for the
        ' period DateStart to DateEnd. The counter max is the row count; with 0 rows the loop is
        ' skipped and the table comes back as given.
        Dim TotalCount As Integer = inObj.DTable.Rows.Count
        Dim CurrentIndex As Integer
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim temp_ar_id As Integer
        Dim temp_ar_naziv As String
        Dim temp_ArtikalObj As cls_sklad_REPORT_Artikal_Info

        Dim VPC_oldPrice As Double
        Dim PDV_oldPrice As Double
        Dim MPC_oldPrice As Double

        Dim VPC_newPrice As Double
        Dim PDV_newPrice As Double
        Dim MPC_newPrice As Double

        For CurrentIndex = 0 To TotalCount - 1
            Try
                ' Each row runs in its own Try with an empty Catch. A conversion or query failure
                ' leaves that row's computed columns as they were, and the loop moves on to the
                ' next row. Progress for a row is reported only after its prices have been read.
                temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_id_fk")), Integer)
                temp_ar_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable.Rows(CurrentIndex).Item("ar_naziv")), String)

                VPC_oldPrice = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_old_price_vpc")), Double)
                MPC_oldPrice = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_old_price_mpc")), Double)
                ' The PDV part of a price is derived as MPC minus VPC, rounded to 2 places; for
                ' example, MPC 10.00 and VPC 8.00 give 2.00. The same derivation is applied to the
                ' new prices.
                PDV_oldPrice = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(MPC_oldPrice - VPC_oldPrice, 2)
                VPC_newPrice = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_new_price_vpc")), Double)
                MPC_newPrice = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_new_price_mpc")), Double)
                PDV_newPrice = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(MPC_newPrice - VPC_newPrice, 2)

                oRes.Main_NAME = temp_ar_naziv
                oRes.Main_Counter_CURRENT = CurrentIndex + 1
                Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
                ' Stock quantity for the article over the report period comes from one database
                ' query per row.
                temp_ArtikalObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_ARTIKAL_INFO(inObj.DateStart, inObj.DateEnd, temp_ar_id)
                inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_kolicina_skladiste") = temp_ArtikalObj.res_Stanje_Skladista_KOLICINA
                ' Each charge is a price change multiplied by the stock quantity. Example: old VPC
                ' 8.00 and MPC 10.00, new VPC 9.60 and MPC 12.00, quantity 5. The VPC charge is
                ' 1.60*5 = 8.00, the PDV charge is (2.40-2.00)*5 = 2.00, and the MPC charge is
                ' 2.00*5 = 10.00. VPC plus PDV then matches MPC up to the rounding of the PDV
                ' parts.
                inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_zaduzenje_vpc") = (VPC_newPrice - VPC_oldPrice) * temp_ArtikalObj.res_Stanje_Skladista_KOLICINA
                inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_zaduzenje_pdv") = (PDV_newPrice - PDV_oldPrice) * temp_ArtikalObj.res_Stanje_Skladista_KOLICINA
                inObj.DTable.Rows(CurrentIndex).Item("pcs_ar_zaduzenje_mpc") = (MPC_newPrice - MPC_oldPrice) * temp_ArtikalObj.res_Stanje_Skladista_KOLICINA

            Catch ex As Exception

            End Try

        Next

        ' The input object itself is returned; its table now carries the computed columns.
        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_ARTIKLI_IZMJENA_CIJENA(ByVal inObj As DataTable)

        Dim TotalCount As Integer = inObj.Rows.Count
        Dim CurrentIndex As Integer
        ' A single cls_osn_ARTIKAL_Item is reused for every row. Only id, naziv, pdv_id,
        ' cijena_vpc and cijena_mpc_1 are set from each row; any other field keeps the value it
        ' had from construction or from the previous row when the item is passed to the update.
        Dim oArtikalItem As New cls_osn_ARTIKAL_Item

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim DBaseResult As Integer

        For CurrentIndex = 0 To TotalCount - 1
            Try
                ' Each row runs in its own Try with an empty Catch, so a row that fails to convert
                ' or update is skipped and the loop continues.
                oArtikalItem.id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.Rows(CurrentIndex).Item("pcs_ar_id_fk")), Integer)
                oArtikalItem.naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.Rows(CurrentIndex).Item("ar_naziv")), String)

                oArtikalItem.pdv_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.Rows(CurrentIndex).Item("pcs_ar_new_pdv_id")), Integer)
                oArtikalItem.cijena_vpc = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.Rows(CurrentIndex).Item("pcs_ar_new_price_vpc")), Double)
                oArtikalItem.cijena_mpc_1 = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.Rows(CurrentIndex).Item("pcs_ar_new_price_mpc")), Double)

                oRes.Main_NAME = oArtikalItem.naziv
                oRes.Main_Counter_CURRENT = CurrentIndex + 1
                Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
                ' Writes the new prices and PDV id for one article, with one database call per
                ' row.
                DBaseResult = Me.cur_DatabaseObject.DBase_Update_ARTIKLI_New_Cijena(oArtikalItem)

            Catch ex As Exception

            End Try

        Next

        ' Returns the input table as it was received; this job changes the database, not the
        ' table.
        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_SKLADISTE_STANJE(ByVal inObj As cls_sklad_REPORT_Stanje_Detaljno)

        ' Builds one DTable_STANJE_SKLADISTA row per article in DTable_Artikli from that article's
        ' card over DateStart to DateEnd, and accumulates the report totals. There is no per-row
        ' Try here, so the first failing article aborts the whole job through DoWork's catch,
        ' leaving v_ResultObj unset.
        Dim TotalCount As Integer = inObj.DTable_Artikli.Rows.Count
        Dim CurrentIndex As Integer
        Dim temp_ar_id As Integer
        Dim temp_ar_naziv As String

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim ArticleObj As cls_sklad_REPORT_Kartica_Artikla
        Dim NewRow As DataRow

        ' Totals start from zero for this run. Each is summed across articles and rounded to 2
        ' places only once, after the loop, so individual rows are not rounded before summing.
        inObj.Total_Kolicina_ULAZ = 0.0
        inObj.Total_Kolicina_IZLAZ = 0.0
        inObj.Total_Kolicina_STANJE = 0.0
        inObj.Total_Stanje_VPC = 0.0
        inObj.Total_Stanje_MPC = 0.0

        For CurrentIndex = 0 To TotalCount - 1

            temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable_Artikli.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            temp_ar_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_Artikli.Rows(CurrentIndex).Item("ar_naziv")), String)

            oRes.Main_NAME = temp_ar_naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' One card query per article. DTable_STANJE_SKLADISTA must already contain every
            ' column written below, since NewRow takes its schema from that table.
            ArticleObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(inObj.DateStart, inObj.DateEnd, temp_ar_id)
            NewRow = inObj.DTable_STANJE_SKLADISTA.NewRow
            NewRow.Item("ar_id_pk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.id)
            NewRow.Item("ar_sifra") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.sifra)
            NewRow.Item("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.naziv)
            NewRow.Item("ar_jmj") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.jmj)
            NewRow.Item("ar_povratna_naknada") = ArticleObj.res_Artikal_Obj.povratna_naknada
            NewRow.Item("ar_min_kol") = ArticleObj.res_Artikal_Obj.min_kol_skladiste
            NewRow.Item("ar_pdv_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.pdv_id)
            NewRow.Item("gpdv_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.pdv_naziv)
            NewRow.Item("gpdv_postotak") = ArticleObj.res_Artikal_Obj.pdv_postotak
            NewRow.Item("ga_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.grupa_naziv)
            NewRow.Item("pros_nab_vpc") = ArticleObj.var_Prosjecna_Nabavna_VPC

            ' The row's kol_ulaz includes the opening quantity, while Total_Kolicina_ULAZ below
            ' adds only the period inflow. For example, opening 10 and period inflow 25 give a
            ' kol_ulaz of 35 but add 25 to the total, so the total need not equal the column sum.
            NewRow.Item("kol_ulaz") = ArticleObj.var_PocStanje_KOLICINA + ArticleObj.var_period_KOLICINA_ULAZ
            NewRow.Item("kol_izlaz") = ArticleObj.var_period_KOLICINA_IZLAZ
            NewRow.Item("kol_stanje") = ArticleObj.var_period_KOLICINA_STANJE

            ' Stock value at purchase price is the stock quantity times the average purchase VPC;
            ' for example, 12 units at 3.50 give 42.00. The same product is added to
            ' Total_Stanje_Nabava_VPC.
            NewRow.Item("stanje_nabava") = ArticleObj.var_period_KOLICINA_STANJE * ArticleObj.var_Prosjecna_Nabavna_VPC
            NewRow.Item("vpc") = ArticleObj.res_Artikal_VPC
            NewRow.Item("mpc") = ArticleObj.res_Artikal_MPC
            NewRow.Item("stanje_VPC") = ArticleObj.var_Stanje_UKUPNO_VPC
            NewRow.Item("stanje_MPC") = ArticleObj.var_Stanje_UKUPNO_MPC
            inObj.DTable_STANJE_SKLADISTA.Rows.Add(NewRow)

            inObj.Total_Kolicina_ULAZ += ArticleObj.var_period_KOLICINA_ULAZ
            inObj.Total_Kolicina_IZLAZ += ArticleObj.var_period_KOLICINA_IZLAZ
            inObj.Total_Kolicina_STANJE += ArticleObj.var_period_KOLICINA_STANJE
            inObj.Total_Stanje_Nabava_VPC += ArticleObj.var_period_KOLICINA_STANJE * ArticleObj.var_Prosjecna_Nabavna_VPC
            inObj.Total_Stanje_VPC += ArticleObj.var_Stanje_UKUPNO_VPC
            inObj.Total_Stanje_MPC += ArticleObj.var_Stanje_UKUPNO_MPC

        Next

        inObj.Total_Kolicina_ULAZ = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Kolicina_ULAZ, 2)
        inObj.Total_Kolicina_IZLAZ = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Kolicina_IZLAZ, 2)
        inObj.Total_Kolicina_STANJE = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Kolicina_STANJE, 2)

        inObj.Total_Stanje_Nabava_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Stanje_Nabava_VPC, 2)
        inObj.Total_Stanje_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Stanje_VPC, 2)
        inObj.Total_Stanje_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Stanje_MPC, 2)

        ' The DefaultView of the filled table is exposed as DView_STANJE_SKLADISTA, and inObj
        ' itself becomes the result.
        inObj.DView_STANJE_SKLADISTA = inObj.DTable_STANJE_SKLADISTA.DefaultView
        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_SKLADISTE_STANJE_POCETNO_STANJE(ByVal inObj As cls_man_SKLADISTE_POCETNO_STANJE_Item)

        ' Follows the same per-article card walk as the stock report, but omits the ar_min_kol and
        ' stanje_nabava columns and adds a Total_Stanje_POV_NAK sum. Afterwards the item's own
        ' methods add destination errors and recount the error totals.
        Dim TotalCount As Integer = inObj.DTable_Artikli.Rows.Count
        Dim CurrentIndex As Integer
        Dim temp_ar_id As Integer
        Dim temp_ar_naziv As String

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim ArticleObj As cls_sklad_REPORT_Kartica_Artikla
        Dim NewRow As DataRow

        ' All totals that this method rounds start from zero, except Total_Stanje_Nabava_VPC,
        ' which is not reassigned before the loop.
        inObj.Total_Kolicina_ULAZ = 0.0
        inObj.Total_Kolicina_IZLAZ = 0.0
        inObj.Total_Kolicina_STANJE = 0.0
        inObj.Total_Stanje_VPC = 0.0
        inObj.Total_Stanje_MPC = 0.0
        inObj.Total_Stanje_POV_NAK = 0.0

        For CurrentIndex = 0 To TotalCount - 1

            temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable_Artikli.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            temp_ar_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_Artikli.Rows(CurrentIndex).Item("ar_naziv")), String)

            oRes.Main_NAME = temp_ar_naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ArticleObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(inObj.DateStart, inObj.DateEnd, temp_ar_id)
            NewRow = inObj.DTable_STANJE_SKLADISTA.NewRow
            NewRow.Item("ar_id_pk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.id)
            NewRow.Item("ar_sifra") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.sifra)
            NewRow.Item("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.naziv)
            NewRow.Item("ar_jmj") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.jmj)
            NewRow.Item("ar_povratna_naknada") = ArticleObj.res_Artikal_Obj.povratna_naknada
            NewRow.Item("ar_pdv_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.pdv_id)
            NewRow.Item("gpdv_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.pdv_naziv)
            NewRow.Item("gpdv_postotak") = ArticleObj.res_Artikal_Obj.pdv_postotak
            NewRow.Item("ga_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.grupa_naziv)
            NewRow.Item("pros_nab_vpc") = ArticleObj.var_Prosjecna_Nabavna_VPC

            NewRow.Item("kol_ulaz") = ArticleObj.var_PocStanje_KOLICINA + ArticleObj.var_period_KOLICINA_ULAZ
            NewRow.Item("kol_izlaz") = ArticleObj.var_period_KOLICINA_IZLAZ
            NewRow.Item("kol_stanje") = ArticleObj.var_period_KOLICINA_STANJE

            NewRow.Item("vpc") = ArticleObj.res_Artikal_VPC
            NewRow.Item("mpc") = ArticleObj.res_Artikal_MPC
            NewRow.Item("stanje_VPC") = ArticleObj.var_Stanje_UKUPNO_VPC
            NewRow.Item("stanje_MPC") = ArticleObj.var_Stanje_UKUPNO_MPC
            inObj.DTable_STANJE_SKLADISTA.Rows.Add(NewRow)

            inObj.Total_Kolicina_ULAZ += ArticleObj.var_period_KOLICINA_ULAZ
            inObj.Total_Kolicina_IZLAZ += ArticleObj.var_period_KOLICINA_IZLAZ
            inObj.Total_Kolicina_STANJE += ArticleObj.var_period_KOLICINA_STANJE
            inObj.Total_Stanje_Nabava_VPC += ArticleObj.var_period_KOLICINA_STANJE * ArticleObj.var_Prosjecna_Nabavna_VPC
            inObj.Total_Stanje_VPC += ArticleObj.var_Stanje_UKUPNO_VPC
            inObj.Total_Stanje_MPC += ArticleObj.var_Stanje_UKUPNO_MPC
            inObj.Total_Stanje_POV_NAK += ArticleObj.var_Stanje_UKUPNO_POV_NAK

        Next

        inObj.Total_Kolicina_ULAZ = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Kolicina_ULAZ, 2)
        inObj.Total_Kolicina_IZLAZ = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Kolicina_IZLAZ, 2)
        inObj.Total_Kolicina_STANJE = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Kolicina_STANJE, 2)

        inObj.Total_Stanje_Nabava_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Stanje_Nabava_VPC, 2)
        inObj.Total_Stanje_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Stanje_VPC, 2)
        inObj.Total_Stanje_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Stanje_MPC, 2)
        inObj.Total_Stanje_POV_NAK = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.Total_Stanje_POV_NAK, 2)

        ' ProgressChanged ignores an empty name but not a single space, so this report blanks
        ' lbl_current while the error pass runs. The counter stays at its last n/n value.
        oRes.Main_NAME = " "
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        ' Runs on the finished DTable_STANJE_SKLADISTA, after the totals are rounded; the view and
        ' the two error recalculations follow it.
        inObj.Refill_Stanje_Skladista_With_Destination_ERRORS()

        inObj.DView_STANJE_SKLADISTA = inObj.DTable_STANJE_SKLADISTA.DefaultView

        inObj.Recalculate_TOTAL_ERRORS()
        inObj.Recalculate_COUNT_ERRORS()

        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_SKLADISTE_MATERIJALNI_DNEVNIK(ByVal inObj As cls_sklad_REPORT_Materijalni_Dnevnik)

        ' Per-article card walk that produces one ResultList_DTable row with period quantities and
        ' outgoing VPC and MPC values. A row is added for every article, including articles with
        ' no movement in the period, and the two Izlaz totals are left unrounded.
        Dim TotalCount As Integer = inObj.DTable_Artikli.Rows.Count
        Dim CurrentIndex As Integer
        Dim temp_ar_id As Integer
        Dim temp_ar_naziv As String

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim ArticleObj As cls_sklad_REPORT_Kartica_Artikla
        Dim NewRow As DataRow

        ' Only the two Izlaz totals are reset and summed here; quantities are kept per row only.
        inObj.Total_Izlaz_VPC = 0.0
        inObj.Total_Izlaz_MPC = 0.0

        For CurrentIndex = 0 To TotalCount - 1

            temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable_Artikli.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            temp_ar_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_Artikli.Rows(CurrentIndex).Item("ar_naziv")), String)

            oRes.Main_NAME = temp_ar_naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ArticleObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(inObj.DateStart, inObj.DateEnd, temp_ar_id)
            NewRow = inObj.ResultList_DTable.NewRow
            NewRow.Item("ar_id_pk") = ArticleObj.res_Artikal_Obj.id
            NewRow.Item("ar_sifra") = ArticleObj.res_Artikal_Obj.sifra
            NewRow.Item("ar_naziv") = ArticleObj.res_Artikal_Obj.naziv
            NewRow.Item("ar_jmj") = ArticleObj.res_Artikal_Obj.jmj
            NewRow.Item("ga_name") = ArticleObj.res_Artikal_Obj.grupa_naziv
            NewRow.Item("kol_ulaz") = ArticleObj.var_period_KOLICINA_ULAZ
            NewRow.Item("kol_izlaz") = ArticleObj.var_period_KOLICINA_IZLAZ
            NewRow.Item("Izlaz_VPC") = ArticleObj.var_period_count_Ukupno_RAZDUZENJE_VPC
            NewRow.Item("Izlaz_MPC") = ArticleObj.var_period_count_Ukupno_RAZDUZENJE_MPC
            inObj.ResultList_DTable.Rows.Add(NewRow)

            inObj.Total_Izlaz_VPC += ArticleObj.var_period_count_Ukupno_RAZDUZENJE_VPC
            inObj.Total_Izlaz_MPC += ArticleObj.var_period_count_Ukupno_RAZDUZENJE_MPC

        Next

        ' The view is taken from the filled table, and inObj is returned as the result.
        inObj.ResultList_DView = inObj.ResultList_DTable.DefaultView
        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_SKLADISTE_NEUSKLADJENI_ARTIKLI(ByVal inObj As cls_osn_ARTIKAL_List)


        Dim CurrentIndex As Integer
        ' Checks every article in inObj.Lista_DTable against its card and collects those whose
        ' discrepancy exceeds the configured threshold into a new
        ' cls_sklad_SERVIS_Neuskladeni_Artikli, which becomes the result. inObj is only read.
        Dim ResultListTotalCount As Integer = inObj.Lista_DTable.Rows.Count
        Dim NewRow As DataRow

        Dim temp_ar_id As Integer
        Dim temp_ar_naziv As String
        Dim temp_ArtikalObj As cls_sklad_REPORT_Kartica_Artikla

        Dim temp_Final_Razlika As Double = 0.0
        Dim temp_Card_Razlika As Double = 0.0
        Dim temp_Card_Zadnja_Stavka As Double = 0.0

        ' DateFrom and DateTo form one fixed wide window, so each card covers every movement the
        ' article has within it, rather than a user-chosen period.
        Dim DateFrom As DateTime = New DateTime(2000, 1, 1)
        Dim DateTo As DateTime = New DateTime(2100, 1, 1)

        ' Klasa koja sadrži gotov Result data table liste neusklađenih artikala
        Dim NEUSKLADENI_ARTIKLI_Result As New cls_sklad_SERVIS_Neuskladeni_Artikli

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = ResultListTotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' The result table is created empty before the loop. Total_Razlika starts at 0 and is
        ' rounded to 2 places only after all articles are checked.
        NEUSKLADENI_ARTIKLI_Result.Lista_DTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_NEUSKLADENI_ARTIKLI()
        ' CREATE NEW EMPTY DATA SET AND TABLE FOR RESULT DATA, later extend it with data from query
        NEUSKLADENI_ARTIKLI_Result.Total_Razlika = 0.0

        For CurrentIndex = 0 To ResultListTotalCount - 1

            temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.Lista_DTable.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            temp_ar_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.Lista_DTable.Rows(CurrentIndex).Item("ar_naziv")), String)

            oRes.Main_NAME = temp_ar_naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            temp_ArtikalObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(DateFrom, DateTo, temp_ar_id)
            ' Two measures come from the card: the saldo difference and the last-item difference.
            ' The If below chooses between them.
            temp_Card_Razlika = temp_ArtikalObj.Get_Neuskladeno_RAZLIKA_SALDO()
            temp_Card_Zadnja_Stavka = temp_ArtikalObj.Get_Neuskladeno_ZADNJA_STAVKA()
            temp_Final_Razlika = 0.0

            ' POSTAVI FINALNU RAZLIKU, KOJA SE ARHIVIRA
            If temp_Card_Razlika <> 0.0 Then
                ' The saldo difference wins whenever it is non-zero; otherwise the last-item
                ' difference is used, and if both are 0 the article contributes 0. For example, a
                ' saldo difference of 0 with a last-item value of -0.10 gives -0.10.
                temp_Final_Razlika = temp_Card_Razlika
            Else
                If temp_Card_Zadnja_Stavka <> 0.0 Then
                    temp_Final_Razlika = temp_Card_Zadnja_Stavka
                End If
            End If

            ' The absolute value is compared, so negative and positive discrepancies qualify
            ' alike. The test is strict: with a threshold of 0.05, -0.10 is listed, but exactly
            ' 0.05 is not.
            If Math.Abs(temp_Final_Razlika) > mod_CONFIGURATION.varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_NEUSKLADENI_ARTIKLI_PRAG_GRESKE Then
                ' IDEMO NA NOVI RESULT UNOS, TO U FORMAT LISTU
                NewRow = NEUSKLADENI_ARTIKLI_Result.Lista_DTable.NewRow
                NewRow.Item("ar_id_pk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(temp_ArtikalObj.res_Artikal_Obj.id)
                NewRow.Item("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(temp_ArtikalObj.res_Artikal_Obj.naziv)
                NewRow.Item("ar_cijena_vpc") = temp_ArtikalObj.res_Artikal_Obj.cijena_vpc
                NewRow.Item("ar_cijena_mpc_1") = temp_ArtikalObj.res_Artikal_Obj.cijena_mpc_1
                NewRow.Item("ar_pdv_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(temp_ArtikalObj.res_Artikal_Obj.pdv_id)
                NewRow.Item("gpdv_postotak") = temp_ArtikalObj.res_Artikal_Obj.pdv_postotak
                NewRow.Item("gpdv_name") = temp_ArtikalObj.res_Artikal_Obj.pdv_naziv
                NewRow.Item("ga_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(temp_ArtikalObj.res_Artikal_Obj.grupa_naziv)
                NewRow.Item("sklad_kol") = temp_ArtikalObj.var_period_KOLICINA_STANJE
                ' sklad_MPC_total is the article's cijena_mpc_1 times its stock quantity; for
                ' example, 4.00 * 6 gives 24.00.
                NewRow.Item("sklad_MPC_total") = temp_ArtikalObj.res_Artikal_Obj.cijena_mpc_1 * temp_ArtikalObj.var_period_KOLICINA_STANJE
                NewRow.Item("kartica_saldo") = temp_ArtikalObj.var_period_FIN_SALDO
                NewRow.Item("razlika") = temp_Final_Razlika
                NEUSKLADENI_ARTIKLI_Result.Lista_DTable.Rows.Add(NewRow)
                ' Total_Razlika sums signed differences, so +0.10 on one article and -0.10 on
                ' another cancel to 0.
                NEUSKLADENI_ARTIKLI_Result.Total_Razlika += temp_Final_Razlika
            End If


        Next

        NEUSKLADENI_ARTIKLI_Result.Lista_DView = NEUSKLADENI_ARTIKLI_Result.Lista_DTable.DefaultView
        NEUSKLADENI_ARTIKLI_Result.Total_Razlika = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(NEUSKLADENI_ARTIKLI_Result.Total_Razlika, 2)
        Me.v_ResultObj = NEUSKLADENI_ARTIKLI_Result

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_SKLADISTE_AUTO_ZPC(ByVal in_Obj1 As cls_sklad_SERVIS_Auto_ZPC)

        ' Builds a fresh cls_sklad_SERVIS_Auto_ZPC that shares the input's
        ' Neuskladeni_Artikli_DTable by reference and gets two empty ZPC_AUTO tables.
        ' Insert_KarticaArtikla_Into_AutoZPC_Result is then fed one card per listed article, using
        ' the fixed wide date window, to fill them.
        Dim Result As New cls_sklad_SERVIS_Auto_ZPC
        ' TU SE NALAZE REZULTATI SVIH ARTIKALA NA SKLADISTU
        Result.Neuskladeni_Artikli_DTable = in_Obj1.Neuskladeni_Artikli_DTable
        ' TU SE POJEDINAČNO NALAZE REZULTATI SVAKOG ARTIKLA ZADOVOLJAVA STATISTIKU, NA OSNOVU KOJE SE RADI NOVI ZPC
        Result.Result_DTable_FULL = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_ZPC_AUTO()
        Result.Result_DTable_AUTO_ZPC = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_ZPC_AUTO()


        Dim TotalCount As Integer = Result.Neuskladeni_Artikli_DTable.Rows.Count
        Dim CurrentIndex As Integer
        Dim temp_ar_id As Integer
        Dim temp_ArtikalObj As cls_sklad_REPORT_Kartica_Artikla

        Dim DateFrom As DateTime = New DateTime(2000, 1, 1)
        Dim DateTo As DateTime = New DateTime(2100, 1, 1)

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        For CurrentIndex = 0 To TotalCount - 1

            temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Result.Neuskladeni_Artikli_DTable.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            ' Here the card is loaded and inserted before the progress report, so the name shown
            ' comes from the card and appears only after that article has been processed.
            temp_ArtikalObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(DateFrom, DateTo, temp_ar_id)
            Result.Insert_KarticaArtikla_Into_AutoZPC_Result(temp_ArtikalObj)

            oRes.Main_NAME = temp_ArtikalObj.res_Artikal_Obj.naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            oRes.Main_Counter_MAX = TotalCount
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Next

        ' Only the FULL table gets a view here; Result_DTable_AUTO_ZPC is returned without one.
        Result.Result_DView_FULL = Result.Result_DTable_FULL.DefaultView
        Me.v_ResultObj = Result

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_KNJIGA_DNEVNIH_PROMETA(ByVal inObj As cls_izvj_List_DNEVNI_PROMETI_Osnovno)

        ' Lists the daily turnover for each day from Selected_Day_Start up to, but not including,
        ' Selected_Day_End into inObj.ListaPrometa, skipping days with a zero total, and then
        ' fetches the totals for the whole range.
        Dim Selected_First_Start_Day = inObj.Selected_Day_Start

        Dim AllDayList As New List(Of DateTime)
        ' Days are stepped by whole days from the start, and the end is exclusive. A start at
        ' midnight of day 1 and an end at midnight of day 4 give days 1, 2 and 3. Time of day is
        ' kept: a start at 10:00 of day 1 with an end at midnight of day 3 gives 10:00 of days 1
        ' and 2. A start at or after the end gives an empty list and a blank counter.
        While Not Selected_First_Start_Day >= inObj.Selected_Day_End
            AllDayList.Add(Selected_First_Start_Day)
            Selected_First_Start_Day = Selected_First_Start_Day.AddDays(1)
        End While

        Dim CurrentIndex As Integer
        Dim TotalDayCouunt As Integer = AllDayList.Count
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalDayCouunt
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim currentDay_OsnovnoObj As cls_izvj_Fin_OSNOVNO
        Dim NewRow As DataRow


        For CurrentIndex = 0 To TotalDayCouunt - 1

            ' lista dnevnog prometa po danima financijskog izvješća

            oRes.Main_NAME = AllDayList(CurrentIndex).ToString("dd.MM.yyyy")
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
            ' POUZDANO DB QUERIJE SA DODATNIM PODACIMA
            currentDay_OsnovnoObj = Me.cur_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(AllDayList(CurrentIndex), DateTime.MinValue)

            ' One query per day, with DateTime.MinValue as the second argument. A day whose
            ' tot_TOTAL is exactly 0 adds no row; any non-zero total, even a negative one, is
            ' listed.
            If currentDay_OsnovnoObj.tot_TOTAL = 0.0 Then
                ' NE DODAJI NIŠTA - NEMA PROMETA
            Else
                ' DODAJ NOVI DAN U LISTU
                NewRow = inObj.ListaPrometa.NewRow
                ' rz_dan and the two receipt-number columns pass through the DB_To_APP conversions
                ' and are cast back to Object before being stored in the DataRow.
                NewRow.Item("rz_dan") = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(currentDay_OsnovnoObj.SelectedDay), Object)
                NewRow.Item("OSNOVICA") = currentDay_OsnovnoObj.tot_OSNOVICA
                NewRow.Item("POV_NAK") = currentDay_OsnovnoObj.tot_POVRATNA_NAKNADA
                NewRow.Item("PDV") = currentDay_OsnovnoObj.tot_PDV
                NewRow.Item("TOTAL") = currentDay_OsnovnoObj.tot_TOTAL
                NewRow.Item("BR_RACUNA") = currentDay_OsnovnoObj.UkupanBrojRacuna
                NewRow.Item("PocetniRacunFull") = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(currentDay_OsnovnoObj.PocetniRacunFull), Object)
                NewRow.Item("ZavrsniRacunFull") = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(currentDay_OsnovnoObj.ZavrsniRacunFull), Object)
                ' ADD NEW ROW TO DATA TABLE
                inObj.ListaPrometa.Rows.Add(NewRow)
            End If

        Next

        ' ProgressChanged ignores an empty name, so this report leaves the last date and the n/n
        ' counter showing while the range totals are fetched.
        oRes.Main_NAME = ""
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        inObj.ListaPrometaDView = inObj.ListaPrometa.DefaultView
        ' Range totals come from one query over the whole range with the real end date, rather
        ' than being summed from the listed rows.
        inObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj = Me.cur_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(inObj.Selected_Day_Start, inObj.Selected_Day_End)

        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA(ByVal inObj As cls_izvj_List_DNEVNI_PROMETI_Porezi)

        ' Uses the same day walk as the basic turnover book. Each day with turnover adds one
        ' summary row to the DNEVNI_PROMETI data set, plus one row per tax group both to the main
        ' table and to the POREZI data set, all tied together by the day counter.
        Dim Selected_First_Start_Day = inObj.Selected_Day_Start

        Dim AllDayList As New List(Of DateTime)
        While Not Selected_First_Start_Day >= inObj.Selected_Day_End
            AllDayList.Add(Selected_First_Start_Day)
            Selected_First_Start_Day = Selected_First_Start_Day.AddDays(1)
        End While

        Dim CurrentIndex As Integer
        Dim TotalDayCouunt As Integer = AllDayList.Count
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalDayCouunt
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' RESULT STRUKTIRANI OBJEKT SA REACTOM DNEVNOG PROMETA
        Dim currentDay_OsnovnoObj As cls_izvj_Fin_OSNOVNO
        Dim currentDay_VrstePlacanja_MAIN_Name As String
        Dim currentDay_VrstePlacanja_MAIN_Osnovica As Double
        Dim currentDay_VrstePlacanja_MAIN_PDV As Double
        Dim currentDay_VrstePlacanja_MAIN_Total As Double
        ' TotalDayCounter counts every day visited, with or without turnover, so it always equals
        ' CurrentIndex + 1. Days are numbered by their position in the range; if only days 1 and 3
        ' have turnover, the stored numbers are 1 and 3, with no 2.
        Dim TotalDayCounter As Integer = 0

        For CurrentIndex = 0 To TotalDayCouunt - 1

            TotalDayCounter += 1
            ' lista dnevnog prometa po danima financijskog izvješća

            oRes.Main_NAME = AllDayList(CurrentIndex).ToString("dd.MM.yyyy")
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
            ' POUZDANO DB QUERIJE SA DODATNIM PODACIMA
            currentDay_OsnovnoObj = Me.cur_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(AllDayList(CurrentIndex), DateTime.MinValue)

            ' A day with tot_TOTAL exactly 0 adds nothing to any of the three targets.
            If currentDay_OsnovnoObj.tot_TOTAL = 0.0 Then
                ' NE DODAJI NIŠTA - NEMA PROMETA
            Else

                ' DODAJ NOVI DAN U LISTU
                Dim countAddedRows As Integer = (CType(currentDay_OsnovnoObj.RekapitulacijaPoreza_DTable.Rows.Count, Integer)) - 1
                ' INSERT NEW DATA IN DATASET - DNEVNI PROMET
                inObj.AddRow_PoPorezima_DataSet_DNEVNI_PROMETI( _
                    currentDay_OsnovnoObj.SelectedDay, _
                    currentDay_OsnovnoObj.tot_OSNOVICA, _
                    currentDay_OsnovnoObj.tot_POVRATNA_NAKNADA, _
                    currentDay_OsnovnoObj.tot_PDV, _
                    currentDay_OsnovnoObj.tot_TOTAL, _
                    currentDay_OsnovnoObj.UkupanBrojRacuna, _
                    currentDay_OsnovnoObj.PocetniRacunFull, _
                    currentDay_OsnovnoObj.ZavrsniRacunFull, _
                    TotalDayCounter)
                '  ZA SVAKU INTERAKCIJU JE TO JEDAN PORED NA RAČUNU

                For iCNT As Integer = 0 To countAddedRows


                    ' countAddedRows is the tax row count minus 1, and the For runs from 0 up to
                    ' it inclusive. Three tax rows give iCNT values 0, 1 and 2; an empty tax table
                    ' gives 0 to -1, which runs no iterations, leaving only the day's
                    ' DNEVNI_PROMETI row.
                    currentDay_VrstePlacanja_MAIN_Name = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(currentDay_OsnovnoObj.RekapitulacijaPoreza_DTable.Rows(iCNT).Item("gpdv_name")), String)
                    currentDay_VrstePlacanja_MAIN_Osnovica = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(currentDay_OsnovnoObj.RekapitulacijaPoreza_DTable.Rows(iCNT).Item("OSNOVICA")), Double)
                    currentDay_VrstePlacanja_MAIN_PDV = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(currentDay_OsnovnoObj.RekapitulacijaPoreza_DTable.Rows(iCNT).Item("PDV")), Double)
                    currentDay_VrstePlacanja_MAIN_Total = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(currentDay_OsnovnoObj.RekapitulacijaPoreza_DTable.Rows(iCNT).Item("TOTAL")), Double)

                    Dim IsFirstRow As Boolean
                    ' IsFirstRow is True only for iCNT 0, the first tax row of each listed day.
                    ' The day totals are passed with every row, so this flag is the only value
                    ' that marks where a new day begins.
                    If iCNT = 0 Then
                        IsFirstRow = True
                    Else
                        IsFirstRow = False
                    End If

                    ' INSERT NEW DATA IN DATATABLE
                    inObj.AddRow_PoPorezima_DataTable_MAIN( _
                      currentDay_OsnovnoObj.SelectedDay, _
                      currentDay_OsnovnoObj.tot_OSNOVICA, _
                      currentDay_OsnovnoObj.tot_POVRATNA_NAKNADA, _
                      currentDay_OsnovnoObj.tot_PDV, _
                      currentDay_OsnovnoObj.tot_TOTAL, _
                      currentDay_OsnovnoObj.UkupanBrojRacuna, _
                      currentDay_OsnovnoObj.PocetniRacunFull, _
                      currentDay_OsnovnoObj.ZavrsniRacunFull, _
                      IsFirstRow, _
                      currentDay_VrstePlacanja_MAIN_Name, _
                      currentDay_VrstePlacanja_MAIN_Osnovica, _
                      currentDay_VrstePlacanja_MAIN_PDV, _
                      currentDay_VrstePlacanja_MAIN_Total)


                    ' INSERT NEW DATA IN DATASET - POREZI
                    inObj.AddRow_PoPorezima_DataSet_POREZI( _
                         currentDay_VrstePlacanja_MAIN_Name, _
                         currentDay_VrstePlacanja_MAIN_Osnovica, _
                         currentDay_VrstePlacanja_MAIN_PDV, _
                         currentDay_VrstePlacanja_MAIN_Total, _
                       TotalDayCounter)

                Next

            End If

        Next

        oRes.Main_NAME = ""
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' Range totals are queried over Selected_Day_Start to Selected_Day_End, separately from
        ' the per-day rows.
        inObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj = Me.cur_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(inObj.Selected_Day_Start, inObj.Selected_Day_End)


        ' kopiraj tablicu sa data set - a u data table, nakon što se sve upiše u DBSET 
        inObj.ListaPrometaDTable = inObj.DnevniPrometPoDanima_Po_Porezima_DSet.Tables(0).Copy
        ' ListaPrometaDTable is a Copy of the data set's first table, taken only after every day
        ' has been written, so later changes to the data set do not reach it. The view is built on
        ' the copy.
        inObj.ListaPrometaDView = inObj.ListaPrometaDTable.DefaultView
        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA(ByVal inObj As cls_izvj_List_DNEVNI_PROMETI_Placanja)

        ' Same pattern as the tax book, keyed by payment type. Each day with turnover gives one
        ' DNEVNI_PROMETI data set row, plus one main-table row and one PLACANJA data-set row for
        ' each row of Promet_PO_NACINU_PLACANJA_SYS_DTable.
        Dim Selected_First_Start_Day = inObj.Selected_Day_Start

        Dim AllDayList As New List(Of DateTime)
        While Not Selected_First_Start_Day >= inObj.Selected_Day_End
            AllDayList.Add(Selected_First_Start_Day)
            Selected_First_Start_Day = Selected_First_Start_Day.AddDays(1)
        End While

        Dim CurrentIndex As Integer
        Dim TotalDayCouunt As Integer = AllDayList.Count
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalDayCouunt
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' RESULT STRUKTIRANI OBJEKT SA REACTOM DNEVNOG PROMETA
        Dim currentDay_VrstePlacanja_Obj As cls_izvj_Fin_VRSTE_PLACANJA
        Dim currentDay_VrstePlacanja_MAIN_Name As String
        Dim currentDay_VrstePlacanja_MAIN_Total As Double
        ' Day counter with the same rule as in the tax book: it advances on every visited day,
        ' including days that are skipped.
        Dim TotalDayCounter As Integer = 0

        For CurrentIndex = 0 To TotalDayCouunt - 1

            TotalDayCounter += 1
            ' lista dnevnog prometa po danima financijskog izvješća

            oRes.Main_NAME = AllDayList(CurrentIndex).ToString("dd.MM.yyyy")
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
            ' POUZDANO DB QUERIJE SA DODATNIM PODACIMA
            currentDay_VrstePlacanja_Obj = Me.cur_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(AllDayList(CurrentIndex), DateTime.MinValue)

            If currentDay_VrstePlacanja_Obj.tot_TOTAL = 0.0 Then
                ' NE DODAJI NIŠTA - NEMA PROMETA
            Else

                ' DODAJ NOVI DAN U LISTU
                Dim countAddedRows As Integer = (CType(currentDay_VrstePlacanja_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count, Integer)) - 1
                ' INSERT NEW DATA IN DATASET - DNEVNI PROMET
                inObj.AddRow_PoPlacanjima_DataSet_DNEVNI_PROMETI( _
                    currentDay_VrstePlacanja_Obj.SelectedDay, _
                    currentDay_VrstePlacanja_Obj.tot_OSNOVICA, _
                    currentDay_VrstePlacanja_Obj.tot_POVRATNA_NAKNADA, _
                    currentDay_VrstePlacanja_Obj.tot_PDV, _
                    currentDay_VrstePlacanja_Obj.tot_TOTAL, _
                    currentDay_VrstePlacanja_Obj.UkupanBrojRacuna, _
                    currentDay_VrstePlacanja_Obj.PocetniRacunFull, _
                    currentDay_VrstePlacanja_Obj.ZavrsniRacunFull, _
                    TotalDayCounter)
                '  ZA SVAKU INTERAKCIJU JE TO JEDAN PORED NA RAČUNU

                For iCNT As Integer = 0 To countAddedRows

                    ' Each payment row supplies only a name from sypl_name_long and a TOTAL; base,
                    ' PDV and fee are passed as day totals. The loop bound works as in the tax
                    ' book, Rows.Count - 1 inclusive, so an empty payment table adds no payment
                    ' rows.
                    currentDay_VrstePlacanja_MAIN_Name = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(currentDay_VrstePlacanja_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(iCNT).Item("sypl_name_long")), String)
                    currentDay_VrstePlacanja_MAIN_Total = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(currentDay_VrstePlacanja_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(iCNT).Item("TOTAL")), Double)


                    Dim IsFirstRow As Boolean
                    ' Only the first payment row of a day is flagged as first; later rows of the
                    ' same day repeat the day totals unflagged.
                    If iCNT = 0 Then
                        IsFirstRow = True
                    Else
                        IsFirstRow = False
                    End If


                    ' INSERT NEW DATA IN DATATABLE
                    inObj.AddRow_PoPlacanjima_DataTable_MAIN( _
                            currentDay_VrstePlacanja_Obj.SelectedDay, _
                            currentDay_VrstePlacanja_Obj.tot_OSNOVICA, _
                            currentDay_VrstePlacanja_Obj.tot_POVRATNA_NAKNADA, _
                            currentDay_VrstePlacanja_Obj.tot_PDV, _
                            currentDay_VrstePlacanja_Obj.tot_TOTAL, _
                            currentDay_VrstePlacanja_Obj.UkupanBrojRacuna, _
                            currentDay_VrstePlacanja_Obj.PocetniRacunFull, _
                            currentDay_VrstePlacanja_Obj.ZavrsniRacunFull, _
                            IsFirstRow, _
                            currentDay_VrstePlacanja_MAIN_Name, _
                            currentDay_VrstePlacanja_MAIN_Total)


                    ' INSERT NEW DATA IN DATASET - PLACANJA
                    inObj.AddRow_PoPlacanjima_DataSet_PLACANJA( _
                         currentDay_VrstePlacanja_MAIN_Name, _
                         currentDay_VrstePlacanja_MAIN_Total, _
                         TotalDayCounter)

                Next

            End If

        Next

        oRes.Main_NAME = ""
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' Range totals for this book come from the payment-type query over the whole range.
        inObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj = Me.cur_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(inObj.Selected_Day_Start, inObj.Selected_Day_End)


        ' kopiraj tablicu sa data set - a u data table, nakon što se sve upiše u DBSET 
        inObj.ListaPrometaDTable = inObj.DnevniPrometPoDanima_Po_Placanjima_DSet.Tables(0).Copy
        ' The copy is taken after all days are written, as in the tax book, and the view is built
        ' on that copy.
        inObj.ListaPrometaDView = inObj.ListaPrometaDTable.DefaultView
        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_POREZI(ByVal inObj As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi)

        ' OSNOVNI ISPIS
        Dim Selected_First_Start_Day = inObj.Selected_Day_Start

        ' Combined book: for each day with turnover it adds a DNEVNI_PROMETI row and hands the
        ' whole day object to AddObject_ResultList. It then adds one PLACANJA data-set row per
        ' payment method in the MAIN payment table, and one main-table row per row of the
        ' tax-by-payment table.
        Dim AllDayList As New List(Of DateTime)
        While Not Selected_First_Start_Day >= inObj.Selected_Day_End
            AllDayList.Add(Selected_First_Start_Day)
            Selected_First_Start_Day = Selected_First_Start_Day.AddDays(1)
        End While

        Dim CurrentIndex As Integer
        Dim TotalDayCouunt As Integer = AllDayList.Count
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalDayCouunt
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' RESULT STRUKTIRANI OBJEKT SA REACTOM DNEVNOG PROMETA
        Dim currentDay_VrstePlacanja_Obj As cls_izvj_Fin_VRSTE_PLACANJA_POREZI
        Dim currentDay_VrstePlacanja_MAIN_Name As String
        Dim currentDay_VrstePlacanja_MAIN_ID As Integer
        Dim currentDay_VrstePlacanja_MAIN_Total As Double
        Dim TotalDayCounter As Integer = 0

        ' DETALJNI ISPIS


        For CurrentIndex = 0 To TotalDayCouunt - 1

            TotalDayCounter += 1
            ' lista dnevnog prometa po danima financijskog izvješća


            oRes.Main_NAME = AllDayList(CurrentIndex).ToString("dd.MM.yyyy")
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
            ' POUZDANO DB QUERIJE SA DODATNIM PODACIMA
            currentDay_VrstePlacanja_Obj = Me.cur_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(AllDayList(CurrentIndex), DateTime.MinValue)

            If currentDay_VrstePlacanja_Obj.tot_TOTAL = 0.0 Then
                ' NE DODAJI NIŠTA - NEMA PROMETA
            Else

                ' DODAJ NOVI DAN U LISTU
                Dim countAddedRows As Integer = (CType(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows.Count, Integer)) - 1
                ' INSERT NEW DATA IN DATASET - DNEVNI PROMET
                inObj.AddRow_PoPlacanjima_DataSet_DNEVNI_PROMETI( _
                    currentDay_VrstePlacanja_Obj.SelectedDay, _
                    currentDay_VrstePlacanja_Obj.tot_OSNOVICA, _
                    currentDay_VrstePlacanja_Obj.tot_POVRATNA_NAKNADA, _
                    currentDay_VrstePlacanja_Obj.tot_PDV, _
                    currentDay_VrstePlacanja_Obj.tot_TOTAL, _
                    currentDay_VrstePlacanja_Obj.UkupanBrojRacuna, _
                    currentDay_VrstePlacanja_Obj.PocetniRacunFull, _
                    currentDay_VrstePlacanja_Obj.ZavrsniRacunFull, _
                    TotalDayCounter)



                ' PREBACI SVE U result LISTU I IZLISTAJ POJEDINAČNO ARTIKLE
                inObj.AddObject_ResultList(currentDay_VrstePlacanja_Obj)

                ' PREBACIVANJE LISTE PLAĆANJA ZA MAIN TABLICU
                Dim countAll = currentDay_VrstePlacanja_Obj.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows.Count
                ' Payment totals come from Get_Total_By_Placanje_ID on the day object, looked up
                ' by np_id_pk, not from a column of this table.
                For iCNT2 As Integer = 0 To countAll - 1

                    currentDay_VrstePlacanja_MAIN_ID = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(currentDay_VrstePlacanja_Obj.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows(iCNT2).Item("np_id_pk")), Integer)
                    currentDay_VrstePlacanja_MAIN_Name = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(currentDay_VrstePlacanja_Obj.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows(iCNT2).Item("np_name")), String)
                    currentDay_VrstePlacanja_MAIN_Total = currentDay_VrstePlacanja_Obj.Get_Total_By_Placanje_ID(currentDay_VrstePlacanja_MAIN_ID)

                    ' INSERT NEW DATA IN DATASET - PLACANJA
                    inObj.AddRow_PoPlacanjima_DataSet_PLACANJA( _
                         currentDay_VrstePlacanja_MAIN_Name, _
                         currentDay_VrstePlacanja_MAIN_Total, _
                         TotalDayCounter)
                Next

                ' Each tax-by-payment row repeats its payment's full total from
                ' Get_Total_By_Placanje_ID, so a payment split across two tax rates shows the same
                ' payment total on both of its rows.
                For iCNT As Integer = 0 To countAddedRows

                    currentDay_VrstePlacanja_MAIN_ID = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iCNT).Item("np_id_pk")), Integer)
                    currentDay_VrstePlacanja_MAIN_Name = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iCNT).Item("np_name")), String)
                    currentDay_VrstePlacanja_MAIN_Total = currentDay_VrstePlacanja_Obj.Get_Total_By_Placanje_ID(currentDay_VrstePlacanja_MAIN_ID)

                    Dim currentPostotak_ID As Integer = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iCNT).Item("rs_gpdv_id_fk")), Integer)
                    Dim currentPorez_Postotak As Double = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iCNT).Item("gpdv_postotak")), Double)
                    Dim currentPorez_Name As String = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iCNT).Item("gpdv_name")), String)

                    Dim currentPorez_Naknada As Double = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iCNT).Item("POV_NAK")), Double)
                    Dim currentPorez_PDV As Double = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iCNT).Item("PDV")), Double)
                    Dim currentPorez_Total As Double = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(currentDay_VrstePlacanja_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iCNT).Item("TOTAL")), Double)

                    ' The base is derived rather than read: TOTAL minus POV_NAK minus PDV, rounded
                    ' to 2 places. For example, 125.00 - 0.50 - 24.90 gives 99.60.
                    Dim currentPorez_Osnovica As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(currentPorez_Total - currentPorez_Naknada - currentPorez_PDV, 2)

                    Dim IsFirstRow As Boolean
                    ' IsFirstRow marks only iCNT 0. Unlike the other two books, this book also
                    ' passes TotalDayCounter as the first argument of each main-table row.
                    If iCNT = 0 Then
                        IsFirstRow = True
                    Else
                        IsFirstRow = False
                    End If

                    ' INSERT NEW DATA IN DATATABLE
                    inObj.AddRow_PoPlacanjima_DataTable_MAIN( _
                            TotalDayCounter, _
                            currentDay_VrstePlacanja_Obj.SelectedDay, _
                            currentDay_VrstePlacanja_Obj.tot_OSNOVICA, _
                            currentDay_VrstePlacanja_Obj.tot_POVRATNA_NAKNADA, _
                            currentDay_VrstePlacanja_Obj.tot_PDV, _
                            currentDay_VrstePlacanja_Obj.tot_TOTAL, _
                            currentDay_VrstePlacanja_Obj.UkupanBrojRacuna, _
                            currentDay_VrstePlacanja_Obj.PocetniRacunFull, _
                            currentDay_VrstePlacanja_Obj.ZavrsniRacunFull, _
                            IsFirstRow, _
                            currentDay_VrstePlacanja_MAIN_Name, _
                            currentDay_VrstePlacanja_MAIN_Total, _
                            currentPostotak_ID, _
                            currentPorez_Postotak, _
                            currentPorez_Name, _
                            currentPorez_Osnovica, _
                            currentPorez_PDV, _
                            currentPorez_Total)


                Next

            End If

        Next

        oRes.Main_NAME = ""
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' Init_Result_Dset runs once, after every day has been added and before
        ' resDTable_DNEVNI_PROMETI is copied into ListaPrometaDTable.
        inObj.Init_Result_Dset()

        inObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj = Me.cur_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(inObj.Selected_Day_Start, inObj.Selected_Day_End)


        ' kopiraj tablicu sa data set - a u data table, nakon što se sve upiše u DBSET 
        inObj.ListaPrometaDTable = inObj.resDTable_DNEVNI_PROMETI.Copy
        ' This book copies resDTable_DNEVNI_PROMETI rather than a data-set table, and the view is
        ' built on that copy.
        inObj.ListaPrometaDView = inObj.ListaPrometaDTable.DefaultView
        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_SKLADISTE_RUC(ByVal inObj As cls_sklad_REPORT_Ruc)


        ' Margin report over the articles in DTable_Artikli_RESULT for Query_Obj's time range. It
        ' builds a fresh RUC table and leaves the summing to Recalculate_TOTAL.
        Dim TotalCount As Integer = inObj.DTable_Artikli_RESULT.Rows.Count
        Dim CurrentIndex As Integer
        Dim temp_ar_id As Integer
        Dim temp_ar_naziv As String
        Dim temp_ar_kat_id_fk As Integer

        ' Result_DTable is replaced with an empty RUC table on every run, so rows from an earlier
        ' run do not carry over.
        inObj.Result_DTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RUC()

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim ArticleObj As cls_sklad_REPORT_Kartica_Artikla
        Dim NewRow As DataRow

        For CurrentIndex = 0 To TotalCount - 1

            temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable_Artikli_RESULT.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            temp_ar_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_Artikli_RESULT.Rows(CurrentIndex).Item("ar_naziv")), String)
            temp_ar_kat_id_fk = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable_Artikli_RESULT.Rows(CurrentIndex).Item("ar_kat_id_fk")), Integer)

            oRes.Main_NAME = temp_ar_naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' Sales figures come from the card over Query_Obj.var_Time_Start to var_Time_End, with
            ' one query per article, made even for articles the filter below then drops.
            ArticleObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(inObj.Query_Obj.var_Time_Start, inObj.Query_Obj.var_Time_End, temp_ar_id)

            ' Only articles with ar_kat_id_fk 1 are considered, and of those only the ones with a
            ' non-zero sold quantity or a non-zero sold MPC. For example, quantity 0 with MPC 5.00
            ' still produces a row.
            If temp_ar_kat_id_fk = 1 Then
                If ArticleObj.var_period_count_Racuni_KOLICINA <> 0.0 Or ArticleObj.var_period_count_Racuni_MPC <> 0.0 Then

                    NewRow = inObj.Result_DTable.NewRow
                    NewRow.Item("ar_id_pk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.id)
                    NewRow.Item("ar_sifra") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.sifra)
                    NewRow.Item("ar_barcode") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.barcode)
                    NewRow.Item("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.naziv)
                    NewRow.Item("ar_jmj") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.jmj)
                    NewRow.Item("ar_povratna_naknada") = ArticleObj.res_Artikal_Obj.povratna_naknada
                    NewRow.Item("ar_pdv_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.pdv_id)
                    NewRow.Item("gpdv_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.pdv_naziv)
                    NewRow.Item("gpdv_postotak") = ArticleObj.res_Artikal_Obj.pdv_postotak

                    NewRow.Item("ar_grupa_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.grupa_id)
                    NewRow.Item("ga_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.grupa_naziv)

                    NewRow.Item("ar_kat_id_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.Kategorija_ID)
                    NewRow.Item("syak_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.Kategorija_Name)

                    NewRow.Item("ar_cijena_vpc") = ArticleObj.res_Artikal_Obj.cijena_vpc
                    NewRow.Item("ar_cijena_mpc_1") = ArticleObj.res_Artikal_Obj.cijena_mpc_1
                    NewRow.Item("ar_cijena_mpc_2") = ArticleObj.res_Artikal_Obj.cijena_mpc_2
                    NewRow.Item("ar_cijena_mpc_3") = ArticleObj.res_Artikal_Obj.cijena_mpc_3

                    NewRow.Item("rest_prod_cijena_vpc") = ArticleObj.res_Artikal_VPC
                    NewRow.Item("rest_prod_cijena_mpc") = ArticleObj.res_Artikal_MPC
                    NewRow.Item("rest_pros_nabavna_vpc") = ArticleObj.var_Prosjecna_Nabavna_VPC

                    NewRow.Item("rest_prodana_kolicina") = ArticleObj.var_period_count_Racuni_KOLICINA

                    ' Purchase cost of sales is the average purchase VPC times the sold quantity;
                    ' for example, 8.00 * 3 gives 24.00.
                    NewRow.Item("rest_ukupno_nabava_vpc") = ArticleObj.var_Prosjecna_Nabavna_VPC * ArticleObj.var_period_count_Racuni_KOLICINA

                    NewRow.Item("rest_ukupno_pov_nak") = ArticleObj.var_period_count_Racuni_POV_NAK

                    NewRow.Item("rest_ukupno_prodaja_pdv") = ArticleObj.var_period_count_Racuni_PDV
                    NewRow.Item("rest_ukupno_prodaja_vpc") = ArticleObj.var_period_count_Racuni_VPC
                    NewRow.Item("rest_ukupno_prodaja_mpc") = ArticleObj.var_period_count_Racuni_MPC
                    ' Margin amount is the sold VPC minus that cost. For example, 3 units sold for
                    ' a VPC total of 30.00 at an average cost of 8.00 give 30.00 - 24.00 = 6.00.
                    NewRow.Item("rest_ukupno_ruc") = ArticleObj.var_period_count_Racuni_VPC - (ArticleObj.var_Prosjecna_Nabavna_VPC * ArticleObj.var_period_count_Racuni_KOLICINA)

                    ' Margin percent compares the article's current VPC against the average cost,
                    ' not the sold amounts: VPC 10.00 and cost 8.00 give (10-8)/8*100 = 25. A zero
                    ' cost stores 0 instead of dividing by zero.
                    If ArticleObj.var_Prosjecna_Nabavna_VPC <> 0.0 Then
                        NewRow.Item("rest_ukupno_ruc_percent") = (ArticleObj.res_Artikal_VPC - ArticleObj.var_Prosjecna_Nabavna_VPC) / ArticleObj.var_Prosjecna_Nabavna_VPC * 100
                    Else
                        NewRow.Item("rest_ukupno_ruc_percent") = 0
                    End If

                    NewRow.Item("rest_ukupno_popust_mpc") = ArticleObj.var_period_count_Racuni_MPC_POPUST

                    inObj.Result_DTable.Rows.Add(NewRow)

                End If
            End If

        Next

        inObj.Result_DView = inObj.Result_DTable.DefaultView
        ' Totals are recalculated from the filled table after the view has been set.
        inObj.Recalculate_TOTAL()

        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_SKLADISTE_RUC_CALVATEC(ByVal inObj As cls_sklad_REPORT_Ruc)


        ' Same as the plain RUC report, except for the row filter.
        Dim TotalCount As Integer = inObj.DTable_Artikli_RESULT.Rows.Count
        Dim CurrentIndex As Integer
        Dim temp_ar_id As Integer
        Dim temp_ar_naziv As String
        Dim temp_ar_kat_id_fk As Integer

        ' Result_DTable is replaced with a fresh empty RUC table on every run, as in the plain
        ' report.
        inObj.Result_DTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RUC()

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim ArticleObj As cls_sklad_REPORT_Kartica_Artikla
        Dim NewRow As DataRow

        For CurrentIndex = 0 To TotalCount - 1

            temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable_Artikli_RESULT.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            temp_ar_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_Artikli_RESULT.Rows(CurrentIndex).Item("ar_naziv")), String)
            temp_ar_kat_id_fk = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable_Artikli_RESULT.Rows(CurrentIndex).Item("ar_kat_id_fk")), Integer)

            oRes.Main_NAME = temp_ar_naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ArticleObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(inObj.Query_Obj.var_Time_Start, inObj.Query_Obj.var_Time_End, temp_ar_id)

            If temp_ar_kat_id_fk = 1 Then
                ' Here both the sold quantity and the sold MPC must be non-zero, whereas the plain
                ' report needs only one of them. Quantity 2 with MPC 0 is listed there but not
                ' here. And evaluates both sides, which makes no difference for these two
                ' comparisons.
                If (ArticleObj.var_period_count_Racuni_KOLICINA <> 0.0) And (Not ArticleObj.var_period_count_Racuni_MPC = 0.0) Then

                    NewRow = inObj.Result_DTable.NewRow
                    NewRow.Item("ar_id_pk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.id)
                    NewRow.Item("ar_sifra") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.sifra)
                    NewRow.Item("ar_barcode") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.barcode)
                    NewRow.Item("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.naziv)
                    NewRow.Item("ar_jmj") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.jmj)
                    NewRow.Item("ar_povratna_naknada") = ArticleObj.res_Artikal_Obj.povratna_naknada
                    NewRow.Item("ar_pdv_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.pdv_id)
                    NewRow.Item("gpdv_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.pdv_naziv)
                    NewRow.Item("gpdv_postotak") = ArticleObj.res_Artikal_Obj.pdv_postotak

                    NewRow.Item("ar_grupa_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.grupa_id)
                    NewRow.Item("ga_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.grupa_naziv)

                    NewRow.Item("ar_kat_id_fk") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ArticleObj.res_Artikal_Obj.Kategorija_ID)
                    NewRow.Item("syak_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(ArticleObj.res_Artikal_Obj.Kategorija_Name)

                    NewRow.Item("ar_cijena_vpc") = ArticleObj.res_Artikal_Obj.cijena_vpc
                    NewRow.Item("ar_cijena_mpc_1") = ArticleObj.res_Artikal_Obj.cijena_mpc_1
                    NewRow.Item("ar_cijena_mpc_2") = ArticleObj.res_Artikal_Obj.cijena_mpc_2
                    NewRow.Item("ar_cijena_mpc_3") = ArticleObj.res_Artikal_Obj.cijena_mpc_3

                    NewRow.Item("rest_prod_cijena_vpc") = ArticleObj.res_Artikal_VPC
                    NewRow.Item("rest_prod_cijena_mpc") = ArticleObj.res_Artikal_MPC
                    NewRow.Item("rest_pros_nabavna_vpc") = ArticleObj.var_Prosjecna_Nabavna_VPC

                    NewRow.Item("rest_prodana_kolicina") = ArticleObj.var_period_count_Racuni_KOLICINA

                    NewRow.Item("rest_ukupno_nabava_vpc") = ArticleObj.var_Prosjecna_Nabavna_VPC * ArticleObj.var_period_count_Racuni_KOLICINA

                    NewRow.Item("rest_ukupno_pov_nak") = ArticleObj.var_period_count_Racuni_POV_NAK

                    NewRow.Item("rest_ukupno_prodaja_pdv") = ArticleObj.var_period_count_Racuni_PDV
                    NewRow.Item("rest_ukupno_prodaja_vpc") = ArticleObj.var_period_count_Racuni_VPC
                    NewRow.Item("rest_ukupno_prodaja_mpc") = ArticleObj.var_period_count_Racuni_MPC
                    NewRow.Item("rest_ukupno_ruc") = ArticleObj.var_period_count_Racuni_VPC - (ArticleObj.var_Prosjecna_Nabavna_VPC * ArticleObj.var_period_count_Racuni_KOLICINA)

                    If ArticleObj.var_Prosjecna_Nabavna_VPC <> 0.0 Then
                        NewRow.Item("rest_ukupno_ruc_percent") = (ArticleObj.res_Artikal_VPC - ArticleObj.var_Prosjecna_Nabavna_VPC) / ArticleObj.var_Prosjecna_Nabavna_VPC * 100
                    Else
                        NewRow.Item("rest_ukupno_ruc_percent") = 0
                    End If

                    NewRow.Item("rest_ukupno_popust_mpc") = ArticleObj.var_period_count_Racuni_MPC_POPUST

                    inObj.Result_DTable.Rows.Add(NewRow)

                End If
            End If

        Next

        inObj.Result_DView = inObj.Result_DTable.DefaultView
        inObj.Recalculate_TOTAL()

        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_INVENTURA_SELECT_ARTIKLI_ZA_GRUPNI_UNOS(ByVal inObj As cls_sklad_INVENTURA_LISTA_ARTIKALA_Param)

        ' OVO SE KORISTI KAD DODAJEMO ARTIKLE NAKNADNO, NAKON INICIJALIZACIJE INVENTURE, JER SU TEK ONDA UNESENI NEKI NOVI ARTIKLI
        ' PRETHODNO SMO IH PONUDILI ZA DODAVANJE U NEKOJ DRUGOJ FORMI

        Dim TotalArtikliCount As Integer = inObj.Var_ARTIKLI_List_Full.Lista_DTable.Rows.Count
        ' Produces the list of articles from Var_ARTIKLI_List_Full that are not yet in the
        ' inventory item, returned as a new cls_osn_ARTIKAL_List.
        Dim CurrentIndex As Integer
        ' The counter max is the size of the full list, since every article is checked, including
        ' those that are then excluded.
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalArtikliCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))


        Dim ArtikliZaUnos As New cls_osn_ARTIKAL_List
        ' Clone copies the column schema without any rows, so ImportRow below can add rows whose
        ' columns match the full list exactly.
        ArtikliZaUnos.Lista_DTable = inObj.Var_ARTIKLI_List_Full.Lista_DTable.Clone


        Dim CurrentArtikl_ID As Integer
        Dim CurrentArtikl_Name As String
        Dim IsArtikalAddedForInput As Boolean

        For CurrentIndex = 0 To TotalArtikliCount - 1

            CurrentArtikl_ID = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.Var_ARTIKLI_List_Full.Lista_DTable.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            CurrentArtikl_Name = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.Var_ARTIKLI_List_Full.Lista_DTable.Rows(CurrentIndex).Item("ar_naziv")), String)

            oRes.Main_NAME = CurrentArtikl_Name
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' Articles that ArtikalExistsIn_List reports as already present in the inventory are
            ' left out; ImportRow copies the remaining rows' values into the clone.
            IsArtikalAddedForInput = inObj.Var_sklad_INVENTURA_Item.ArtikalExistsIn_List(CurrentArtikl_ID)
            If IsArtikalAddedForInput = False Then
                ' dodaj artikl na listu samo ako ga nema uključenog u inventuru
                ArtikliZaUnos.Lista_DTable.ImportRow(inObj.Var_ARTIKLI_List_Full.Lista_DTable.Rows(CurrentIndex))
            End If
        Next

        ' The IsSelected string column is added after the rows have been imported, so every
        ' imported row starts with it empty. The view is sorted by ar_naziv whatever the input
        ' order.
        ArtikliZaUnos.Lista_DTable.Columns.Add("IsSelected", System.Type.GetType("System.String"))
        ArtikliZaUnos.Lista_DView = ArtikliZaUnos.Lista_DTable.DefaultView
        ArtikliZaUnos.Lista_DView.Sort = "ar_naziv"
        ' OVO JE NAKON RADA SAMO TA LISTA KOJA SE NUDI ZA DODAVANJE NOVIH ARTIKALA
        Me.v_ResultObj = ArtikliZaUnos

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_INVENTURA_UNOS_ARTIKALA_GRUPNO(ByVal inObj As cls_sklad_INVENTURA_LISTA_ARTIKALA_Param)

        ' INVENTURA DOKUMENT TOTALI SE NEĆE REKALKULIRATI, NEGO SU UKLJUČENI U CJELOPUPNI grupni UNOS KadaArtikla

        ' OVO SE KORISTI KAD DODAJEMO ARTIKLE NAKNADNO, NAKON INICIJALIZACIJE INVENTURE, JER SU TEK ONDA UNESENI NEKI NOVI ARTIKLI


        Dim TotalArtikliCount As Integer = inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows.Count
        ' Adds one new inventory line to Var_sklad_INVENTURA_Item.Result_DView for each row of
        ' Var_ARTIKLI_DataTable_Za_Unos, setting the Blagajna quantity equal to the stock quantity
        ' so every line starts with a difference of 0. The inventory item itself is returned.
        Dim CurrentIndex As Integer
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalArtikliCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))


        ' U KOMPLETNOJ LISTI KOJA JE DOŠLA OD FORME
        ' RADI DOCUMENT REPORT OBJECT ARRAY AUTOMATSKI
        ' NE TREBA RUČNO REISERATI REPORT OBJECT, JER IMA OVO DOLE

        Dim oArtikalSel As cls_osn_ARTIKAL_Item
        Dim CurrentArtikl_ID As Integer
        Dim NewRowView As DataRowView
        Dim RandomizedId As Integer

        ' OVO AKO POSTOJI U LISTI SELECTED ILI NOT SELECTED 
        ' BEZ OBZIRA JE LI GA TREBA UNIJETI ILI NE

        ' NAPUNI LISTU ARTIKLI KOJI SE POJAVLUJU ORGANIZIRANO PRVI SELECTED, PA OSTALI 
        For CurrentIndex = 0 To TotalArtikliCount - 1

            ' A fresh item is built per row and passed to the cls_sklad_INVENTURA_Stavka
            ' constructor; the row view is later filled from sklad_INVENTURA_Stavka.ArticleObj.
            oArtikalSel = New cls_osn_ARTIKAL_Item
            oArtikalSel.id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            oArtikalSel.sifra = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_sifra")), String)
            oArtikalSel.naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_naziv")), String)
            oArtikalSel.jmj = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_jmj")), String)
            oArtikalSel.pdv_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_pdv_fk")), Integer)
            oArtikalSel.pdv_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("gpdv_name")), String)
            oArtikalSel.pdv_postotak = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("gpdv_postotak")), Double)
            oArtikalSel.grupa_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_grupa_fk")), Integer)
            oArtikalSel.grupa_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ga_name")), String)

            oArtikalSel.cijena_vpc = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_cijena_vpc")), Double)
            oArtikalSel.cijena_mpc_1 = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_cijena_mpc_1")), Double)
            oArtikalSel.povratna_naknada = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.Var_ARTIKLI_DataTable_Za_Unos.Rows(CurrentIndex).Item("ar_povratna_naknada")), Double)

            oRes.Main_NAME = oArtikalSel.naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' SADA IDE RAČUN, POTREBNO JE NAĆI KARTICU ARTIKLA MOGUĆE SA STAVKAMA U 
            ' TUMAČI CIJELO STANJE, A NE SAMO STAVKE PO INTERVALIMA, JER NE ZNAMO FULL OD KADAD KOLIČINE
            Dim DateFrom As DateTime = New DateTime(mod_CONFIGURATION.var_Config_DBASE.CurrentBussinessYear, 1, 1, 0, 0, 0)
            ' The stock window runs from midnight on the first day of the configured business year
            ' up to the inventory's Nadnevak, so movements before that year are not counted.
            Dim DateTo As DateTime = inObj.Var_sklad_INVENTURA_Item.Nadnevak

            ' Stock quantity and average purchase VPC come from DBase_Skladiste_Get_ARTIKAL_INFO.
            ' Prices, PDV and fee come from the input row.
            Dim ArticalKartica As cls_sklad_REPORT_Artikal_Info = Me.cur_DatabaseObject.DBase_Skladiste_Get_ARTIKAL_INFO(DateFrom, DateTo, oArtikalSel.id)
            Dim sklad_INVENTURA_Stavka As New cls_sklad_INVENTURA_Stavka(oArtikalSel)
            ' KRENI NA RAD
            ' KOLIČINE 
            sklad_INVENTURA_Stavka.Kol_Kolicina_Skladiste = ArticalKartica.res_Stanje_Skladista_KOLICINA
            ' The Blagajna quantity is set to the same stock figure as the Skladiste quantity, and
            ' the difference to 0, so the line starts balanced.
            sklad_INVENTURA_Stavka.Kol_Kolicina_Blagajna = ArticalKartica.res_Stanje_Skladista_KOLICINA
            sklad_INVENTURA_Stavka.Kol_Kolicina_Razlika = 0.0
            ' ostali podaci
            sklad_INVENTURA_Stavka.pov_nak = oArtikalSel.povratna_naknada
            sklad_INVENTURA_Stavka.TOT_pov_nak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(sklad_INVENTURA_Stavka.pov_nak * sklad_INVENTURA_Stavka.Kol_Kolicina_Razlika, 2)
            sklad_INVENTURA_Stavka.Pros_nab_vpc = ArticalKartica.res_Prosjecna_Nabavna_VPC
            sklad_INVENTURA_Stavka.VPC = oArtikalSel.cijena_vpc
            sklad_INVENTURA_Stavka.PDV_ID = oArtikalSel.pdv_id
            sklad_INVENTURA_Stavka.PDV_name = oArtikalSel.pdv_naziv
            sklad_INVENTURA_Stavka.PDV_postotak = oArtikalSel.pdv_postotak
            sklad_INVENTURA_Stavka.MPC = oArtikalSel.cijena_mpc_1

            ' totali 
            sklad_INVENTURA_Stavka.TOT_pov_nak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(sklad_INVENTURA_Stavka.pov_nak * sklad_INVENTURA_Stavka.Kol_Kolicina_Razlika, 2)
            ' Every TOT_ value is multiplied by Kol_Kolicina_Razlika, which is 0 at this point, so
            ' all the TOT_ values start at 0. TOT_pov_nak is computed twice with the same result.
            sklad_INVENTURA_Stavka.TOT_nab_vpc = sklad_INVENTURA_Stavka.Pros_nab_vpc * sklad_INVENTURA_Stavka.Kol_Kolicina_Razlika
            sklad_INVENTURA_Stavka.TOT_vpc = sklad_INVENTURA_Stavka.VPC * sklad_INVENTURA_Stavka.Kol_Kolicina_Razlika
            sklad_INVENTURA_Stavka.TOT_mpc = sklad_INVENTURA_Stavka.MPC * sklad_INVENTURA_Stavka.Kol_Kolicina_Razlika
            sklad_INVENTURA_Stavka.TOT_pdv = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(sklad_INVENTURA_Stavka.TOT_mpc - sklad_INVENTURA_Stavka.TOT_vpc, 2)

            ' totali SKLADIŠTA
            sklad_INVENTURA_Stavka.ZAT_pov_nak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(sklad_INVENTURA_Stavka.pov_nak * sklad_INVENTURA_Stavka.Kol_Kolicina_Skladiste, 2)
            ' The ZAT_ values use the stock quantity instead. Example: stock 12 with VPC 2.50 and
            ' MPC 3.00 gives ZAT_vpc 30.00, ZAT_mpc 36.00 and ZAT_pdv 6.00 after rounding.
            ' ZAT_pov_nak is the fee times stock, rounded to 2 places.
            sklad_INVENTURA_Stavka.ZAT_nab_vpc = sklad_INVENTURA_Stavka.Pros_nab_vpc * sklad_INVENTURA_Stavka.Kol_Kolicina_Skladiste
            sklad_INVENTURA_Stavka.ZAT_vpc = sklad_INVENTURA_Stavka.VPC * sklad_INVENTURA_Stavka.Kol_Kolicina_Skladiste
            sklad_INVENTURA_Stavka.ZAT_mpc = sklad_INVENTURA_Stavka.MPC * sklad_INVENTURA_Stavka.Kol_Kolicina_Skladiste
            sklad_INVENTURA_Stavka.ZAT_pdv = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(sklad_INVENTURA_Stavka.ZAT_mpc - sklad_INVENTURA_Stavka.ZAT_vpc, 2)

            ' ubaci u redak u listu
            NewRowView = inObj.Var_sklad_INVENTURA_Item.Result_DView.AddNew
            ' AddNew on the view above started a pending row in the underlying table. Its key is a
            ' random number from 0 to 999999, and its is_iz_id_fk is -1.
            RandomizedId = mod_PUBLIC_VARIABLES.RandomClass.Next(0, 1000000)
            NewRowView.Item("is_id_pk") = RandomizedId
            NewRowView.Item("is_iz_id_fk") = -1
            NewRowView.Item("is_ar_id_fk") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(sklad_INVENTURA_Stavka.ArticleObj.id)
            NewRowView.Item("ar_sifra") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(sklad_INVENTURA_Stavka.ArticleObj.sifra)
            NewRowView.Item("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(sklad_INVENTURA_Stavka.ArticleObj.naziv)
            NewRowView.Item("ar_jmj") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(sklad_INVENTURA_Stavka.ArticleObj.jmj)


            NewRowView.Item("ar_grupa_fk") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(sklad_INVENTURA_Stavka.ArticleObj.grupa_id)
            NewRowView.Item("ga_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(sklad_INVENTURA_Stavka.ArticleObj.grupa_naziv)

            ' BLAGAJNA
            NewRowView.Item("is_kol_blagajna") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.Kol_Kolicina_Blagajna)
            ' ZATECENA SKLADISTE
            NewRowView.Item("is_kol_zatecena") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.Kol_Kolicina_Skladiste)
            ' VISAK / MANJAK
            NewRowView.Item("is_kol_razlika") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.Kol_Kolicina_Razlika)
            ' PROSJECNA NABAVNA VPC 
            NewRowView.Item("is_pros_nab_vpc") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.Pros_nab_vpc)
            ' VPC
            NewRowView.Item("is_vpc") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.VPC)
            NewRowView.Item("is_pdv_id_fk") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(sklad_INVENTURA_Stavka.PDV_ID)
            NewRowView.Item("gpdv_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(sklad_INVENTURA_Stavka.PDV_name)
            NewRowView.Item("gpdv_postotak") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.PDV_postotak)
            ' MPC
            NewRowView.Item("is_mpc") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.MPC)
            ' POVRATNA NAKNADA
            NewRowView.Item("is_pov_naknada") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.pov_nak)

            NewRowView.Item("is_tot_pov_naknada") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.TOT_pov_nak)
            NewRowView.Item("is_tot_pros_nab_vpc") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.TOT_nab_vpc)
            NewRowView.Item("is_tot_osnovica") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.TOT_vpc)
            NewRowView.Item("is_tot_pdv") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.TOT_pdv)
            NewRowView.Item("is_tot_ukupno") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.TOT_mpc)

            ' SKLADISTE ZATECENO DEFINIRA BROJKE
            NewRowView.Item("is_zat_pov_naknada") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.ZAT_pov_nak)
            NewRowView.Item("is_zat_tot_pros_nab_vpc") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.ZAT_nab_vpc)
            NewRowView.Item("is_zat_osnovica") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.ZAT_vpc)
            NewRowView.Item("is_zat_pdv") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.ZAT_pdv)
            NewRowView.Item("is_zat_ukupno") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(sklad_INVENTURA_Stavka.ZAT_mpc)

            ' EndEdit commits the pending row into the table behind Result_DView; without it, the
            ' row stays in edit state on the view.
            NewRowView.EndEdit()

        Next

        ' OVA LISTA NAKON RADA POSTAJE GLAVNA LIST
        Me.v_ResultObj = inObj.Var_sklad_INVENTURA_Item


    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_ZPC_AUTO(ByVal inObj As cls_sklad_SERVIS_Auto_ZPC)

        ' NAPRAVI ZPC ZA SVE ARTIKLE NA SKLADISTU
        ' JER SU NOVI PODACI NABAVNE CIJENE DOŠLI 

        Dim ListCount As Integer = inObj.Result_DTable_AUTO_ZPC.Rows.Count
        ' Creates and posts one ZPC document per row of Result_DTable_AUTO_ZPC, each holding a
        ' single article line, and logs one activity entry per document. inObj is returned
        ' unchanged.
        Dim CurrentIndex As Integer

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = ListCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim NewZPC As cls_sklad_ZPC_Item
        Dim NewZPC_NewRow As DataRow


        For CurrentIndex = 0 To ListCount - 1
            ' ZA SVAKI ARTIKL NA SKLADIŠTU NAPRAVI NOVI ZPC SA USPOREDBAOM STAROG IZNOSA I NOVOG IZNOSA
            NewZPC = Me.cur_DatabaseObject.DBase_Skladiste_Get_ZPC_INIT

            ' Broj and Dokument_ID start at -1, and the date comes from the row's pcz_nadnevak.
            ' The number shown in progress and in the log is the one on the object returned by the
            ' insert.
            NewZPC.Broj = -1
            NewZPC.NadnevakVrijeme = CType(inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcz_nadnevak"), DateTime)
            NewZPC.Dokument_ID = -1
            NewZPC.Opis = mod_LANGUAGE.str_AUTOMATSKI_ZPC

            NewZPC_NewRow = NewZPC.Result_DTable.NewRow
            ' All fifteen line values are copied column for column from the AUTO_ZPC row, so
            ' NewZPC.Result_DTable must contain these columns.
            NewZPC_NewRow.Item("pcs_ar_id_fk") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_id_fk")
            NewZPC_NewRow.Item("pcs_ar_old_price_vpc") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_old_price_vpc")
            NewZPC_NewRow.Item("pcs_ar_old_pdv_id") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_old_pdv_id")
            NewZPC_NewRow.Item("gpdv_old_name") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("gpdv_old_name")
            NewZPC_NewRow.Item("gpdv_old_postotak") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("gpdv_old_postotak")
            NewZPC_NewRow.Item("pcs_ar_old_price_mpc") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_old_price_mpc")

            NewZPC_NewRow.Item("pcs_ar_new_price_vpc") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_new_price_vpc")
            NewZPC_NewRow.Item("pcs_ar_new_pdv_id") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_new_pdv_id")
            NewZPC_NewRow.Item("gpdv_new_name") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("gpdv_new_name")
            NewZPC_NewRow.Item("gpdv_new_postotak") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("gpdv_new_postotak")
            NewZPC_NewRow.Item("pcs_ar_new_price_mpc") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_new_price_mpc")

            NewZPC_NewRow.Item("pcs_ar_kolicina_skladiste") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_kolicina_skladiste")
            NewZPC_NewRow.Item("pcs_ar_zaduzenje_vpc") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_zaduzenje_vpc")
            NewZPC_NewRow.Item("pcs_ar_zaduzenje_pdv") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_zaduzenje_pdv")
            NewZPC_NewRow.Item("pcs_ar_zaduzenje_mpc") = inObj.Result_DTable_AUTO_ZPC.Rows.Item(CurrentIndex).Item("pcs_ar_zaduzenje_mpc")


            NewZPC.Result_DTable.Rows.Add(NewZPC_NewRow)
            NewZPC.Result_DView = NewZPC.Result_DTable.DefaultView

            ' Recalculate_ALL runs after the single line is added and before Proknjizeno is set
            ' and the document is inserted.
            NewZPC.Recalculate_ALL()

            ' proknjiži zpc
            NewZPC.Proknjizeno = True
            ' The insert's return value replaces NewZPC, so Broj and Count_Zaduzenje_UKUPNO below
            ' are read from what the database object returned. An exception here stops the
            ' remaining rows through DoWork's catch.
            NewZPC = Me.cur_DatabaseObject.DBase_Skladiste_Insert_ZPC(NewZPC)

            ' Progress is reported after the insert and shows the new document number instead of
            ' an article name.
            oRes.Main_NAME = CType(NewZPC.Broj, String)
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' The charge is formatted with "####,##0.00": 1234.5 becomes 1,234.50 under a culture
            ' that uses comma grouping and point decimals.
            mod_LOG_POVIJEST_AKTIVNOSTI.mod_activity_INSERT_ACTIVITY("Kreiranje AUTO ZPC Dokumenta", "Broj ZPC: " & CType(NewZPC.Broj, String) & ", Zaduženje MPC:  " & NewZPC.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"))

        Next

        Me.v_ResultObj = inObj

    End Sub
    '-----------------------------------------------------------------------------
    Public Sub bw_main_DoWork_ANALIZA_SKLADISTA()

        ' Consistency check that fills a cls_sklad_SERVIS_Analiza_Skladista list in five passes:
        ' articles, primke, izdatnice, inventure and ZPC documents. Each pass resets the progress
        ' counter to the size of its own list. It reads no parameter.
        Dim argObj As New cls_sklad_SERVIS_Analiza_Skladista


        ' ARTIKLI
        Dim ListSet As New cls_osn_ARTIKAL_List
        ' The article list is loaded through an empty cls_osn_ARTIKAL_List, and the object the
        ' call returns replaces it.
        ListSet = Me.cur_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ListSet)

        Dim TotalCount As Integer
        Dim CurrentIndex As Integer
        Dim temp_ar_id As Integer
        Dim temp_ar_sifra As String
        Dim temp_ar_naziv As String
        Dim temp_ar_kat_id_fk As Integer
        Dim temp_ar_is_active As Boolean

        ' This one wide window is used for every card and document list query in the check.
        Dim DateFrom As DateTime = New DateTime(2000, 1, 1)
        Dim DateTo As DateTime = New DateTime(2100, 1, 1)

        TotalCount = ListSet.Lista_DTable.Rows.Count
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim temp_ArtikalObj As cls_sklad_REPORT_Kartica_Artikla
        Dim newRow As DataRow
        Dim temp_DOK_FULL_COUNT As Integer
        Dim temp_DOK_DESCRIPTIONS_COUNT As String

        For CurrentIndex = 0 To TotalCount - 1

            temp_ar_id = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ListSet.Lista_DTable.Rows(CurrentIndex).Item("ar_id_pk")), Integer)
            temp_ar_sifra = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ListSet.Lista_DTable.Rows(CurrentIndex).Item("ar_sifra")), String)
            temp_ar_naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ListSet.Lista_DTable.Rows(CurrentIndex).Item("ar_naziv")), String)
            temp_ar_kat_id_fk = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ListSet.Lista_DTable.Rows(CurrentIndex).Item("ar_kat_id_fk")), Integer)
            temp_ar_is_active = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(ListSet.Lista_DTable.Rows(CurrentIndex).Item("ar_is_active")), Boolean)

            oRes.Main_NAME = "ARTIKAL: " & temp_ar_naziv
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' Inactive articles get a card query and are listed only if they appear in at least
            ' one warehouse document. The Note combines the document count with the text returned
            ' for documents with descriptions.
            If temp_ar_is_active = False Then
                'uzmi ATRIKL
                temp_ArtikalObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(DateFrom, DateTo, temp_ar_id)


                temp_DOK_FULL_COUNT = temp_ArtikalObj.Get_Skladisni_Dokumenti_COUNT()
                temp_DOK_DESCRIPTIONS_COUNT = temp_ArtikalObj.Get_Skladisni_Dokumenti_COUNT_With_DESCRIPTION()
                If temp_DOK_FULL_COUNT = 0 Then

                Else
                    newRow = argObj.ResultList_Dtable.NewRow

                    newRow.Item("ID") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(temp_ar_id)
                    newRow.Item("Objekt") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("ARTIKAL")
                    newRow.Item("Name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("(" & temp_ar_sifra & ") " & temp_ar_naziv)
                    newRow.Item("Description") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("NEAKTIVAN ARTIKAL U SKLAD. DOK.")
                    newRow.Item("Note") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("Br.sklad.dok.: " & temp_DOK_FULL_COUNT.ToString & ".   " & temp_DOK_DESCRIPTIONS_COUNT & ".")
                    argObj.ResultList_Dtable.Rows.Add(newRow)
                End If

            End If

            ' The category check is independent of the activity check, so an inactive article with
            ' ar_kat_id_fk 2 and documents is listed twice, with different descriptions.
            If temp_ar_kat_id_fk = 2 Then
                'uzmi ATRIKL
                temp_ArtikalObj = Me.cur_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(DateFrom, DateTo, temp_ar_id)

                temp_DOK_FULL_COUNT = temp_ArtikalObj.Get_Skladisni_Dokumenti_COUNT()
                temp_DOK_DESCRIPTIONS_COUNT = temp_ArtikalObj.Get_Skladisni_Dokumenti_COUNT_With_DESCRIPTION()
                If temp_DOK_FULL_COUNT = 0 Then

                Else
                    newRow = argObj.ResultList_Dtable.NewRow

                    newRow.Item("ID") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(temp_ar_id)
                    newRow.Item("Objekt") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("ARTIKAL")
                    newRow.Item("Name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("(" & temp_ar_sifra & ") " & temp_ar_naziv)
                    newRow.Item("Description") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("ARTIKAL USLUGA U SKLAD. DOK.")
                    newRow.Item("Note") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("Br.sklad.dok.: " & temp_DOK_FULL_COUNT.ToString & ".   " & temp_DOK_DESCRIPTIONS_COUNT & ".")
                    argObj.ResultList_Dtable.Rows.Add(newRow)
                End If
            End If
        Next

        ' PRIMKE
        Dim ListSet_PRIMKE As cls_sklad_PRIMKA_Query
        Dim ListSet_PRIMKE_List As cls_sklad_PRIMKA_List
        ListSet_PRIMKE = New cls_sklad_PRIMKA_Query()
        ListSet_PRIMKE.DateStart = DateFrom
        ListSet_PRIMKE.DateEnd = DateTo
        ListSet_PRIMKE.Is_All = True
        ListSet_PRIMKE.Dobavljac_ID = -1
        ListSet_PRIMKE.Dobavljac_Name = ""
        ListSet_PRIMKE.Broj = ""

        ' One list query fetches every primka in the window, filtered by the values set on
        ' ListSet_PRIMKE above.
        ListSet_PRIMKE_List = Me.cur_DatabaseObject.DBase_Skladiste_Get_PRIMKE_LIST(ListSet_PRIMKE)
        TotalCount = ListSet_PRIMKE_List.PrimkeDTable.Rows.Count

        ' The counter restarts at 0 with the new list size, so the bar begins again for each pass.
        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' sada napuni datagrid
        Dim Primka_ID As Integer
        Dim Primka_Broj As Integer
        Dim Primka_Broj_Full As String
        Dim Dobavljac_Naziv As String
        Dim Datum_Primka As DateTime

        For CurrentIndex = 0 To TotalCount - 1

            Primka_ID = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ListSet_PRIMKE_List.PrimkeDTable.Rows(CurrentIndex).Item("pr_id_pk")), Integer)
            Primka_Broj = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ListSet_PRIMKE_List.PrimkeDTable.Rows(CurrentIndex).Item("pr_sys_broj")), Integer)
            Primka_Broj_Full = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ListSet_PRIMKE_List.PrimkeDTable.Rows(CurrentIndex).Item("pr_broj")), String)
            Dobavljac_Naziv = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ListSet_PRIMKE_List.PrimkeDTable.Rows(CurrentIndex).Item("do_name")), String)
            Datum_Primka = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ListSet_PRIMKE_List.PrimkeDTable.Rows(CurrentIndex).Item("pr_datum_knjizenja")), Date)

            ' A primka is listed when the year of pr_datum_knjizenja differs from
            ' DB_settings.CurrentBussinessYear in either direction; a primka from the same year
            ' adds nothing.
            oRes.Main_NAME = "PRIMKA: " & Primka_Broj_Full
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' AKO JE STAVKA NEKE PRIMKE OD RANIJE GODINE, A NEKE OVE GODINE
            ' AKO JE PRIMKA RANIJE, A STAVKA KASNIJE GODINE - OVDJE SE ULAZI

            If cur_DatabaseObject.DB_settings.CurrentBussinessYear = Datum_Primka.Year Then
                ' DONE - PRIMKA IS OK, NEMA ŠTA RADITI
            Else
                ' ADD TO LIST

                newRow = argObj.ResultList_Dtable.NewRow

                newRow.Item("ID") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Primka_ID)
                newRow.Item("Objekt") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("PRIMKA")
                newRow.Item("Name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("Primka: " & Primka_Broj_Full)
                newRow.Item("Description") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("PRIMKA NIJE U POSL. GODINI")
                newRow.Item("Note") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(Dobavljac_Naziv & "    Nadnevak: " & Datum_Primka.ToString("dd.MM.yyyy") & ".")
                argObj.ResultList_Dtable.Rows.Add(newRow)
            End If

        Next

        ' IZDATNICA
        Dim ListSet_IZDATNICA As cls_sklad_IZDATNICA_List
        ' Izdatnice are fetched for the same window, with True as the third argument, as for the
        ' inventure and ZPC lists below.
        ListSet_IZDATNICA = Me.cur_DatabaseObject.DBase_Skladiste_Get_IZDATNICE_LIST(DateFrom, DateTo, True)
        TotalCount = ListSet_IZDATNICA.Result_DTable.Rows.Count

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        ' sada napuni datagrid
        Dim Izdatnica_ID As Integer
        Dim Izdatnica_Broj As String
        Dim Datum_Izdatnica As DateTime

        For CurrentIndex = 0 To TotalCount - 1

            Izdatnica_ID = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ListSet_IZDATNICA.Result_DTable.Rows(CurrentIndex).Item("iz_id_pk")), Integer)
            Izdatnica_Broj = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ListSet_IZDATNICA.Result_DTable.Rows(CurrentIndex).Item("iz_broj")), String)
            Datum_Izdatnica = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ListSet_IZDATNICA.Result_DTable.Rows(CurrentIndex).Item("iz_datum")), Date)

            ' Same year test as for primke, applied to iz_datum.
            oRes.Main_NAME = "IZDATNICA: " & Izdatnica_Broj
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' AKO JE STAVKA NEKE IZDATNICE OD RANIJE GODINE, A NEKE OVE GODINE
            ' AKO JE IZDATNICA RANIJE, A STAVKA KASNIJE GODINE - OVDJE SE ULAZI

            If cur_DatabaseObject.DB_settings.CurrentBussinessYear = Datum_Izdatnica.Year Then
                ' DONE - IZDATNICA IS OK, NEMA ŠTA RADITI
            Else
                ' ADD TO LIST

                newRow = argObj.ResultList_Dtable.NewRow

                newRow.Item("ID") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Izdatnica_ID)
                newRow.Item("Objekt") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("IZDATNICA")
                newRow.Item("Name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("Izdatnica: " & Izdatnica_Broj)
                newRow.Item("Description") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("IZDATNICA NIJE U POSL. GODINI")
                newRow.Item("Note") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("Nadnevak: " & Datum_Izdatnica.ToString("dd.MM.yyyy") & ".")
                argObj.ResultList_Dtable.Rows.Add(newRow)
            End If

        Next

        ' INVENTURA
        Dim ListSet_INVENTURA As cls_sklad_INVENTURA_List
        ListSet_INVENTURA = Me.cur_DatabaseObject.DBase_Skladiste_Get_INVENTURA_LIST(DateFrom, DateTo, True)
        TotalCount = ListSet_INVENTURA.Result_DTable.Rows.Count

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim Inventura_ID As Integer
        Dim Inventura_Broj As String
        Dim Datum_Inventura As DateTime

        For CurrentIndex = 0 To TotalCount - 1

            ' Inventura rows are read with iz_ column names, and their year is taken from
            ' iz_datetime.
            Inventura_ID = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ListSet_INVENTURA.Result_DTable.Rows(CurrentIndex).Item("iz_id_pk")), Integer)
            Inventura_Broj = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ListSet_INVENTURA.Result_DTable.Rows(CurrentIndex).Item("iz_broj")), String)
            Datum_Inventura = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ListSet_INVENTURA.Result_DTable.Rows(CurrentIndex).Item("iz_datetime")), Date)

            oRes.Main_NAME = "INVENTURA: " & Inventura_Broj
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' AKO JE STAVKA NEKE INVENTURE OD RANIJE GODINE, A NEKE OVE GODINE
            ' AKO JE INVENTURA RANIJE, A STAVKA KASNIJE GODINE - OVDJE SE ULAZI

            If cur_DatabaseObject.DB_settings.CurrentBussinessYear = Datum_Inventura.Year Then
                ' DONE - INVENTURA IS OK, NEMA ŠTA RADITI
            Else
                ' ADD TO LIST

                newRow = argObj.ResultList_Dtable.NewRow

                newRow.Item("ID") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Inventura_ID)
                newRow.Item("Objekt") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("INVENTURA")
                newRow.Item("Name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("Inventura: " & Inventura_Broj)
                newRow.Item("Description") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("INVENTURA NIJE U POSL. GODINI")
                newRow.Item("Note") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("Nadnevak: " & Datum_Inventura.ToString("dd.MM.yyyy") & ".")
                argObj.ResultList_Dtable.Rows.Add(newRow)
            End If

        Next


        ' ZPC
        Dim ListSet_ZPC_LIST As cls_sklad_ZPC_List
        ListSet_ZPC_LIST = Me.cur_DatabaseObject.DBase_Skladiste_Get_ZPC_LIST(DateFrom, DateTo, True)
        TotalCount = ListSet_ZPC_LIST.Result_DTable.Rows.Count

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = TotalCount
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim ZPC_ID As Integer
        Dim ZPC_Broj As String
        Dim Datum_ZPC As DateTime

        For CurrentIndex = 0 To TotalCount - 1

            ' ZPC documents are checked by the year of pcz_nadnevak against the same business
            ' year.
            ZPC_ID = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ListSet_ZPC_LIST.Result_DTable.Rows(CurrentIndex).Item("pcz_id_pk")), Integer)
            ZPC_Broj = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ListSet_ZPC_LIST.Result_DTable.Rows(CurrentIndex).Item("pcz_broj")), String)
            Datum_ZPC = CType(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ListSet_ZPC_LIST.Result_DTable.Rows(CurrentIndex).Item("pcz_nadnevak")), Date)

            oRes.Main_NAME = "ZPC: " & ZPC_Broj
            oRes.Main_Counter_CURRENT = CurrentIndex + 1
            Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            ' AKO JE STAVKA NEKE ZPC OD RANIJE GODINE, A NEKE OVE GODINE
            ' AKO JE ZPC RANIJE, A STAVKA KASNIJE GODINE - OVDJE SE ULAZI

            If cur_DatabaseObject.DB_settings.CurrentBussinessYear = Datum_ZPC.Year Then
                ' DONE - ZPC IS OK, NEMA ŠTA RADITI
            Else
                ' ADD TO LIST

                newRow = argObj.ResultList_Dtable.NewRow

                newRow.Item("ID") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ZPC_ID)
                newRow.Item("Objekt") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("ZPC")
                newRow.Item("Name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("ZPC: " & ZPC_Broj)
                newRow.Item("Description") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("ZPC NIJE U POSL. GODINI")
                newRow.Item("Note") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT("Nadnevak: " & Datum_ZPC.ToString("dd.MM.yyyy") & ".")
                argObj.ResultList_Dtable.Rows.Add(newRow)
            End If

        Next


        argObj.ResultList_DView = argObj.ResultList_Dtable.DefaultView
        ' Sorting by Objekt, then Name, groups the findings in the order ARTIKAL, INVENTURA,
        ' IZDATNICA, PRIMKA, ZPC, with each group ordered by its Name text.
        argObj.ResultList_DView.Sort = "Objekt, Name"

        Me.v_ResultObj = argObj

    End Sub
    '-----------------------------------------------------------------------------

End Class
