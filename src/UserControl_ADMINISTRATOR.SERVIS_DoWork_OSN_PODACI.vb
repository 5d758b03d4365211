' Opens the administrator's service and settings dialogs and holds the background-work bodies that
' load master-data lists and financial reports. Each StartOption method builds a modal form, fills
' it either from a shared config object or through the form's own DisplayCurrentConfig, then shows
' it. On any failure it throws a new Exception made of a marker string and the original message,
' passing on only the original's InnerException. The DoWork methods read dates from Param_Input_1
' and Param_Input_2 and put results in Param_Output, or also in Param_Output_2. On failure they do
' not throw; they leave a formatted message in Current_BW_Error_String, so whoever runs them must
' check that field once the work ends.
Imports BluePOSM.VB_CLASS_FUNKCIJE
Imports BluePOSM.mod_FISKALIZACIJA
Imports System.Math
Imports System.Data.Common
Imports System.Threading
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports BarcodeControl
Imports Infragistics.Win
Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

#Region "FUNKCIJE - SERVIS - START OPCIJE - VERIFICATION"


    ''' <summary>
    ''' Runs the database update only if the user answers OK in the confirmation box; any other
    ''' dialog result leaves the database untouched.
    ''' </summary>
    Sub StartOption_SERVIS_DBASE_UPDATE()
        Try
            Dim frmMSGBOX As New frm_Pub_MESSAGEBOX(str_Frm_DBUpdate_MsgBox_Ask, Enum_MessageBox.MSG_QUESTION)
            frmMSGBOX.ShowDialog()
            ' Repaints the control and pumps pending messages after the question box closes, so
            ' the screen is redrawn before the update call blocks this thread.
            Me.Refresh()
            Application.DoEvents()

            If frmMSGBOX.DialogResult = Windows.Forms.DialogResult.OK Then
                'ovdje obavi update

                Dim var_GET_RESULT As String
                ' The update reports success with empty text; any other returned text is treated
                ' as the error description and shown to the user.
                var_GET_RESULT = mod_database_UPDATE_BAZE_PODATAKA(var_Config_DBASE)

                If var_GET_RESULT = "" Then

                    'dobar update
                    Dim frmMSGBOX_OK As New frm_Pub_MESSAGEBOX(str_Frm_DBUpdate_MsgBox_Update_OK, Enum_MessageBox.MSG_INFO)
                    frmMSGBOX_OK.ShowDialog()

                Else

                    'error update, prikazi error
                    Dim frmMSGBOX_Error As New frm_Pub_MESSAGEBOX_ERROR_WITH_DESC(str_Frm_DBUpdate_MsgBox_Update_ERROR & vbNewLine & vbNewLine & var_GET_RESULT)
                    frmMSGBOX_Error.ShowDialog()

                End If

            End If

        Catch ex As Exception
            ' The marker text lets this failure be told apart from the others in this file; the
            ' original stack trace is not kept, only its message and inner exception.
            Throw New Exception("Throw...75675635" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub
    Sub StartOption_SERVIS_PODESAVANJE_AUTO_POREZ()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Dod_AUTO_SUGESTIJA_POREZ
            ' The form loads its own current settings before being shown; nothing is passed in
            ' from this control.
            frmSERVIS_OPTIONS.DisplayCurrentConfig()
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...4483347444" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_EMAIL_RECIPIENTS()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rest_EMAIL_Recipients_List
            ' The shared recipients config object is handed to the dialog, which initialises its
            ' view from that object.
            frmSERVIS_OPTIONS.InitCurrentConfig(varConfig_EMAIL_RECIPIENTS)
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...7336509456" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_EMAIL_SENDERS_PRILAGODENI()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni
            ' Custom sender data is set first and the form is then switched to read-only, so this
            ' entry point only displays the stored sender.
            frmSERVIS_OPTIONS.SetData(varConfig_EMAIL_SENDER_PRILAGODENI)
            frmSERVIS_OPTIONS.SetView_READ_ONLY()
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...7102309456" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_EMAIL_SENDERS_PREDEFINED()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rest_EMAIL_Sender_Predefined
            frmSERVIS_OPTIONS.DisplayCurrentConfig()

            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...710644456" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_EMAIL_POSTAVKE_SLANJA()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke
            frmSERVIS_OPTIONS.DisplayCurrentConfig()

            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...710686556" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_EMAIL_TEXT()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rest_EMAIL_Text
            frmSERVIS_OPTIONS.InitCurrentConfig(varConfig_EMAIL_TEXT)
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...3006509456" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_TOUCH_ARTIKLI_MAIN()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_Main
            frmSERVIS_OPTIONS.DisplayCurrentConfig()
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...30065676566" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_TOUCH_ARTIKLI_FONT()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_Fonts
            ' Font settings for the touch-screen article groups come from the shared
            ' varConfig_TOUCH_SCREEN_ARTIKLI_FONT object.
            frmSERVIS_OPTIONS.InitCurrentConfig(varConfig_TOUCH_SCREEN_ARTIKLI_FONT)
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...45000650078" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_TOUCH_ARTIKLI_TOP()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Dod_TOP_LISTA_ARTIKALA
            ' The top-articles dialog starts from the shared varConfig_TOP_ARTIKLI_TOUCH_GROUP
            ' object.
            frmSERVIS_OPTIONS.InitCurrentConfig(varConfig_TOP_ARTIKLI_TOUCH_GROUP)
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...9956508006" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Unlike the other options, this one does not open a dialog here: it shows the please-wait
    ''' view and starts background work instead.
    ''' </summary>
    Sub StartOption_SERVIS_ADMINISTRATORI()

        Try

            Me.SetView_PLEASE_WAIT()
            ' The work index is set before the worker starts, so it is already in place when the
            ' work begins on another thread.
            Current_BWindex = 520
            ' A new BackgroundWorker is created each time. Calling RunWorkerAsync on a worker that
            ' is still busy throws InvalidOperationException, and a fresh instance avoids that.
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()


        Catch ex As Exception
            Throw New Exception("Throw...4300760668" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub


    Sub StartOption_SERVIS_PODESAVANJE_SUPERADMIN()
        Try
            Dim outputVarPASSWORD_SUPERADMIN_Input As Integer
            ' The password is entered as a number through the masked numeric input. It is
            ' converted to Integer before any check.
            outputVarPASSWORD_SUPERADMIN_Input = CInt(mod_Input_INSERT_INTEGER_WITH_PASSWORD_CHARS(-1, frm_SistPos_MsgBox_SETTINGS_INSERT_PASSWORD, False))
            ' The keyboard's cancel value ends the method quietly, with no error message.
            If outputVarPASSWORD_SUPERADMIN_Input = mod_INPUT.var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub

            Me.Refresh()
            Application.DoEvents()

            ' The number is turned back into its decimal text and compared as a string with the
            ' stored super-admin password.
            If outputVarPASSWORD_SUPERADMIN_Input.ToString = str_CONFIG_SUPER_ADMIN_Password Then
                'ok lozinka
                Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rada_SUPERADMIN_Osnovno
                frmSERVIS_OPTIONS.DisplayCurrentConfig()
                frmSERVIS_OPTIONS.ShowDialog()

            Else
                ' A wrong password only shows a timed error box; no retry loop follows.
                Dim frmMSGBOX As New frm_Pub_MESSAGEBOX_TIMER(frm_SistPos_MsgBox_WRONG_PASSWORD, Enum_MessageBox.MSG_ERROR)
                frmMSGBOX.ShowDialog()
            End If
        Catch ex As Exception
            Throw New Exception("Throw...89423509456" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' After the basic-settings dialog closes, the settings that affect the running application are
    ''' applied again: the main form's fiscalisation info, the parent form's border, and the
    ''' auto-deposit timer.
    ''' </summary>
    Sub StartOption_SERVIS_PODESAVANJE_RADA_OSNOVNO()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rada_OSNOVNO
            frmSERVIS_OPTIONS.DisplayCurrentConfig()
            frmSERVIS_OPTIONS.ShowDialog()


            ' Refreshes the fiscalisation display on the main form, since the dialog may have
            ' changed those settings.
            memfrm_frmMain.DisplayFiskalizacijaInfo()


            'podesavanje prikaza glavnog izbornika toolbar
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                var_parentForm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                var_parentForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

            'timer autopolog

            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' Both -1 and 0 mean the automatic deposit is off. For example, a value of 500
                ' inserts a deposit of 500 for the current working date and enables the timer.
                If varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI <> -1 And varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI <> 0 Then
                    'automatski polog ukljucen
                    Dim varAutoPologNadnevak As DateTime
                    ' The current time is rebuilt without milliseconds, then mapped to a working
                    ' date by mod_public_Get_NadnevakRada_From_DateTime.
                    varAutoPologNadnevak = mod_public_Get_NadnevakRada_From_DateTime(New Date(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second))
                    Dim varPologInit As New cls_ser_DNEVNI_POLOG_Item
                    varPologInit.Nadnevak = varAutoPologNadnevak
                    varPologInit.Iznos = varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI
                    ' A deposit record is inserted every time this dialog is closed while the
                    ' automatic deposit is on, before the timer is switched on.
                    var_DatabaseObject.DBase_Servis_Insert_DNEVNI_POLOG(varPologInit)
                    var_parentForm.Timer_AutoPolog.Enabled = True
                Else
                    'automatski polog iskljucen
                    var_parentForm.Timer_AutoPolog.Enabled = False
                End If
            Else
                var_parentForm.Timer_AutoPolog.Enabled = False
            End If

        Catch ex As Exception
            Throw New Exception("Throw...30067676566" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub StartOption_SERVIS_PODESAVANJE_RADA_RACUNI()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rada_RACUNI
            frmSERVIS_OPTIONS.DisplayCurrentConfig()
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...300778866" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_PODESAVANJE_RADA_PONUDE()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rada_PONUDE
            frmSERVIS_OPTIONS.DisplayCurrentConfig()
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...3007676836" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub StartOption_SERVIS_PODESAVANJE_RADA_NAPOJNICE()
        Try
            Dim frmSERVIS_OPTIONS As New frm_Service_Pod_Rada_NAPOJNICE
            frmSERVIS_OPTIONS.DisplayCurrentConfig()
            frmSERVIS_OPTIONS.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...3647466786" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region


#Region "BW - SERVIS PODACI - OSNOVNO"

    ''' <summary>
    ''' Loads only active articles (Query_ar_is_active = 1) into Param_Output for the caller to
    ''' display.
    ''' </summary>
    Public Sub DoWork_OSN_PODACI_ARTIKLI_LISTA()
        Try


            Dim varFILTER As New cls_osn_ARTIKAL_List
            varFILTER.Query_ar_is_active = 1
            Param_Output = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(varFILTER)

        Catch ex As Exception
            ' Exceptions are not rethrown on the worker thread. They become a database error
            ' message in Current_BW_Error_String, and Param_Output keeps whatever value it had
            ' before.
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_ARTIKLI_KPD_SIFRARNIK()
        Try


            ' Runs the same active-article query as DoWork_OSN_PODACI_ARTIKLI_LISTA; the two
            ' methods differ only in which caller uses the result.
            Dim varFILTER As New cls_osn_ARTIKAL_List
            varFILTER.Query_ar_is_active = 1
            Param_Output = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(varFILTER)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    Public Sub DoWork_OSN_PODACI_DOBAVLJACI()
        Try
            Param_Output = var_DatabaseObject.DBase_Get_DOBAVLJACI_LISTA
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_TVRTKE()
        Try
            ' Passes -1 to the list query, as the customer and payment-method loaders below also
            ' do.
            Param_Output = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_TOUCH_SCREEN_GRUPE()
        Try
            ' Loads the touch-screen groups with their articles, asking with the True flag.
            Param_Output = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(True)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_PDV_GRUPE()
        Try
            Param_Output = var_DatabaseObject.DBase_Get_PDV_GRUPA()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_NARUCITELJI()
        Try
            Param_Output = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_GRUPE_ARTIKALA()
        Try
            Param_Output = var_DatabaseObject.DBase_Get_GRUPA_ARTIKALA
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_DJELATNICI()
        Try
            ' Loads the employee list with the flag set to False.
            Param_Output = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(False)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_MJESTA_OTPREME()
        Try
            Param_Output = var_DatabaseObject.DBase_Get_MJESTA_OTPREME
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_OSN_PODACI_NACINI_PLACANJA()
        Try
            Param_Output = var_DatabaseObject.DBase_Get_NACINI_PLACANJA(-1)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub


#End Region


#Region "BW - IZVJESCA FINANCIJSKA - PERIOD & dnevno"
    ''' <summary>
    ''' The daily reports pass only a start date and Nothing as the stop date. The period reports
    ''' call the same database methods with Param_Input_2 as the stop date.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_OSNOVNO()
        Try
            Dim inputVarSTART As Date
            ' Param_Input_1 is converted to Date implicitly. A value that is not a date throws
            ' here, and the catch records the failure.
            inputVarSTART = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(inputVarSTART, Nothing)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA(inputVarSTART, Nothing)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA_PLACANJA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            ' Fills two outputs: payments per employee go to Param_Output and totals per payment
            ' type go to Param_Output_2.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(inputVarSTART, Nothing)

            ' If the first query throws, this second query is skipped and both outputs keep their
            ' earlier values, so the caller must check the error string before reading them.
            Param_Output_2 = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(inputVarSTART, Nothing)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_GRUPAMA_ARTIKALA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_GRUPAMA_ARTIKALA(inputVarSTART, Nothing)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KATEGORIJAMA_ARTIKALA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            ' The daily report by article categories is built from the tax-category query, not
            ' from the article-group query.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_KATEGORIJAMA_POREZI(inputVarSTART, Nothing)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(inputVarSTART, Nothing)


        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA_POREZI()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            ' Payment-type totals broken down by tax, for the single day given in Param_Input_1.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(inputVarSTART, Nothing)


        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_KASAMA(inputVarSTART, Nothing)


        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA_PLACANJA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            ' Fills the same pair as the employee-payments report: per-register payments in
            ' Param_Output and payment-type totals in Param_Output_2.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_KASAMA_PLACANJA(inputVarSTART, Nothing)
            Param_Output_2 = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(inputVarSTART, Nothing)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Period reports take the start date from Param_Input_1 and the stop date from Param_Input_2;
    ''' both must be set before the worker runs.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_OSNOVNO()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            Dim inputVarSTOP As Date
            ' Either conversion failing ends the method before any query runs, so Param_Output is
            ' left unchanged.
            inputVarSTOP = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(inputVarSTART, inputVarSTOP)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            Dim inputVarSTOP As Date
            inputVarSTOP = Param_Input_2

            ' Employee totals over the period from start to stop, stored in Param_Output only.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA(inputVarSTART, inputVarSTOP)


        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA_PLACANJA()
        Try
            Dim inputVarSTART As Date
            inputVarSTART = Param_Input_1

            Dim inputVarSTOP As Date
            inputVarSTOP = Param_Input_2

            ' Period version of the paired report: payments per employee in Param_Output and
            ' payment-type totals for the same range in Param_Output_2.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(inputVarSTART, inputVarSTOP)
            Param_Output_2 = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(inputVarSTART, inputVarSTOP)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub


#End Region

End Class
