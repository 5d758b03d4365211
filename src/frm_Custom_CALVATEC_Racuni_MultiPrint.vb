Imports System.Threading

Public Class frm_Custom_CALVATEC_Racuni_MultiPrint

    '#### input/output
    Public var_CurrentObj As cls_preg_Racuni_POSEBNA_List       '###//variable that will hold our final informations

    '##### local variables
    Private FormCloseOK As Boolean = False
    ''' <summary>
    ''' The cancel flag is set on the UI thread and polled by the worker after each receipt.
    ''' </summary>
    Private FormTriedToClose As Boolean = False
    Private Thread_PRINT As Thread                          '###// odvojen thread (od GUI programa) koji obrađuje podatke i isppis računa
    Private Return_obj As New cls_main_RACUN
    Private PrintFailed As Boolean = False                  '###// set by the worker when the batch stops on an error

    Private v_count_TOTAL As Integer = 0
    Private v_count_CURRENT As Integer = 0



#Region "INIT"

    ''' <summary>
    ''' constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Try
            InitializeComponent()

            '######## SETUP GUI
            Call Display_GUI()

            '##### set all static strings
            Call SetAllStaticStrings()

        Catch ex As Exception
            ' Failures are logged with a distinct code and swallowed, so the form still opens.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' form load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Pregledi_MultiTisakRacuna_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            '###########################################################################
            '################## ISPIS RACUNA - ODVOJENI OD GUI PROGRAMA  ###############
            '###########################################################################

            '################### THREAD #########################
            Thread_PRINT = New Thread(New System.Threading.ThreadStart(AddressOf Start_PRINT_NEW_THREAD))
            ' The thread is started from Load, when the window handle exists, so the worker's
            ' BeginInvoke calls have a target.
            Thread_PRINT.Start()


        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' closing form event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Pregledi_MultiTisakRacuna_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try

            ' Only the worker's close callback sets FormCloseOK, so any close attempt by the user
            ' is refused and turned into a cancel request. The dialog closes once the worker
            ' notices the request.
            If FormCloseOK = False Then
                '##### if we got escape status and print is terminated - use this
                e.Cancel = True
                FormTriedToClose = True
                Exit Sub
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' escape key pressed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Pregledi_MultiTisakRacuna_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try

            ' KeyPreview is on, so Escape reaches the form whichever control has focus. It only
            ' requests a cancel; the worker still closes the form.
            If e.KeyCode = Keys.Escape Then
                FormTriedToClose = True
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "MAIN"

    ''' <summary>
    ''' sets data input object and list (temp) object
    ''' </summary>
    ''' <param name="in_Obj"></param>
    ''' <remarks></remarks>
    Public Sub SetData(ByVal in_Obj As cls_preg_Racuni_POSEBNA_List)
        Try

            var_CurrentObj = in_Obj                     '###//Datasource objekt


            '########## GUI SETUP
            UltraProgressBarMain.Value = 0
            lbl_currentBillNr.Text = ""
            ' The total is shown to the user and used as the progress denominator.
            v_count_TOTAL = var_CurrentObj.ListaRacuna_DTable.Rows.Count
            v_count_CURRENT = 0
            lbl_count_TOTAL.Text = v_count_TOTAL
            lbl_count_CURRENT.Text = v_count_CURRENT

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110004" & vbNewLine & ex.ToString)
        End Try


    End Sub


    ''' <summary>
    ''' All static form strings
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetAllStaticStrings()
        Try

            lbl_stat1.Text = str_frmPreg_MulPrint_LblStat_1
            lbl_stat2.Text = str_frmPreg_MulPrint_LblStat_2

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' start printing from new thread
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Start_PRINT_NEW_THREAD()
        Try
            Dim CNTR_Racun As Integer
            ' var_CurrentObj is read here on the worker thread, so SetData must be called before
            ' the form loads. An empty table prints nothing and closes the form at once.
            Dim var_count As Integer = var_CurrentObj.ListaRacuna_DTable.Rows.Count

            '############# MAIN LOOP ################
            For CNTR_Racun = 0 To var_count - 1

                '######## Objects
                Dim Obj_PrintClass As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                ' Rows are read by index, and each receipt is then reloaded from the database by
                ' its rz_id_pk value.
                Dim RACUN_DR As DataRow = var_CurrentObj.ListaRacuna_DTable.Rows(CNTR_Racun)   '###// racun koji se printa
                Dim RACUN_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(RACUN_DR.Item("rz_id_pk"))

                '######## setup new object (output)
                Dim obj_OUT_SaleObject As cls_main_RACUN = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(RACUN_ID)
                obj_OUT_SaleObject.IsCopy = True

                '######## Start Printing
                If varConfig_ALLOW_RACUN_PRINT = True Then
                    '####### use alternative print default
                    Obj_PrintClass.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, obj_OUT_SaleObject, Nothing, Nothing)
                End If

                '########## GUI display incremental
                Call CallDelegate_StartPrintBill(obj_OUT_SaleObject.Racun_Full_Nr)


                ' The cancel flag is checked after the receipt has printed and before the pause,
                ' so a cancel during the 3-second sleep still lets one more receipt print before
                ' the loop exits.
                If FormTriedToClose = True Then
                    Exit For
                End If

                '###### sleep
                Thread.Sleep(3000)

            Next


            '############## END - close form
            Call CallDelegate_CloseForm()

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110007" & vbNewLine & ex.ToString)
            PrintFailed = True
            ' The form must still be closed after a failure. Without this, FormCloseOK stays False
            ' and the dialog can never be closed.
            CallDelegate_CloseForm()
        End Try
    End Sub


