''' <summary>
''' Shows a modal wait form while one selected job runs on a BackgroundWorker, then closes with OK
''' or Abort. The caller sets enum_IndexDBAction and any ArgumentObj_n fields before the form loads.
''' Load starts the worker. DoWork sends enum_IndexDBAction to one Subwork routine, which reads its
''' arguments and leaves its output in ResObj. RunWorkerCompleted then allows closing and sets
''' DialogResult from m_bw_ErrMess. Until then, FormClosing cancels every close attempt, so the user
''' cannot dismiss the form while the job is still running.
''' </summary>
Public Class frm_Pub_WAIT_BW_MAIN
    Public Sub New()

        ' This call is required by the designer.
        Try
            InitializeComponent()

            ' Starts the secondary label empty, so it stays blank for jobs that never report
            ' progress through CallDelegate_DisplaySubText.
            lbl_text_sub.Text = ""
            Call Display_GUI()

            Call SetAllStaticStrings()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("1200300" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the job that DoWork runs. It must be assigned before Load, because the worker reads
    ''' it only once, at start.
    ''' </summary>
    Public enum_IndexDBAction As mod_CONSTANTS.Enum_DB_Wait
    Public ArgumentObj_1 As Object
    Public ArgumentObj_2 As Object
    Public ArgumentObj_3 As Object
    ''' <summary>
    ''' Holds the job's output for the caller to read after the form closes. Its type depends on the
    ''' job: a count report, a message string, a registration result, or nothing at all for reindex
    ''' and printing.
    ''' </summary>
    Public ResObj As Object
    ''' <summary>
    ''' An empty value means success. Any text here makes RunWorkerCompleted return Abort. DoWork
    ''' fills it with the message of any uncaught exception, and the display test fills it with the
    ''' port-open error.
    ''' </summary>
    Public m_bw_ErrMess As String = ""
    ''' <summary>
    ''' Stays False until the worker completes, which keeps FormClosing cancelling every close.
    ''' </summary>
    Dim FormCloseOK As Boolean = False
    Private Sub frm_database_wait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Assigning to a field named in Handles clauses attaches DoWork and RunWorkerCompleted
            ' to the new instance. It must happen before RunWorkerAsync, or those handlers would
            ' not be hooked.
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("5435012" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub frm_database_wait_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Blocks the window close button and any other close request while the background job
            ' is still running.
            If FormCloseOK = False Then
                e.Cancel = True
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("16456782" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub SetAllStaticStrings()
        Try
            Me.Text = frmSDBwait_LblMain
            Me.lbl_main.Text = frmSDBwait_LblMain
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("1200300" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Print_POS_BackColor
            Me.lbl_main.ForeColor = ObjSkin_FORMS.Print_POS_ForeColor
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("1200305" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Lets the worker thread change the label. Controls may only be touched on the UI thread.
    ''' </summary>
    Public Delegate Sub Delegate_DisplaySubText(ByVal inText As String)
    Public Sub CallDelegate_DisplaySubText(ByVal inText As String)
        Try
            ' BeginInvoke queues the label update on the UI thread and returns at once. The worker
            ' therefore does not wait for the repaint.
            Me.BeginInvoke(New Delegate_DisplaySubText(AddressOf Me.EventHandler_DisplaySubText), inText)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("44390004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub EventHandler_DisplaySubText(ByVal inText As String)
        Try
            lbl_text_sub.Text = inText
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("44390005" & vbNewLine & ex.ToString)
        End Try
    End Sub

Private Sub bw_main_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ' A short pause before the job starts, while the form finishes appearing.
            Call Threading.Thread.Sleep(200)

            ' An enum value with no matching Case does nothing. That still ends with an empty
            ' m_bw_ErrMess, so the result is OK.
            Select Case enum_IndexDBAction
                Case Enum_DB_Wait.BRISI_ACTIVITY_LOG
                    Call bw_main_Subwork_BRISI_ACTIVITY_LOG()

                Case Enum_DB_Wait.REINDEX_DB
                    Call bw_main_Subwork_DATABASE_REINDEX()
                Case Enum_DB_Wait.PROVJERA_DOSTUPNOSTI_ARTIKALA
                    Call bw_main_Subwork_PROVJERA_DOSTUPNOSTI_ARTIKALA()

                Case Enum_DB_Wait.TEST_DATABASE
                    Call bw_main_Subwork_TEST_DATABASE()

                Case Enum_DB_Wait.REGISTRACIJA
                    Call bw_main_Subwork_R_E_G_I_S_T_R_A_C_I_J_A()

                Case Enum_DB_Wait.WEB_VERZIJA_INFO
                    Call bw_main_Subwork_WEB_VERZIJA_INFO()

                Case Enum_DB_Wait.TEST_DISPLAY
                    Call bw_main_Subwork_TEST_DISPLAY()

                Case Enum_DB_Wait.PRINT_RACUN_A4
                    Call bw_main_Subwork_PRINT_RACUN_A4()

                Case Enum_DB_Wait.TEST_QR_KOD_WEB_CJENIK
                    Call bw_main_Subwork_TEST_QR_KOD_WEB_CJENIK()

                Case Enum_DB_Wait.UPLOAD_QR_KOD_WEB_CJENIK
                    Call bw_main_Subwork_UPLOAD_QR_KOD_WEB_CJENIK()

            End Select
        Catch ex As Exception
            ' Catching here means e.Error in RunWorkerCompleted is never set. Failure is reported
            ' only through m_bw_ErrMess.
            Me.m_bw_ErrMess = ex.Message

        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try
            ' Set first, so the close triggered by assigning DialogResult is not cancelled. When
            ' the form is shown with ShowDialog, setting DialogResult closes it.
            FormCloseOK = True

            If Me.m_bw_ErrMess = "" Then
                Me.DialogResult = Windows.Forms.DialogResult.OK

            Else
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10004563323" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub bw_main_Subwork_BRISI_ACTIVITY_LOG()
        Dim obj As cls_db_DATABASE
        obj = var_DatabaseObject

        ' ArgumentObj_1 and ArgumentObj_2 are converted to Date at runtime. A value that cannot be
        ' converted throws, and DoWork records the failure.
        Dim ndate As Date = ArgumentObj_1
        Dim sdate As Date = ArgumentObj_2

        Me.ResObj = obj.DBase_Servis_Delete_ACTIVITY_LOG_Period(ndate, sdate)

    End Sub

    Sub bw_main_Subwork_DATABASE_REINDEX()
        Dim obj As cls_db_DATABASE
        obj = var_DatabaseObject

        Call obj.DBase_DATABASE_REINDEX()
    End Sub

    Sub bw_main_Subwork_PROVJERA_DOSTUPNOSTI_ARTIKALA()
        Dim obj As cls_db_DATABASE
        obj = var_DatabaseObject
        Dim ReportObj As cls_sklad_REPORT_Dostupnost_Info
        ReportObj = Me.ArgumentObj_1

        ' Stock is computed over the range from 2000-01-01 to now. This span acts as the item's
        ' whole history.
        Dim sdate As New Date(2000, 1, 1)
        Dim edate As Date = Now
        Dim artikal_id As Integer

        ' First pass: writes the current stock of each raw row's item into its STANJE_SKLADISTA
        ' column. This happens before grouping, so the grouped table can carry the value.
        Dim _rowCount As Integer = ReportObj.Artikli_DTable_RAW.Rows.Count
        For i = 0 To _rowCount - 1
            artikal_id = mod_convert_data_DB_To_APP_Get_INTEGER(ReportObj.Artikli_DTable_RAW.Rows(i).Item("rs_artikal_id_fk"))
            Dim resObj_info As cls_sklad_REPORT_Artikal_Info

            resObj_info = obj.DBase_Skladiste_Get_ARTIKAL_INFO(sdate, edate, artikal_id)
            ReportObj.Artikli_DTable_RAW.Rows(i).Item("STANJE_SKLADISTA") = resObj_info.res_Stanje_Skladista_KOLICINA
        Next

        Call ReportObj.CopyArticlesWithGrouping()
        Dim kol_trazenja As Double
        Dim kol_stanje As Double
        _rowCount = ReportObj.Artikli_DTable_NEW.Rows.Count
        ' Second pass, over the grouped rows. A row is unavailable only when the requested
        ' quantity is positive and above stock. For example, requested 5 with stock 3 counts as
        ' unavailable. Requested 0 with stock -2 counts as available, because the request is not
        ' positive.
        For i = 0 To _rowCount - 1
            kol_trazenja = mod_convert_data_DB_To_APP_Get_DOUBLE(ReportObj.Artikli_DTable_NEW.Rows(i).Item("rs_kolicina"))
            kol_stanje = mod_convert_data_DB_To_APP_Get_DOUBLE(ReportObj.Artikli_DTable_NEW.Rows(i).Item("STANJE_SKLADISTA"))

            If kol_trazenja > kol_stanje And kol_trazenja > 0 Then
                ' The counters are incremented from whatever values the report object already
                ' holds. They are not reset here.
                ReportObj.Broj_NedostupniArtikli += 1
            Else
                ReportObj.Broj_DostupniArtikli += 1
            End If
            ReportObj.Broj_Artikala += 1
        Next


        Me.ResObj = ReportObj
    End Sub

    Sub bw_main_Subwork_TEST_DATABASE()
        Dim CongObj As cls_settings_dbase
        CongObj = Me.ArgumentObj_1

        ' Builds a connection string from the settings object with a fixed 10-second timeout. Only
        ' an open followed by a close is attempted.
        Dim LocalDatabaseString As String = ""
        LocalDatabaseString &= "server="
        LocalDatabaseString &= CongObj.DBase_HOST
        LocalDatabaseString &= ";database="
        LocalDatabaseString &= CongObj.DBase_DBASE_NAME
        LocalDatabaseString &= ";uid="
        LocalDatabaseString &= CongObj.DBase_USER
        LocalDatabaseString &= ";pwd="
        LocalDatabaseString &= CongObj.DBase_PASSWORD
        LocalDatabaseString &= ";timeout="
        LocalDatabaseString &= "10"
        LocalDatabaseString &= ";"

        Dim ConnectionObj As cls_db_DATABASE_API
        ConnectionObj = New cls_db_DATABASE_API(LocalDatabaseString)

        Try
            ConnectionObj.OpenConnection()
            ConnectionObj.CloseConnection()
            ' For this job, success and failure both arrive in ResObj: an empty string means
            ' connected, otherwise it holds the exception message. m_bw_ErrMess stays empty, so
            ' DialogResult is OK even when the test fails.
            Me.ResObj = ""

        Catch ex As Exception
            Me.ResObj = ex.Message
        End Try
    End Sub

    Sub bw_main_Subwork_R_E_G_I_S_T_R_A_C_I_J_A()
        Dim LicenceData As cls_settings_licence
        LicenceData = Me.ArgumentObj_1

        Dim xmlReq As System.Xml.XmlDocument = mod_master_Get_XML_Master_LICENCE(LicenceData)
        ' Sends the licence request as a SOAP message and parses the reply XML below.
        Dim xmlRes As System.Xml.XmlDocument = mod_public_Send_Soap_Message(xmlReq, v_master_WEB_SERVICE_HOST, v_master_SoapAction_LICENCE)

        Dim resobj As New cls_master_REGISTRATION_RESULT
        ' Each field takes the first element with that tag name. If a tag is missing, Item(0)
        ' returns Nothing and reading InnerText throws. DoWork catches that, and the form returns
        ' Abort.
        resobj.res_Licence_ID = xmlRes.GetElementsByTagName("Licence_ID").Item(0).InnerText
        resobj.res_Administrator_ID = xmlRes.GetElementsByTagName("Distributer_ID").Item(0).InnerText
        resobj.res_Administrator_Name = xmlRes.GetElementsByTagName("Distributer_Name").Item(0).InnerText
        resobj.res_Administrator_OIB = xmlRes.GetElementsByTagName("Distributer_OIB").Item(0).InnerText
        resobj.ActivationCode = xmlRes.GetElementsByTagName("ActivationCode").Item(0).InnerText

        resobj.RegError_Enum = xmlRes.GetElementsByTagName("RegError_Enum").Item(0).InnerText
        resobj.RegError_Description = xmlRes.GetElementsByTagName("RegError_Description").Item(0).InnerText
        Me.ResObj = resobj
    End Sub

    Sub bw_main_Subwork_WEB_VERZIJA_INFO()
        Dim Client As New Net.WebClient
        ' Downloads a plain text description from the configured path. Network errors propagate to
        ' DoWork.
        Dim VersionDescription As String = Client.DownloadString(str_Version_WebPath_DESCRIPTION_TXT)
        Me.ResObj = VersionDescription
    End Sub

    Sub bw_main_Subwork_TEST_DISPLAY()
        Dim CongObj As cls_settings_display_kupac
        CongObj = Me.ArgumentObj_1

        Dim objPort As cls_ser_DISPLAY_KUPAC
        objPort = New cls_ser_DISPLAY_KUPAC(CongObj)

        ' OpenPort returns an empty string on success, or error text that becomes the form's Abort
        ' reason.
        Dim PomStr As String = objPort.OpenPort()

        If PomStr <> "" Then
            Me.m_bw_ErrMess = PomStr
        Else
            ' Ovaj dio je OK ...
            objPort.DISPLAY_TEXT_UPDOWN(str_TestDisplay_LINE_1_FULL, str_TestDisplay_LINE_2_FULL)
            Call Me.CallDelegate_DisplaySubText(str_TestDisplay_SubText_UPDOWN)
            Threading.Thread.Sleep(2000)
            objPort.DISPLAY_TEXT_UPDOWN2(str_TestDisplay_LINE_1_FULL, str_TestDisplay_LINE_2_LEFT, str_TestDisplay_LINE_2_RIGHT)
            Call Me.CallDelegate_DisplaySubText(str_TestDisplay_SubText_UPDOWN2)
            Threading.Thread.Sleep(2000)
            objPort.DISPLAY_TEXT_UP2DOWN(str_TestDisplay_LINE_1_LEFT, str_TestDisplay_LINE_1_RIGHT, str_TestDisplay_LINE_2_FULL)
            Call Me.CallDelegate_DisplaySubText(str_TestDisplay_SubText_UP2DOWN)
            Threading.Thread.Sleep(2000)
            objPort.DISPLAY_TEXT_UP2DOWN2(str_TestDisplay_LINE_1_LEFT, str_TestDisplay_LINE_1_RIGHT, str_TestDisplay_LINE_2_LEFT, str_TestDisplay_LINE_2_RIGHT)
            Call Me.CallDelegate_DisplaySubText(str_TestDisplay_SubText_UP2DOWN2)
            Threading.Thread.Sleep(2000)

            objPort.DISPLAY_BLINK_START()
            Call Me.CallDelegate_DisplaySubText(str_TestDisplay_SubText_BLINK_START)
            Threading.Thread.Sleep(2000)
            objPort.DISPLAY_BLINK_STOP()
            Call Me.CallDelegate_DisplaySubText(str_TestDisplay_SubText_BLINK_STOP)
            Threading.Thread.Sleep(2000)

            ' Clears the display before the port is closed, so the test text does not stay on the
            ' screen.
            objPort.DISPLAY_CLEARALL()

            objPort.ClosePort()

        End If
    End Sub

    ' ISPIS NA A4 STRANICU
    Sub bw_main_Subwork_PRINT_RACUN_A4()
        Dim DataObj As cls_main_RACUN
        DataObj = Me.ArgumentObj_1

        ' -------------------
        ' PRVO APP REPORT
        ' -------------------
        Dim rpt As Microsoft.Reporting.WinForms.LocalReport
        rpt = New Microsoft.Reporting.WinForms.LocalReport

        ' Builds the local report once from the receipt data. Both print passes below use this
        ' same report object.
        Call mod_REPORT_A4.CreateListReport_PREGLEDI_RACUN(rpt, DataObj)

        Dim objPrint As cls_print_REPORT_A4

        ' -------------------
        ' INSTANCA IZVJESTAJA
        ' -------------------
        objPrint = New cls_print_REPORT_A4
        objPrint.PrintReport(rpt, 1, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_DEFAULT_A4_PRINTER)

        ' -------------------
        ' DUPLO OSTVARENJE / PRVI I DRUGI PUT! , A NE DVA OSTVARENJA
        ' -------------------
        If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_PRINT_RACUN_DUPLO = True Then
            Dim objPrint2 As cls_print_REPORT_A4
            objPrint2 = New cls_print_REPORT_A4
            objPrint2.PrintReport(rpt, 1, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_DEFAULT_A4_PRINTER)
        End If
    End Sub

    Sub bw_main_Subwork_TEST_QR_KOD_WEB_CJENIK()
        Dim Master_LICENCE_ID As Integer
        Dim Master_WEB_Wno As String

        Master_LICENCE_ID = varConfig_LICENCE_WORK.v_ID
        ' The licence ID and the stored password come from global configuration, not from the
        ' ArgumentObj fields. The JSON reply string is returned unparsed in ResObj.
        Master_WEB_Wno = varConfig_EXT_SUSTAVI_QR_KOD_CJENIK.v_Lozinka
        Dim ResultJson As String
        ResultJson = mod_master_qrcode_cjenik_MASTER_Get_Query_Result_WebService_TEST_USER(Master_LICENCE_ID, Master_WEB_Wno)
        Me.ResObj = ResultJson
    End Sub
    Sub bw_main_Subwork_UPLOAD_QR_KOD_WEB_CJENIK()
        Dim Master_LICENCE_ID As Integer
        Dim Master_WEB_WNO As String
        Dim ArgObj As cls_rest_QRCODE_CJENIK

        ' The price-list data to upload comes from ArgumentObj_1. The credentials come from global
        ' configuration, as in the test job above.
        ArgObj = Me.ArgumentObj_1
        Master_LICENCE_ID = varConfig_LICENCE_WORK.v_ID
        Master_WEB_WNO = varConfig_EXT_SUSTAVI_QR_KOD_CJENIK.v_Lozinka
        Dim ResultJson As String
        ResultJson = mod_master_qrcode_cjenik_MASTER_Get_Query_Result_WebService_UPDATE_CJENIK(Master_LICENCE_ID, Master_WEB_WNO, ArgObj)
        Me.ResObj = ResultJson
    End Sub

End Class
