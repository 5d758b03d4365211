' Service-menu handlers for the administrator control, where each public StartOption method opens
' one settings, info or tool dialog modally. Most handlers either pass the dialog a shared config
' object or ask it to load its own current settings before ShowDialog. A few handlers instead
' start the control's background worker: they ask for a day range where needed, store the bounds
' in Param_Input_1 and Param_Input_2, show the wait view, set Current_BWindex and only then call
' RunWorkerAsync. Choosing a database year replaces var_Config_DBASE and var_DatabaseObject
' together, and the CSV backup handler switches the parent form's timer to match the saved
' setting. Every handler rethrows a failure as a new Exception whose message is a fixed tag, a
' line break and the original message.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports System.IO.IsolatedStorage   'FOLDERI, FILEOVI,...
Imports System.ComponentModel
Imports System.Threading
Imports BluePOSM_Pekara_Solsato

Imports BarcodeControl
Imports Gma.QrCodeNet.Encoding.Windows.Render

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

#Region "SERVIS"
    ''' <summary>
    ''' Runs on the UI thread and blocks until the CALVATEC dialog closes; any CALVATEC values
    ''' assigned below are set before the form is constructed.
    ''' </summary>
    Public Sub StartOption_SERVIS_PODESAVANJE_EXTERNI_SUSTAVI_CALVATEC()
        Try
            ' The two CALVATEC values are overwritten only when the module is in use and the
            ' licence user type is KNJIGOVODSTVO. In every other case the form opens with the
            ' values already held. The form is shown either way.
            If (mod_custom_CALVATEC_IS_USED = True) Then

                'inicijalizacija podataka
                If (varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO) Then  'knjigovodstvo
                    'inicijalni podaci
                    'objekt
                    mod_custom_CALVATEC_PROFITNI_CENTAR = mod_custom_SIFRA_OBJEKTA

                    'naplatni uredjaj, grupa djelatnost
                    mod_custom_CALVATEC_NAPLATNI_UREDAJ = varConfig_LICENCE_REMOTE_USER_XML.str_CONFIG_Napomena
                End If
            End If

            ' Unlike the other dialog handlers in this file, this one disposes the form explicitly
            ' as soon as ShowDialog returns.
            Dim var_frm As frm_Custom_CALVATEC_Main
            var_frm = New frm_Custom_CALVATEC_Main
            var_frm.ShowDialog()
            var_frm.Dispose()

        Catch ex As Exception
            ' Builds the new exception from a fixed tag, a line break and the original message,
            ' and passes the original exception's own InnerException (not the original itself) as
            ' the inner exception. The same wrapping is used by every handler below.
            Throw New Exception("Throw...232424234" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - EXTERNAL - E_RACUN"

    'IE
    Public Sub StartOption_SERVIS_EXTERNAL_E_RACUN_IERACUNI()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' DisplayCurrentConfig runs before ShowDialog so the fields already hold the saved
            ' settings when the modal dialog appears; called afterwards, it would only run once
            ' the dialog had closed.
            Dim var_frm As frm_Service_Pod_ExtSus_ERACUN_IE_RACUN
            var_frm = New frm_Service_Pod_ExtSus_ERACUN_IE_RACUN
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...34558765890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    'MOJ_RACUN
    Public Sub StartOption_SERVIS_EXTERNAL_E_RACUN_MOJ_E_RACUN()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' Same load-then-show sequence as the IE handler, using the MOJ_E_RACUN form.
            Dim var_frm As frm_Service_Pod_ExtSus_ERACUN_MOJ_E_RACUN
            var_frm = New frm_Service_Pod_ExtSus_ERACUN_MOJ_E_RACUN
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...58917686890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    'EPOLSOVANJE
    Public Sub StartOption_SERVIS_EXTERNAL_E_RACUN_E_POSLOVANJE()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' Same load-then-show sequence, using the EPOSLOVANJE form.
            Dim var_frm As frm_Service_Pod_ExtSus_ERACUN_EPOSLOVANJE
            var_frm = New frm_Service_Pod_ExtSus_ERACUN_EPOSLOVANJE
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...58927686890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    'POSREDNIK
    Public Sub StartOption_SERVIS_EXTERNAL_E_RACUN_POSREDNIK()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' Uses the POSTAVKE form, while the PODESAVANJE handler below uses the separate
            ' POSTAVKE_2 form type; the two entries do not share a form.
            Dim var_frm As frm_Service_Pod_ExtSus_ERACUN_POSTAVKE
            var_frm = New frm_Service_Pod_ExtSus_ERACUN_POSTAVKE
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...58775640" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    'PODESAVANJE
    Public Sub StartOption_SERVIS_EXTERNAL_E_RACUN_PODESAVANJE()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' Opens the POSTAVKE_2 form, loading its current config first in the same way as the
            ' other e-racun entries.
            Dim var_frm As frm_Service_Pod_ExtSus_ERACUN_POSTAVKE_2
            var_frm = New frm_Service_Pod_ExtSus_ERACUN_POSTAVKE_2
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...58678956786" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - EXTERNAL - GOCRYPTO"
    Public Sub StartOption_SERVIS_EXTERNAL_GOCRYPTO()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' The GOCRYPTO settings form fills itself through DisplayCurrentConfig before being
            ' shown.
            Dim var_frm As frm_Service_Pod_ExtSus_GOCRYPTO
            var_frm = New frm_Service_Pod_ExtSus_GOCRYPTO
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...58947686890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - EXTERNAL - SOLVEVO"
    Public Sub StartOption_SERVIS_EXTERNAL_SOLVEVO()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' The SOLVEVO settings form fills itself through DisplayCurrentConfig before being
            ' shown.
            Dim var_frm As frm_Service_Pod_ExtSus_SOLVEVO
            var_frm = New frm_Service_Pod_ExtSus_SOLVEVO
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...58957686890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - EXTERNAL - QR KOD CJENIK"
    Public Sub StartOption_SERVIS_EXTERNAL_QR_KOD_CJENIK()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' The QR-code price list form fills itself through DisplayCurrentConfig before being
            ' shown.
            Dim var_frm As frm_Service_Pod_ExtSus_CJENIK_QRKOD
            var_frm = New frm_Service_Pod_ExtSus_CJENIK_QRKOD
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...5867474890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - EXTERNAL - M2PAY"

    Public Sub StartOption_SERVIS_EXTERNAL_KARTICE_M2PAY()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            Dim var_frm As frm_Service_Pod_ExtSus_Kartice_M2PAY_Main
            var_frm = New frm_Service_Pod_ExtSus_Kartice_M2PAY_Main
            ' Unlike the DisplayCurrentConfig handlers, this form is handed the shared
            ' varConfig_M2PAY object through InitCurrentConfig, so what it shows comes from that
            ' object.
            Call var_frm.InitCurrentConfig(varConfig_M2PAY)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...64564650" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub StartOption_SERVIS_EXTERNAL_KARTICE_M2PAY_RAD()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            Dim var_frm As frm_Service_Pod_ExtSus_Kartice_M2PAY_Rad
            var_frm = New frm_Service_Pod_ExtSus_Kartice_M2PAY_Rad
            ' The M2PAY_Rad form loads its own settings instead of being handed varConfig_M2PAY as
            ' the main M2PAY form is.
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...648856550" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    'ZAGREB POSLOVNICA - 16.10.2018
    Public Sub StartOption_SERVIS_EXTERNAL_IZVJESTAJI_KARTICE_M2PAY()
        Try
            ' memFrm_Izvj_SelectPeriod is not created here but reused, and its chosen days are
            ' read from var_SelectedDay_Start and var_SelectedDay_End after it closes.
            memFrm_Izvj_SelectPeriod.ShowDialog()

            ' Any result other than OK leaves Param_Input_1, Param_Input_2 and the worker
            ' untouched, so nothing runs.
            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                'ZAGREB POSLOVNICA - 16.10.2018
                'od
                Dim new_dt_Start As System.DateTime
                new_dt_Start = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                ' The start is cut back to 00:00:00 and the end is pushed to 23:59:59, so both
                ' chosen days are covered whole. Picking the 3rd to the 5th gives the 3rd at
                ' 00:00:00 through the 5th at 23:59:59, and picking one day for both gives that
                ' single full day.
                Param_Input_1 = New DateTime(new_dt_Start.Year, new_dt_Start.Month, new_dt_Start.Day, 0, 0, 0)

                'do
                Dim new_dt_End As System.DateTime
                new_dt_End = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                Param_Input_2 = New DateTime(new_dt_End.Year, new_dt_End.Month, new_dt_End.Day, 23, 59, 59)

                ' Switches the control to its wait view before the work starts, so the user sees
                ' it while the worker runs.
                SetView_PLEASE_WAIT()

                'pozovi background worker
                Current_BWindex = 600    'POSLOVNICE 3.7.2020.
                ' A fresh BackgroundWorker is created for each run, so a previous instance that is
                ' still busy cannot make RunWorkerAsync throw.
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()

            End If

        Catch ex As Exception
            Throw New Exception("Throw...64564645" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "SERVIS - EXTERNAL - KNJIGOVODSTVO IZVJESTAJI"
    Public Sub StartOption_SERVIS_EXTERNAL_KNJIGOVODSTVO_IZVJESTAJI()
        'ispisi mi trenutni konfig i pitaj da li zeli td ga promijeni
        Try
            ' The accounting-reports form loads its current config before it is shown modally.
            Dim var_frm As frm_Service_Pod_ExtKnj_KNJIG_IZVJESTAJI_MAIN
            var_frm = New frm_Service_Pod_ExtKnj_KNJIG_IZVJESTAJI_MAIN
            Call var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...6459645540" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - IDENTIFIKACIJA KASE"
    Public Sub StartOption_SERVIS_PODESAVANJE_IDENTIFIKACIJA_KASE()

        Try
            ' No period is asked for here. The wait view is shown, and the worker starts at once
            ' after its index is set, in the same order as the report handlers.
            SetView_PLEASE_WAIT()
            Current_BWindex = 512   'SERVIS_IDENTIFIKACIJA_KASE
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            Throw New Exception("Throw...22337683" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - NIVO_CIJENA_NAZIVI"
    Public Sub StartOption_SERVIS_PODESAVANJE_NIVO_CIJENA_NAZIVI()
        Try
            ' The price-level names form loads its current config, then blocks until it is closed.
            Dim var_frm As frm_Service_Pod_Rest_NIVO_CIJENA_Nazivi
            var_frm = New frm_Service_Pod_Rest_NIVO_CIJENA_Nazivi
            var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...5677430092" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - NIVO_CIJENA_POSTAVKE"
    Public Sub StartOption_SERVIS_PODESAVANJE_NIVO_CIJENA_POSTAVKE()
        Try
            ' The price-level settings form loads its current config, then blocks until it is
            ' closed.
            Dim var_frm As frm_Service_Pod_Rest_NIVO_CIJENA_Postavke
            var_frm = New frm_Service_Pod_Rest_NIVO_CIJENA_Postavke
            var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...566730092" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - DJELATNIK"
    Public Sub StartOption_SERVIS_PODESAVANJE_DJELATNIK()
        Try

            Dim var_frm As frm_Service_Pod_Rada_PRAVA_RADA
            ' The same PRAVA_RADA form type serves both this handler and the VODITELJ handler; the
            ' string passed to the constructor is the only difference between them.
            var_frm = New frm_Service_Pod_Rada_PRAVA_RADA(str_frmDjelatnik_Status_DJELATNIK)
            var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...22330090" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - VODITELJ"
    Public Sub StartOption_SERVIS_PODESAVANJE_VODITELJ()
        Try

            Dim var_frm As frm_Service_Pod_Rada_PRAVA_RADA
            ' Same form type as the DJELATNIK handler, built with str_frmDjelatnik_Status_VODITELJ
            ' instead.
            var_frm = New frm_Service_Pod_Rada_PRAVA_RADA(str_frmDjelatnik_Status_VODITELJ)
            var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...22337890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - RADNO VRIJEME"
    Public Sub StartOption_SERVIS_PODESAVANJE_RADNO_VRIJEME()
        Try
            Dim var_frm As frm_Service_Pod_Dod_RADNO_VRIJEME
            var_frm = New frm_Service_Pod_Dod_RADNO_VRIJEME
            ' The working-hours form is handed the shared varConfig_RADNO_VRIJEME object through
            ' SetData before it is shown.
            var_frm.SetData(varConfig_RADNO_VRIJEME)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...235766775754" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - TABLICA ZA RACUN"
    Public Sub StartOption_SERVIS_PODESAVANJE_TABLICA_ZA_RACUN()
        Try
            Dim var_frm As frm_Service_Pod_Rada_RACUNI_TABLICA
            var_frm = New frm_Service_Pod_Rada_RACUNI_TABLICA
            ' SetCurrentConfig takes no argument, so the table form gathers its own settings
            ' before display.
            var_frm.SetCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22757890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - NALJEPNICE"
    Public Sub StartOption_SERVIS_PODESAVANJE_NALJEPNICE()
        'nap:20110706
        Try
            Dim var_frm As frm_Service_Pod_Dod_NALJEPNICE
            var_frm = New frm_Service_Pod_Dod_NALJEPNICE
            ' The label settings form gathers its own settings through SetCurrentConfig before
            ' display.
            var_frm.SetCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22427890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - PREDEFINIRANE NAPOMENE"

    '#### ARTIKAL ####
    'nap:20100612
    Public Sub StartOption_SERVIS_PODESAVANJE_PREDEFINIRANE_NAPOMENE_ARTIKAL()
        Try
            Dim var_frm As Frm_PREDEF_NAPOMENE_ARTIKAL
            var_frm = New Frm_PREDEF_NAPOMENE_ARTIKAL
            ' Article notes and bill notes use separate form types and separate config objects;
            ' this one receives varConfig_PREDEF_NAPOMENE_ARTIKLI.
            var_frm.InitCurrentConfig(varConfig_PREDEF_NAPOMENE_ARTIKLI)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...27756560" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    '#### RACUN ####
    'nap:20100612
    Public Sub StartOption_SERVIS_PODESAVANJE_PREDEFINIRANE_NAPOMENE_RACUN()
        Try
            Dim var_frm As Frm_PREDEF_NAPOMENE_RACUN
            var_frm = New Frm_PREDEF_NAPOMENE_RACUN
            ' The bill-notes counterpart receives varConfig_PREDEF_NAPOMENE_RACUN.
            var_frm.InitCurrentConfig(varConfig_PREDEF_NAPOMENE_RACUN)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...278767890" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "SERVIS - PODESAVANJE - AUTO TASKING"
    Public Sub StartOption_SERVIS_PODESAVANJE_AUTO_TASKS()

        Try
            Dim var_TASK_List As cls_ser_TASK_List
            ' The task list is fetched from mod_TASK before the form is created and is passed in
            ' through SetData. A failure while fetching stops the dialog from opening and reaches
            ' the Catch.
            var_TASK_List = mod_TASK.mod_task_Get_TASK_ALL

            Dim var_frm As frm_Service_Pod_Dod_AUTO_TASK_List
            var_frm = New frm_Service_Pod_Dod_AUTO_TASK_List
            var_frm.SetData(var_TASK_List)
            var_frm.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...22453453450" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - PRILAGODJENE OPCIJE"
    Public Sub StartOption_SERVIS_CUSTOM_OPTIONS()
        Try
            Dim var_frm As frm_Service_Pod_Dod_PRILAGODENE_OPCIJE
            var_frm = New frm_Service_Pod_Dod_PRILAGODENE_OPCIJE
            ' The custom-options form is handed the shared varConfig_CUSTOM_OPTIONS object before
            ' it is shown.
            var_frm.SetData(varConfig_CUSTOM_OPTIONS)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...303455436" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - TOUCH ARTIKLI FILTRIRANA TOUCH GRUPA"
    Public Sub StartOption_SERVIS_TOUCH_ARTIKLI_FILTRIRANA_TOUCH_GRUPA()
        Try
            Dim var_frm As frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_FiltriranaTouchGrupa
            var_frm = New frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_FiltriranaTouchGrupa
            ' The filtered touch-group form fills itself through DisplayData before being shown.
            Call var_frm.DisplayData()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...37887577887" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - AZURIRANJE"
    ''' <summary>
    ''' Two-step flow. A wait form first fetches version text for WEB_VERZIJA_INFO. On OK that text
    ''' is parsed and shown in the update info form, on Abort the wait form's error message is
    ''' shown, and any other result ends the handler silently.
    ''' </summary>
    Public Sub StartOption_SERVIS_AZURIRANJE()
        'DOHVATI VERSIJU NA INTERNETU I DAJ KORISNIKU INICIJALNO POGLEDADA...AKO ZELI AZURIRAT AKO NE NEMA PROBLEMA

        Try

            'dohvati string instalacije iterneta
            Dim frm0 As frm_Pub_WAIT_BW_MAIN
            frm0 = New frm_Pub_WAIT_BW_MAIN
            frm0.enum_IndexDBAction = mod_CONSTANTS.Enum_DB_Wait.WEB_VERZIJA_INFO
            frm0.ShowDialog()

            If (frm0.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                Dim var_STRING_RESULT As String
                ' CType to String throws if ResObj holds a non-string object, and the Catch below
                ' then wraps that error.
                var_STRING_RESULT = CType(frm0.ResObj, String)

                'prebaci mi stringove u objekt
                Dim var_VER_FULL As cls_ser_VERSION_Full
                ' The raw text is turned into a cls_ser_VERSION_Full by mod_UPDATE before any
                ' update info is displayed.
                var_VER_FULL = mod_UPDATE.mod_version_update_Get_VERSION_FULL_From_TXT(var_STRING_RESULT)

                'pokazi osnovne info o AZURIRANJU
                Dim var_frm As frm_Service_Info_AZURIRANJE_Main
                var_frm = New frm_Service_Info_AZURIRANJE_Main
                var_frm.SetData(var_VER_FULL)
                var_frm.ShowDialog()

            ElseIf (frm0.DialogResult = System.Windows.Forms.DialogResult.Abort) Then
                Dim frm_err As frm_Pub_MESSAGEBOX
                ' On Abort the wait form supplies its own error text in m_bw_ErrMess, and it is
                ' shown as an error box.
                frm_err = New frm_Pub_MESSAGEBOX(frm0.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
                frm_err.ShowDialog()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...3678547547" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub
#End Region

#Region "SERVIS - PODESAVANJE IZGLED RACUNA"
    Public Sub StartOption_SERVIS_PODESAVANJE_IZGLED_RACUNA()
        Try
            Dim var_frm As frm_Service_Pod_Izgled_RACUN
            var_frm = New frm_Service_Pod_Izgled_RACUN
            ' The receipt layout form loads its current config before being shown.
            var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22330091" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE IZGLED PONUDE"
    Public Sub StartOption_SERVIS_PODESAVANJE_IZGLED_PONUDE()
        Try
            Dim var_frm As frm_Service_Pod_Izgled_PONUDA
            var_frm = New frm_Service_Pod_Izgled_PONUDA
            ' The offer layout form loads its current config in the same way as the receipt
            ' layout.
            var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22330091" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE - TISKACI"

    Public Sub StartOption_SERVIS_PODESAVANJE_TISKACI()
        Try

            'pribavi objekt sa dostupnim tiskacima
            Dim var_OBJ_SYS_PRINTERI As cls_osn__LIST
            ' The printer list is read from the database first and given to the form's
            ' constructor, and the POS printer config follows through InitCurrentPrintConfig. A
            ' database failure here stops the dialog from opening.
            var_OBJ_SYS_PRINTERI = var_DatabaseObject.DBase_Get_SYS_PRINTERI

            'prosljedi taj objekt frm-u
            Dim var_frm As frm_Service_Pod_Ispis_PRINTER_RACUN_POS
            var_frm = New frm_Service_Pod_Ispis_PRINTER_RACUN_POS(var_OBJ_SYS_PRINTERI)
            var_frm.InitCurrentPrintConfig(varConfig_PRINTER_POS)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22330093" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - PODESAVANJE ISPISA"

    Public Sub StartOption_SERVIS_PODESAVANJE_ISPISA()
        Try
            Dim var_frm As frm_Service_Pod_Ispis_OPCIJE
            var_frm = New frm_Service_Pod_Ispis_OPCIJE
            ' The print options form loads its current config before being shown.
            var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22375493" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "SERVIS - PODESAVANJE - EXTERNI UREDJAJI - KARTICE DJELATNIKA"

    Public Sub StartOption_SERVIS_PODESAVANJE_KARTICE_DJELATNICI()
        Try
            Dim var_frm As frm_Service_Pod_ExtUre_KARTICE_DJELATNIK
            var_frm = New frm_Service_Pod_ExtUre_KARTICE_DJELATNIK
            ' The employee card reader form receives the shared varConfig_KARTICA_DJELATNIK
            ' object.
            var_frm.InitCurrentConfig(varConfig_KARTICA_DJELATNIK)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...445006574" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - LOG"
    Public Sub StartOption_SERVIS_LOG()
        Try
            ' Same period-then-worker sequence as the M2PAY card report, but the index selects the
            ' service log job.
            memFrm_Izvj_SelectPeriod.ShowDialog()

            If (memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK) Then
                'ZAGREB POSLOVNICA - 16.10.2018
                'od
                Dim new_dt_Start As System.DateTime
                new_dt_Start = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Param_Input_1 = New DateTime(new_dt_Start.Year, new_dt_Start.Month, new_dt_Start.Day, 0, 0, 0)

                'do
                Dim new_dt_End As System.DateTime
                new_dt_End = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                ' As in the card report, the range runs from the start day at 00:00:00 to the end
                ' day at 23:59:59.
                Param_Input_2 = New DateTime(new_dt_End.Year, new_dt_End.Month, new_dt_End.Day, 23, 59, 59)

                SetView_PLEASE_WAIT()

                'pozovi background worker
                Current_BWindex = 519 'DISPLAY_SERVIS_LOG_PERIOD
                bw_main = New System.ComponentModel.BackgroundWorker
                bw_main.RunWorkerAsync()

            End If
        Catch ex As Exception
            Throw New Exception("Throw...812100050" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub
#End Region

#Region "SERVIS - KALENDAR"
    Public Sub StartOption_SERVIS_KALENDAR()
        Try
            ' The calendar is a member form instance reused on each call, not created here.
            memFrm_Calendar.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22330079" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - KALKULATOR"
    Public Sub StartOption_SERVIS_KALKULATOR()
        Try
            ' The calculator is also a reused member form instance.
            memFrm_Calculator.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22330078" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - LICENCA - WORK"
    Public Sub StartOption_SERVIS_LICENCA_WORK()

        Try
            Dim var_frm As frm_Service_Info_LICENCA_Work
            var_frm = New frm_Service_Info_LICENCA_Work
            ' The work licence form is handed varConfig_LICENCE_WORK through SetData.
            var_frm.SetData(varConfig_LICENCE_WORK)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22330087" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub
#End Region

#Region "SERVIS - LICENCA - MAIN"
    Public Sub StartOption_SERVIS_LICENCA_MAIN()
        Try
            Dim var_frm As frm_Service_Info_LICENCA_Main
            ' The main licence form is built with Enum_DialogMode.VIEW_READONLY and then given
            ' varConfig_LICENCE_MAIN.
            var_frm = New frm_Service_Info_LICENCA_Main(Enum_DialogMode.VIEW_READONLY)
            var_frm.SetData(varConfig_LICENCE_MAIN)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22333487" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - O_PROGRAMU"
    Public Sub StartOption_SERVIS_O_PROGRAMU()
        Try
            Dim var_frm As frm_Service_Info_O_PROGRAMU
            var_frm = New frm_Service_Info_O_PROGRAMU
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22330088" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - UVJETI KORISTENJA"
    Public Sub StartOption_UVJETI_KORISTENJA()
        Try
            Dim var_frm As frm_Service_Info_UVJETI_KORISTENJA
            ' The constructor receives True, and the form is then shown without further data.
            var_frm = New frm_Service_Info_UVJETI_KORISTENJA(True)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...22333388" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - POSLOVNA GODINA"
    Public Sub StartOption_SERVIS_POSLOVNA_GODINA()
        Try
            Dim var_frm As frm_Dbase_DATABASE_List
            var_frm = New frm_Dbase_DATABASE_List()
            ' The list form gets the table of databases and the current settings together before
            ' it is shown.
            var_frm.DisplayData(var_Databases_DTable, var_Config_DBASE)
            var_frm.ShowDialog()

            'ra:10.08.2011
            'odaberi DBase sa liste
            If (var_frm.DialogResult = DialogResult.OK) Then
                ' Only OK together with a newly selected database changes anything; OK with the
                ' same database leaves the settings and the database object as they were.
                If (var_frm.IsNewDBselected) Then

                    ' The settings and var_DatabaseObject are replaced one after the other, so
                    ' later database calls go to the chosen database. The view is then refreshed,
                    ' and the main form recounts the unfiscalised bills for the new data.
                    var_Config_DBASE = var_frm.NewDBBSettings
                    var_DatabaseObject = New cls_db_DATABASE(var_Config_DBASE)
                    Call DisplayCurrentDBSettings(var_Config_DBASE)

                    'osvježi dnevni promet
                    memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()

                End If
            End If
        Catch ex As Exception
            Throw New Exception("Throw...065434392" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - DBASE - INFO"
    Public Sub StartOption_SERVIS_DBASE_INFO()
        Try
            Dim var_frm As frm_Dbase_DATABASE_Item
            var_frm = New frm_Dbase_DATABASE_Item
            ' The database info form is handed the current var_Config_DBASE.
            var_frm.SetData(var_Config_DBASE)
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...23432330092" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - DBASE - SQL SERVIS"
    Public Sub StartOption_SERVIS_DBASE_SQL_SERVIS()
        Try
            Dim var_frm As frm_Dbase_SQL_SERVER_SERVICE_Item
            var_frm = New frm_Dbase_SQL_SERVER_SERVICE_Item()
            ' The SQL server service form loads its current config before being shown.
            var_frm.DisplayCurrentConfig()
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...2343233455" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - DBASE - BACKUP BAK"
    Public Sub StartOption_SERVIS_DBASE_BACKUP_BAK()
        Try
            Dim var_frm As frm_Dbase_BACKUP_BAK_SETTINGS
            var_frm = New frm_Dbase_BACKUP_BAK_SETTINGS()
            ' The BAK backup settings form receives no data from this handler.
            var_frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...663890050" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - CSV BACKUP"
    Public Sub StartOption_SERVIS_CSV_BACKUP()
        Try
            Dim var_frm As frm_Dbase_BACKUP_CSV_SETTINGS
            var_frm = New frm_Dbase_BACKUP_CSV_SETTINGS()
            ' The CSV backup form receives no data, and its outcome is read back below from
            ' varConfig_CSV_BACKUP.
            var_frm.ShowDialog()

            'load timer info
            If (varConfig_CSV_BACKUP.CSV_Backup_AUTO = True) Then
                ' This runs whatever result the dialog returned, so the parent form's CSV timer
                ' follows the stored CSV_Backup_AUTO setting even after a cancel.
                var_parentForm.TimerBackup_CSV.Enabled = True
            Else
                var_parentForm.TimerBackup_CSV.Enabled = False
            End If
        Catch ex As Exception
            Throw New Exception("Throw...6785767570" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "SERVIS - DBASE - REINDEX"
    Public Sub StartOption_SERVIS_DBASE_REINDEX()
        Try
            Dim var_frm As frm_Pub_MESSAGEBOX

            ' Refresh and DoEvents let the control repaint before each modal box covers it, and
            ' the same pair is repeated before every later dialog here.
            Me.Refresh()
            Application.DoEvents()

            'A) POKRENI REINDEX PROCEDURU
            'JEL SIGURNO
            var_frm = New frm_Pub_MESSAGEBOX(str_UC_Admin_MsgBox_askDBase_Reindex, Enum_MessageBox.MSG_QUESTION)
            ' The reindex only proceeds when the user confirms with OK; any other answer ends the
            ' handler.
            var_frm.ShowDialog()
            If (var_frm.DialogResult = Windows.Forms.DialogResult.OK) Then
                Me.Refresh()
                Application.DoEvents()

                Dim frm1 As frm_Pub_WAIT_BW_MAIN
                frm1 = New frm_Pub_WAIT_BW_MAIN
                ' The wait form runs REINDEX_DB. OK leads to a success message, Abort shows the
                ' wait form's m_bw_ErrMess as an error, and any other result shows nothing.
                frm1.enum_IndexDBAction = Enum_DB_Wait.REINDEX_DB
                frm1.ShowDialog()
                If frm1.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    Me.Refresh()
                    Application.DoEvents()

                    'reci korisniku
                    var_frm = New frm_Pub_MESSAGEBOX(str_UC_Admin_MsgBox_Base_Reindex_OK, Enum_MessageBox.MSG_INFO)
                    var_frm.ShowDialog()

                ElseIf (frm1.DialogResult = Windows.Forms.DialogResult.Abort) Then
                    Dim frm_err As frm_Pub_MESSAGEBOX
                    ' The error box shows the wait form's own error text rather than an exception,
                    ' so a failed reindex does not reach the Catch.
                    frm_err = New frm_Pub_MESSAGEBOX(frm1.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
                    frm_err.ShowDialog()
                End If
            End If

        Catch ex As Exception
            Throw New Exception("Throw...665520050" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

End Class