#End Region


#Region "GUI"

    ''' <summary>
    ''' Display GUI
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_count_TOTAL)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_count_CURRENT)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_currentBillNr)

            Call SET_GUI_FORMS_ULTRA_PROGRESSBAR(UltraProgressBarMain)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel printing operation
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' The same cancel request as Escape or the close box.
            Me.FormTriedToClose = True
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("351142337" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region


#Region "CALLBACK"
    ''' <summary>
    ''' delegate if thread trys to change GUI state of Form from alternaive thread - alternative thread uses Invoke() and form state is changeable without error :)
    ''' </summary>
    ''' <remarks></remarks>
    Delegate Sub Delegate_DONE_ALL()
    Delegate Sub Delegate_StartPrintBill(ByVal BillNr As String)


    ''' <summary>
    ''' Starting print delegate
    ''' </summary>
    ''' <param name="inValue"></param>
    ''' <remarks></remarks>
    Public Sub CallDelegate_StartPrintBill(ByVal inValue As String)
        Try
            '##### we start here -------- and this event handled function runs on current thread
            Me.BeginInvoke(New Delegate_StartPrintBill(AddressOf EventHandler_StartPrintBill), New Object() {inValue})


        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110010" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' close delegate form (will close thread)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CallDelegate_CloseForm()
        Try
            '##### we start here -------- and this event handled function runs on current thread
            Me.BeginInvoke(New Delegate_DONE_ALL(AddressOf EventHandler_CloseForm))
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110011" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "EVENT HANDLERS"

    ''' <summary>
    ''' starting print bill
    ''' </summary>
    ''' <param name="inVal"></param>
    ''' <remarks></remarks>
    Public Sub EventHandler_StartPrintBill(ByVal inVal As String)
        Try
            v_count_CURRENT += 1
            ' This runs on the UI thread, so the counter is only ever changed there.
            lbl_count_CURRENT.Text = v_count_CURRENT

            If v_count_TOTAL <> 0 Then
                ' Percentage of receipts done, e.g. 3 of 8 gives 37.5, rounded when stored in the
                ' integer Value. The zero check avoids a division by zero.
                UltraProgressBarMain.Value = 100 * v_count_CURRENT / v_count_TOTAL
            End If

            lbl_currentBillNr.Text = inVal

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110012" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Form close allowed and close form successfull
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EventHandler_CloseForm()
        Try
            ' FormCloseOK must be set before DialogResult, because assigning DialogResult closes a
            ' modal dialog and FormClosing would otherwise cancel that close.
            Me.FormCloseOK = True
            If PrintFailed = True Then
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("35110013" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#End Region


End Class
