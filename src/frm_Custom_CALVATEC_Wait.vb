' A modal wait dialog that runs one of two jobs on a BackgroundWorker and shows its progress. The
' constructor stores the job index and parameter object, styles the controls and sets the message.
' Load starts the worker. DoWork resets the shared progress holder, runs the chosen job, pauses,
' then marks the form closable and sets DialogResult to OK. Each progress step passes a new
' progress object, built from oRes, to ReportProgress. FormClosing rejects every close request
' until the job path has set FormCloseOK, so the user cannot dismiss the dialog early.
Imports System.Threading

Public Class frm_Custom_CALVATEC_Wait

    ''' <summary>
    ''' Set to True only at the end of DoWork (on success or failure) and in RunWorkerCompleted.
    ''' Until then FormClosing cancels every close request.
    ''' </summary>
    Dim FormCloseOK As Boolean = False
    Public Var_ErrorDescription As String

    Dim ThreadWaitMiliSec As Integer = 50
    ''' <summary>
    ''' Pause in milliseconds after the selected job returns and before the dialog is marked
    ''' closable.
    ''' </summary>
    Dim ThreadWaitMiliSec_Main As Integer = 500

    ''' <summary>
    ''' Shared progress holder that the worker thread changes between reports. Each ReportProgress
    ''' call wraps it in a new cls_rest_PROGRESS_INFO instead of passing it directly.
    ''' </summary>
    Dim oRes As cls_rest_PROGRESS_INFO = New cls_rest_PROGRESS_INFO

    ''' <summary>
    ''' Selects the job in DoWork: 1 runs the CSV export and 2 runs the PRIJENOS job. Any other
    ''' value runs no job, but the dialog still closes with OK.
    ''' </summary>
    Public v_UseIndex As Integer
    Public v_ParamObj As Object
    ''' <summary>
    ''' Set only by the CSV job, which stores the same object it received in v_ParamObj, now filled.
    ''' </summary>
    Public v_ResultObj As Object

    Public Sub New(ByVal UseIndex As Integer, ByVal Message As String, ByVal ParamObj As Object)
        Try
            InitializeComponent()
            v_UseIndex = UseIndex
            v_ParamObj = ParamObj
            ' Styling is applied first, and the label texts and progress value are then set on the
            ' styled controls.
            Call Display_GUI()
            lbl_main.Text = Message
            lbl_current.Text = ""
            lbl_count.Text = ""
            UltraProgressBarMain.Value = 0
            SetAllStaticStrings()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3200122002000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_PUBLIC_DB_Wait_With_Progress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The worker is created here. Progress reporting is switched on inside DoWork.
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3200122002001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_PUBLIC_DB_Wait_With_Progress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not FormCloseOK Then e.Cancel = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3200122002002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_DBPleaseWait_WithProgress_Caption
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3200122002003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_current)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_count)
            Call SET_GUI_FORMS_ULTRA_PROGRESSBAR(UltraProgressBarMain)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3200122002004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ' Must be True before the first ReportProgress below, or BackgroundWorker throws
            ' InvalidOperationException.
            bw_main.WorkerReportsProgress = True
            Var_ErrorDescription = ""
            oRes.Main_NAME = ""
            oRes.Main_Counter_CURRENT = 0
            oRes.Main_Counter_MAX = 0
            Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            Select Case v_UseIndex
                Case 1

                    ' Implicit cast from Object. A parameter of another type throws here and ends
                    ' in the Catch below.
                    Dim inObj As cls_custom_CALVATEC_CSV = v_ParamObj
                    Call bw_main_DoWork_CALVATEC_CSV(inObj)

                Case 2

                    Call bw_main_DoWork_CALVATEC_PRIJENOS_CSV()

            End Select

            Thread.Sleep(ThreadWaitMiliSec_Main)
            FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3200122002005" & vbNewLine & ex.ToString)
            ' The dialog still closes with OK after a failure, so an error can only be detected by
            ' a non-empty Var_ErrorDescription.
            Var_ErrorDescription = ex.Message
            FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End Try
    End Sub

    Private Sub bw_main_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged
        Try
            Dim Infor As cls_rest_PROGRESS_INFO = e.UserState
            ' An empty name leaves the label showing the previous item instead of clearing it.
            If Not Infor.Main_NAME = "" Then lbl_current.Text = Infor.Main_NAME
            ' A maximum of 0 means there is nothing to count, which also avoids dividing by zero.
            ' Example: 3 of 8 gives 100*3/8 = 37.5, which CInt rounds to even, giving 38.
            If Not Infor.Main_Counter_MAX = 0 Then
                lbl_count.Text = Infor.Main_Counter_CURRENT & "/" & Infor.Main_Counter_MAX
                UltraProgressBarMain.Value = CInt(100 * Infor.Main_Counter_CURRENT / Infor.Main_Counter_MAX)
            Else
                lbl_count.Text = ""
                UltraProgressBarMain.Value = 0
            End If
            lbl_current.Refresh() : lbl_count.Refresh()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3200122002006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try
            ' Runs on the UI thread after DoWork returns and repeats the close signal set at the
            ' end of DoWork.
            FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3200122002007" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "USER_CUSTOM"

    ''' <summary>
    ''' Loads detailed invoices for the selected day range and takes the second table of the
    ''' returned DataSet as the invoice line items. It adds one export row to DTable_CSV for each
    ''' line item, reporting progress before each row. DTable_CSV must already exist on inObj with
    ''' the field_ columns used below.
    ''' </summary>
    Public Sub bw_main_DoWork_CALVATEC_CSV(inObj As cls_custom_CALVATEC_CSV)
        Dim var_ar_id_pk As Integer

        Dim var_ar_naziv As String
        Dim var_rz_broj_full As String
        Dim var_rs_iznos As Double

        Dim DR As DataRow

        Dim oRacuniList As cls_preg_Racuni_DETALJNA_List = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO(inObj.selDay_START, inObj.selDay_END)
        inObj.DTable_STAVKE_RACUNA = oRacuniList.ListaRacuna_DSet.Tables(1)

        Dim num_Cnt As Integer = inObj.DTable_STAVKE_RACUNA.Rows.Count

        oRes.Main_NAME = ""
        oRes.Main_Counter_CURRENT = 0
        oRes.Main_Counter_MAX = num_Cnt
        ' This report sets the maximum before the loop. With zero line items the maximum is 0, so
        ' the count label and bar are cleared, the loop is skipped and an empty DTable_CSV is
        ' returned.
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

        Dim oSklInfo As cls_sklad_REPORT_Artikal_Info

        For i As Integer = 0 To num_Cnt - 1

            var_ar_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(inObj.DTable_STAVKE_RACUNA.Rows(i).Item("ar_id_pk"))

            var_ar_naziv = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_STAVKE_RACUNA.Rows(i).Item("ar_naziv"))
            var_rz_broj_full = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rz_broj_full"))
            var_rs_iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rs_iznos"))

            ' Label text such as "R-12 - Item (1,234.50)": invoice number, article name and line
            ' amount with grouping and two decimals. The separators follow the current culture.
            oRes.Main_NAME = var_rz_broj_full & " - " & var_ar_naziv & " (" & var_rs_iznos.ToString("####,##0.00") & ")"
            oRes.Main_Counter_CURRENT = i + 1
            Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))

            'Get active prices from NABAVA period --->
            Dim selDate_START As Date = New Date(2000, 1, 1, 0, 0, 0)
            ' The purchase-price window always runs from 1 January 2000 to the current moment, so
            ' the average purchase price covers all stock history up to now.
            Dim selDate_END As Date = Now

            ' One database lookup per line item, so the export time grows with the number of
            ' lines.
            oSklInfo = var_DatabaseObject.DBase_Skladiste_Get_ARTIKAL_INFO(selDate_START, selDate_END, var_ar_id_pk)
            'Get active prices from NABAVA period <---

            DR = inObj.DTable_CSV.NewRow

            DR("field_POSLOVNI_PROSTOR") = mod_convert_data_APP_To_DB_Get_TEXT(varConfig_FISKALIZACIJA.v_PoslProstor)

            ' For the KNJIGOVODSTVO user type the device field comes from the module-level
            ' CALVATEC value. For all other types it comes from the fiscalisation settings.
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                DR("field_NAPLATNI_UREDAJ") = mod_convert_data_APP_To_DB_Get_TEXT(mod_custom_CALVATEC_NAPLATNI_UREDAJ)
            Else
                DR("field_NAPLATNI_UREDAJ") = mod_convert_data_APP_To_DB_Get_TEXT(varConfig_FISKALIZACIJA.v_NapUredaj)
            End If

            DR("field_PROFITNI_CENTAR") = mod_convert_data_APP_To_DB_Get_TEXT(mod_custom_CALVATEC_PROFITNI_CENTAR)

            ' Invoice, article, quantity and price fields are copied as raw database values,
            ' without the conversion helpers used for the labels above.
            DR("field_RACUN_BROJ") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rz_broj")
            DR("field_RACUN_DATE_TIME") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rz_vrijeme")

            DR("field_ARTIKAL_SIFRA") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("ar_sifra")
            DR("field_ARTIKAL_NAZIV") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("ar_naziv")
            DR("field_ARTIKAL_JMJ") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("ar_jmj")

            DR("field_ARTIKAL_KOLICINA") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rs_kolicina")
            DR("field_ARTIKAL_PROS_NAB_VPC") = oSklInfo.res_Prosjecna_Nabavna_VPC '"PROSJEČNA NABAVNA VPC (bez PDV-a)"

            DR("field_ARTIKAL_MPC") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rs_cijena") '"MPC (sa PDV-om)" 'Prodajna cijena
            DR("field_ARTIKAL_UKUPNO_PDV") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rs_pdv") '"UKUPNO PDV"
            DR("field_ARTIKAL_UKUPNO_MPC") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rs_iznos") '"UKUPNO MPC"
            DR("field_ARTIKAL_UKUPNO_POV_NAK") = inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rs_tot_pov_naknada") '"UKUPNO POVRATNA NAKNADA"
            ' Discount is the line amount before discount minus the final line amount, rounded to
            ' 2 decimals. Example: 120.00 - 108.00 gives 12.00.
            DR("field_ARTIKAL_UKUPNO_POPUST") = mod_public_ROUND_DOUBLE((mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rs_iznos_bez_popusta")) - mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.DTable_STAVKE_RACUNA.Rows(i).Item("rs_iznos"))), 2) '"UKUPNO POPUST"

            inObj.DTable_CSV.Rows.Add(DR)
        Next

        ' Returns the caller's object with both the line-item table and the filled CSV table
        ' attached.
        v_ResultObj = inObj
    End Sub

    ''' <summary>
    ''' Reports steps 1 to 10 of 10 with a 500 ms pause after each, so the bar moves from 10% to
    ''' 100% over about five seconds. Main_NAME stays empty, so the current-item label keeps its
    ''' text, and v_ResultObj is not set.
    ''' </summary>
    Public Sub bw_main_DoWork_CALVATEC_PRIJENOS_CSV()
        oRes.Main_NAME = ""
        oRes.Main_Counter_MAX = 10

        oRes.Main_Counter_CURRENT = 1
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 2
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 3
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 4
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 5
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 6
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 7
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 8
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 9
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)

        oRes.Main_Counter_CURRENT = 10
        Call bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
        Thread.Sleep(500)
    End Sub

#End Region

End Class
