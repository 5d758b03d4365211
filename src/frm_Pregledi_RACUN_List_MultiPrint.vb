''' <summary>
''' A progress dialog that reprints a list of bills on a background thread. The caller passes the
''' list through SetData, and loading the form starts a worker thread that walks the first table of
''' that data set row by row. For each row it loads the full bill by its key, flags it as a copy and
''' prints it if printing is allowed. After each bill it posts a progress update to the UI thread,
''' then pauses for a configured delay. Escape, the Cancel button or any attempt to close the form
''' only sets a flag that the worker checks after each bill. The form can close only once the worker
''' posts the close call, which sets the dialog result to OK, or to Abort after an exception.
''' </summary>
Public Class frm_Pregledi_RACUN_List_MultiPrint
    'IN
    Public var_CurrentObj As cls_preg_Racuni_DETALJNA_List

    'INTERNAL
    Private FormCloseOK As Boolean = False
    ''' <summary>
    ''' Set on the UI thread by Escape, Cancel or a cancelled close, and read by the worker after
    ''' each bill, so a stop request takes effect only after the bill being printed has been sent.
    ''' </summary>
    Private FormTriedToClose As Boolean = False

    ''' <summary>
    ''' These delegate signatures match EventHandler_StartPrintBill and EventHandler_CloseForm, so
    ''' the worker thread can post them to the UI thread through BeginInvoke.
    ''' </summary>
    Delegate Sub Delegate_StartPrintBill(ByVal BillNr As String)
    Delegate Sub Delegate_DONE_ALL()

    Private Thread_PRINT As Threading.Thread

    Private Return_obj As New cls_main_RACUN
    ''' <summary>
    ''' Set only in the worker's Catch block; EventHandler_CloseForm turns it into
    ''' DialogResult.Abort.
    ''' </summary>
    Private PrintFailed As Boolean = False

    ''' <summary>
    ''' Count of rows in the first table, captured in SetData; the progress bar divides by it.
    ''' </summary>
    Private v_count_TOTAL As Integer = 0
    Private v_count_CURRENT As Integer = 0

    'NORMAL--------------------------------------------------------------------------------------------------------------
    Public Sub New()
        'IN THIS SUB NO mod_LANGUAGE STRINGS SHOUD BE PUT, BECAUSE IT WILL STOP THE DLL AND INVOKE TO GO ON THE FORM!
        Try
            ' Dieser Aufruf ist für den Designer erforderlich.
            InitializeComponent()
            ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110000" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pregledi_MultiTisakRacuna_Load(sender As Object, e As EventArgs) Handles Me.Load
        'IN THIS SUB NO mod_LANGUAGE STRINGS SHOUD BE PUT, BECAUSE IT WILL STOP THE DLL AND INVOKE TO GO ON THE FORM!
        Try
            ' SetData must already have run: the worker reads var_CurrentObj at once, and a
            ' missing object raises an exception that ends in an Abort close.
            Thread_PRINT = New Threading.Thread(AddressOf Start_PRINT_NEW_THREAD)
            Thread_PRINT.Start()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110001" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pregledi_MultiTisakRacuna_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If FormCloseOK Then
                'CLOSE FORM
            Else
                ' A user close is refused here, and the worker is asked to stop; the real close
                ' comes later through EventHandler_CloseForm once FormCloseOK is set.
                e.Cancel = True
                FormTriedToClose = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110002" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pregledi_MultiTisakRacuna_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                FormTriedToClose = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110003" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    'DATA AND STRINGS----------------------------------------------------------------------------------------------------
    Public Sub SetData(ByVal in_Obj As cls_preg_Racuni_DETALJNA_List)
        Try
            'VARIABLES
            var_CurrentObj = in_Obj

            'GUI
            UltraProgressBarMain.Value = 0
            lbl_currentBillNr.Text = ""

            'MAX COUNT
            v_count_TOTAL = in_Obj.ListaRacuna_DSet.Tables(0).Rows.Count
            ' Reset so a second SetData call restarts the progress count at zero.
            v_count_CURRENT = 0

            lbl_count_TOTAL.Text = v_count_TOTAL
            lbl_count_CURRENT.Text = v_count_CURRENT

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110004" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            'LABELS
            Me.Text = str_frmPreg_MulPrint_Caption
            lbl_main.Text = str_frmPreg_MulPrint_LblMain
            lbl_stat1.Text = str_frmPreg_MulPrint_LblStat_1
            lbl_stat2.Text = str_frmPreg_MulPrint_LblStat_2

            lab_F_options.Text = str_frmPreg_MulPrint_Foption
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110005" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    'PRINT---------------------------------------------------------------------------------------------------------------
    Public Sub Start_PRINT_NEW_THREAD()
        Try
            Dim i As Integer
            ' The row count is read again here rather than taken from v_count_TOTAL, so the loop
            ' follows the data set itself.
            Dim Max As Integer = var_CurrentObj.ListaRacuna_DSet.Tables(0).Rows.Count

            Dim CurrentPrintPOS As cls_print_PRINTER_POS
            Dim CurrentDataRow As System.Data.DataRow
            Dim CurrentRacunID As Integer
            Dim CurrentDataR As cls_main_RACUN

            'OPEN
            For i = 0 To Max - 1
                'INITIATE OBJECT
                CurrentPrintPOS = New cls_print_PRINTER_POS(varConfig_PRINTER_POS)

                'READ ITEM IN DATASET
                CurrentDataRow = var_CurrentObj.ListaRacuna_DSet.Tables(0).Rows(i)

                'GET KEY
                CurrentRacunID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(CurrentDataRow.Item("rz_id_pk"))
                'GET REAL OBJECT
                CurrentDataR = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(CurrentRacunID)
                ' Only the fetched bill object is marked as a copy; the row in the list is not
                ' changed.
                CurrentDataR.IsCopy = True

                'PRINT
                If varConfig_ALLOW_RACUN_PRINT Then
                    ' A new printer object is built from the POS printer configuration for every
                    ' bill. When bill printing is disabled, the loop still runs, updates progress
                    ' and pauses.
                    CurrentPrintPOS.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, CurrentDataR, Nothing, Nothing)
                End If
                'CALL TO CHANGE LABELS
                CallDelegate_StartPrintBill(CurrentDataR.Racun_Full_Nr)

                'CHECK FOR ESC
                If FormTriedToClose Then
                    ' Leaving the loop skips the pause but still reaches CallDelegate_CloseForm,
                    ' so a stopped run closes with DialogResult.OK.
                    Exit For
                End If

                'TIME TO SLEEP
                Threading.Thread.Sleep(varConfig_PRINT_OPTIONS.Config_AUTOPRINT_SLEEP_LISTA_RACUNA * 1000)
            Next

            'FORM OK TO CLOSE
            CallDelegate_CloseForm()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110007" & ControlChars.NewLine & ex.ToString)
            ' Any exception ends the whole batch. The flag is set before the close is posted, so
            ' the handler sees it and returns Abort.
            PrintFailed = True
            CallDelegate_CloseForm() 'exception
        End Try
    End Sub

    'GUI LOOKS-----------------------------------------------------------------------------------------------------------
    Private Sub Display_GUI()
        Try
            'FORM LOOKS
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            'LABELS
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_count_TOTAL)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_count_CURRENT)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_currentBillNr)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_PROGRESSBAR(UltraProgressBarMain)

            'FUNCTION BUTTONS
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' On the PC program type, the Cancel button is hidden and the F-options label is shown
            ' instead; other types show the button and hide the label.
            If mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'HERE SHOW
                UltraButton_Cancel.Visible = False
                lab_F_options.Visible = True
            Else
                UltraButton_Cancel.Visible = True
                lab_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110008" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    'CLICKED BUTTONS/MENUS----------------------------------------------------------------------------------------------
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            FormTriedToClose = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("351142337" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    'CALL CHANGE OF LABELS ETC--------------------------------------------------------------------------------------------
    Public Sub CallDelegate_StartPrintBill(ByVal inValue As String)
        Try
            Dim Delg As New Delegate_StartPrintBill(AddressOf EventHandler_StartPrintBill)
            ' BeginInvoke queues the update on the UI thread and returns at once, so the worker
            ' goes on to its pause without waiting for the labels to redraw.
            Me.BeginInvoke(Delg, inValue)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110010" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub


    Public Sub CallDelegate_CloseForm()
        Try
            Dim Delg As New Delegate_DONE_ALL(AddressOf EventHandler_CloseForm)
            Me.BeginInvoke(Delg)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110011" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    'EVENT HANDLERS
    Public Sub EventHandler_StartPrintBill(ByVal inVal As String)
        Try
            'GUI
            v_count_CURRENT += 1
            lbl_count_CURRENT.Text = v_count_CURRENT
            If v_count_TOTAL <> 0 Then
                ' Gives a percentage. For example, 3 of 4 bills gives 75, and 1 of 3 gives 33.33,
                ' which is rounded when stored in the bar's integer value. The zero check guards
                ' against an empty list.
                UltraProgressBarMain.Value = 100 * (v_count_CURRENT / v_count_TOTAL)
            End If

            lbl_currentBillNr.Text = inVal

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110012" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

    Public Sub EventHandler_CloseForm()
        Try
            ' This must be set before DialogResult, because setting the result of a modal form
            ' starts a close, and FormClosing would cancel it while the flag is still false.
            FormCloseOK = True
            If PrintFailed Then
                Me.DialogResult = DialogResult.Abort
            Else
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110013" & ControlChars.NewLine & ex.ToString)
        End Try
    End Sub

End Class
