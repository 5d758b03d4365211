' Shows a modal menu of custom reports and CSV actions. Each button handler collects its inputs
' through modal dialogs: a shared period picker, query forms or a list selector. It then loads
' data through var_DatabaseObject or a wait form and passes the result to a report form with
' SetData before calling ShowDialog. Two handlers build the same CSV through
' frm_Custom_CALVATEC_Wait: one saves it where the user chooses, the other appends it to the
' configured folder, runs the configured batch file and shows a second wait form. Settings come
' from module-level values in mod_CUSTOM and varConfig_FISKALIZACIJA, and every method catches its
' own exceptions and shows the message in frm_Pub_MESSAGEBOX.
Imports Infragistics.Win.Misc
''' <summary>
''' Returns DialogResult.Cancel to its caller from both the Escape key and the cancel button; no
''' code here sets OK.
''' </summary>
Public Class frm_Custom_CALVATEC_Main


    ''' <summary>
    ''' Styles the buttons first and then lays them out. The layout runs by calling the resize
    ''' handler directly, because otherwise it only runs when panel_buttons raises Resize. Passing
    ''' Nothing works because the handler reads neither argument.
    ''' </summary>
    Public Sub New()
        'Inicijalizacija komponenti i forme

        Try

            ' InitializeComponent must come first, because Display_GUI and the layout code use the
            ' controls it creates.
            Me.InitializeComponent()

            'GUI
            Me.Display_GUI()

            'LISTENER ZA DUŽINU PANELA SA GUMBIMA, MIJENJANJE POZICIJE I VISINE GUMBOVA
            Me.panel_buttons_Resize(Nothing, Nothing)
            'ENDDDD: LISTENER ZA DUŽINU PANELA SA GUMBIMA, MIJENJANJE POZICIJE I VISINE GUMBOVA


        Catch ex As Exception
            ' A failure in any step is shown as an error and the constructor still returns, so the
            ' form can appear with buttons not yet styled or placed.
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try


    End Sub

    ''' <summary>
    ''' Copies the current module settings into four labels once per load, so later changes to those
    ''' values only show after the form is loaded again.
    ''' </summary>
    Private Sub frm_Custom_CALVATEC_Main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            Me.lbl_profitni_centar.Text = mod_CUSTOM.mod_custom_CALVATEC_PROFITNI_CENTAR
            Me.lbl_def_folder.Text = mod_CUSTOM.mod_custom_CALVATEC_DEFAULT_FOLDER
            Me.lbl_backup_bat.Text = mod_CUSTOM.mod_custom_CALVATEC_BACKUP_BAT
            Me.lbl_nap_uredaj.Text = mod_CUSTOM.mod_custom_CALVATEC_NAPLATNI_UREDAJ

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub
    Private Sub frm_Custom_Calvatec_MAIN_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            ' Setting DialogResult on a form shown with ShowDialog closes it, so Escape acts like
            ' the cancel button; other keys do nothing.
            If e.KeyCode = System.Windows.Forms.Keys.Escape Then Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Stacks the eleven buttons from top to bottom with equal heights and a fixed 4-pixel gap,
    ''' based on the current height of panel_buttons.
    ''' </summary>
    Private Sub panel_buttons_Resize(sender As System.Object, e As System.EventArgs) Handles panel_buttons.Resize

        Try

            'LISTENER DA SE OVISNO O VISINI FORME PROMIJENI VISINA GUMBA I RAZMAK
            Dim razmak As Integer = 4
            ' max_gumbi is the number of slots and matches the eleven buttons placed below, so a
            ' new button needs a higher count and its own slot.
            Dim max_gumbi As Integer = 11

            Dim sirina_panela As Integer = Me.panel_buttons.Height
            ' The height left after ten gaps is divided by eleven. For a panel 500 high, (500 -
            ' 40) / 11 = 41.8, which CInt rounds to 42. The stack then reaches 11 * 42 + 40 = 502,
            ' so the total can differ from the panel height by a few pixels because of rounding.
            Dim visina_gumba As Integer = CInt((sirina_panela - (max_gumbi - 1) * razmak) / max_gumbi)

            Me.UltraButton_ListaRacuna_GrupaArtikala.Height = visina_gumba
            Me.UltraButton_StavkeRacuna_GrupaArtikala.Height = visina_gumba
            Me.UltraButton_Primke_Lista.Height = visina_gumba

            Me.UltraButton_Create_CSV.Height = visina_gumba
            Me.UltraButton_Prijenos_CSV.Height = visina_gumba

            Me.UltraButton_RUC.Height = visina_gumba
            Me.UltraButton_PRODAJA_PO_SATIMA.Height = visina_gumba

            Me.UltraButton_KNJIGA_POPISA.Height = visina_gumba
            Me.UltraButton_SPEC_LISTA_RACUNA.Height = visina_gumba
            Me.UltraButton_PROMET_PO_PLACANJIMA.Height = visina_gumba

            Me.UltraButton_Cancel.Height = visina_gumba


            ' Only the vertical position changes, and each button keeps its designer X. Slot n
            ' starts at n * (visina_gumba + razmak), so with height 42 the tops fall at 0, 46, 92
            ' and so on, up to 460 for the cancel button. This slot order, not the order of calls
            ' in Display_GUI, decides the order on screen.
            Me.UltraButton_ListaRacuna_GrupaArtikala.Location = New Point(Me.UltraButton_ListaRacuna_GrupaArtikala.Location.X, 0)
            Me.UltraButton_StavkeRacuna_GrupaArtikala.Location = New Point(Me.UltraButton_StavkeRacuna_GrupaArtikala.Location.X, visina_gumba + razmak)
            Me.UltraButton_Primke_Lista.Location = New Point(Me.UltraButton_Primke_Lista.Location.X, 2 * visina_gumba + 2 * razmak)
            Me.UltraButton_RUC.Location = New Point(Me.UltraButton_RUC.Location.X, 3 * visina_gumba + 3 * razmak)
            Me.UltraButton_PRODAJA_PO_SATIMA.Location = New Point(Me.UltraButton_PRODAJA_PO_SATIMA.Location.X, 4 * visina_gumba + 4 * razmak)
            Me.UltraButton_KNJIGA_POPISA.Location = New Point(Me.UltraButton_KNJIGA_POPISA.Location.X, 5 * visina_gumba + 5 * razmak)
            Me.UltraButton_SPEC_LISTA_RACUNA.Location = New Point(Me.UltraButton_SPEC_LISTA_RACUNA.Location.X, 6 * visina_gumba + 6 * razmak)
            Me.UltraButton_PROMET_PO_PLACANJIMA.Location = New Point(Me.UltraButton_PROMET_PO_PLACANJIMA.Location.X, 7 * visina_gumba + 7 * razmak)
            Me.UltraButton_Create_CSV.Location = New Point(Me.UltraButton_Create_CSV.Location.X, 8 * visina_gumba + 8 * razmak)
            Me.UltraButton_Prijenos_CSV.Location = New Point(Me.UltraButton_Prijenos_CSV.Location.X, 9 * visina_gumba + 9 * razmak)
            Me.UltraButton_Cancel.Location = New Point(Me.UltraButton_Cancel.Location.X, 10 * visina_gumba + 10 * razmak)
            'ENDDD: LISTENER DA SE OVISNO O VISINI FORME PROMIJENI VISINA GUMBA I RAZMAK

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try


    End Sub

    ''' <summary>
    ''' Applies the shared button styling from mod_GUI_MAIN to each of the eleven buttons, so a
    ''' button added to the panel also needs a call here to match the others.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Create_CSV)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Prijenos_CSV)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_RUC)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_PRODAJA_PO_SATIMA)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_KNJIGA_POPISA)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_SPEC_LISTA_RACUNA)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_PROMET_PO_PLACANJIMA)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Primke_Lista)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_ListaRacuna_GrupaArtikala)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_StavkeRacuna_GrupaArtikala)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Exports the CSV for a user-chosen period to a user-chosen file. The steps are: period
    ''' picker, fetch through the wait form, empty check, save dialog, write. Cancelling the picker
    ''' or the save dialog ends the handler without writing anything.
    ''' </summary>
    Private Sub UltraButton_Create_CSV_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Create_CSV.Click

        Try

            'IZBOR PERIODA
            memFrm_Izvj_SelectPeriod.ShowDialog()
            ' memFrm_Izvj_SelectPeriod is not created here; this form shows the same instance from
            ' several handlers and reads its DialogResult and selected days right after it closes.
            If memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then


                Dim work_start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                Dim work_end As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'CSV
                Dim varObjCSV As New cls_custom_CALVATEC_CSV
                ' Times are widened to whole days. A pick from 14:30 on one day to 09:10 two days
                ' later becomes 00:00:00 on the first day through 23:59:59 on the last.
                varObjCSV.selDay_START = New DateTime(work_start.Year, work_start.Month, work_start.Day, 0, 0, 0)
                varObjCSV.selDay_END = New DateTime(work_end.Year, work_end.Month, work_end.Day, 23, 59, 59)

                'GET CSV WAIT
                Dim tmpWaitFrm As New frm_Custom_CALVATEC_Wait(1, "DOHVAĆANJE CALVATEC CSV DATOTEKE U TIJEKU, PRIČEKAJTE", varObjCSV)
                tmpWaitFrm.ShowDialog()
                ' Repaints this form and processes pending messages, so the area left by the
                ' closed dialog is redrawn before the next dialog or message appears.
                Me.Refresh()
                Application.DoEvents()

                ' CHECK RESULT
                If tmpWaitFrm.Var_ErrorDescription = "" Then


                    ' CType expects the result to be this CSV type. Another type raises
                    ' InvalidCastException and a Nothing result fails on DTable_CSV; both errors
                    ' end up in the outer Catch.
                    Dim CSVObj As cls_custom_CALVATEC_CSV = CType(tmpWaitFrm.v_ResultObj, cls_custom_CALVATEC_CSV)
                    ' With no rows the user gets an error and the handler returns before any save
                    ' dialog opens.
                    If CSVObj.DTable_CSV.Rows.Count = 0 Then
                        Dim tmp_mess As String = "Akcija nije dozvoljena! Ne postoji ni jedan račun za odabrano razdoblje!"
                        Dim MessageBoxFrm As New frm_Pub_MESSAGEBOX(tmp_mess, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                        MessageBoxFrm.ShowDialog()
                        Exit Sub
                    End If

                    'SAVE FILE
                    Dim SaveFileDialog1 As New System.Windows.Forms.SaveFileDialog
                    ' Only the *.csv filter is offered, and FilterIndex 1 selects it.
                    SaveFileDialog1.Filter = "Blue POS CSV File(*.csv)|*.csv"
                    SaveFileDialog1.FilterIndex = 1

                    'SET SAVE PATH
                    If mod_custom_CALVATEC_DEFAULT_FOLDER <> "" Then
                        SaveFileDialog1.InitialDirectory = mod_custom_CALVATEC_DEFAULT_FOLDER
                    End If
                    'END SET SAVE PATH

                    SaveFileDialog1.RestoreDirectory = True
                    'GET NAME OF CSV FILE
                    Dim File_Name As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim

                    ' The proposed name joins v_PoslProstor, v_NapUredaj, the date as yyMMdd and
                    ' the time as HHmm with underscores. For example, values "P P1" and "2" at
                    ' 14:05 give PP1_2_<yyMMdd>_1405.csv once spaces are removed. The result is
                    ' then passed through mod_public_Check_And_CorrectFileName before it is used.
                    File_Name &= "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim
                    File_Name &= "_" & Now.ToString("yyMMdd")
                    File_Name &= "_" & Now.ToString("HHmm")
                    File_Name &= ".csv"
                    File_Name = File_Name.Replace(" ", "")
                    File_Name = mod_PUBLIC_FUNCTIONS.mod_public_Check_And_CorrectFileName(File_Name)
                    SaveFileDialog1.FileName = File_Name


                    ' The user may change the name and folder in the dialog; only OK leads to
                    ' writing the file.
                    If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                        Me.Refresh()
                        Application.DoEvents()

                        'SAVE FILE

                        Dim SaveFileStream As System.IO.StreamWriter = Nothing

                        ' Errors while opening, writing or closing are shown by the Catch below,
                        ' so the success message only appears when all three completed.
                        Try

                            ' The second argument False replaces any existing content of the
                            ' chosen file. Code page 1250 (Windows Central European)
                            ' is used, not UTF-8.
                            SaveFileStream = New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(1250))
                            ' Finally disposes the writer even when Write throws, so the file
                            ' handle is released before the error is shown.
                            Try
                                ' The full text from Get_CSV_String is written in one call.
                                SaveFileStream.Write(CSVObj.Get_CSV_String)
                                ' A failure while closing goes to the error message below.
                                SaveFileStream.Close()
                            Finally
                                SaveFileStream.Dispose()
                            End Try
                            'MESSAGE
                            Dim message_box As New frm_Pub_MESSAGEBOX("Akcija kreiranja CSV datoteke " & SaveFileDialog1.FileName & " uspješno završena.", mod_CONSTANTS.Enum_MessageBox.MSG_INFO)
                            message_box.ShowDialog()

                        Catch ex As Exception
                            Dim message_box As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                            message_box.ShowDialog()
                        End Try
                        'END SAVE FILE

                    End If

                Else
                    ' A non-empty description from the wait form is shown as the error, and
                    ' nothing is saved.
                    Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(tmpWaitFrm.Var_ErrorDescription, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    tmpMessageBox.ShowDialog()
                End If
                'END CHECK RESULT
            End If

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Transfers today's CSV without asking for a period or a file name. It checks working hours,
    ''' fetches today's data, appends it to a file in the configured folder, runs the configured
    ''' batch file and shows a second wait form.
    ''' </summary>
    Private Sub UltraButton_Prijenos_CSV_Click(sender As Object, e As System.EventArgs) Handles UltraButton_Prijenos_CSV.Click
        Try

            Dim tmp_all As String

            'PROVJERA RADNO VRIJEME
            tmp_all = mod_PUBLIC_FUNCTIONS.mod_public_Check_RadnoVrijeme_Errors()
            ' When the working-hours check returns an empty string, the user gets a warning
            ' question in maroon with white text, and any answer other than OK ends the transfer.
            ' A non-empty result skips the question and the transfer continues.
            If tmp_all = "" Then
                Dim messageBoxFrm As New frm_Pub_MESSAGEBOX("Prijenos CSV datoteke je unutar radnog vremena! Da li želite nastaviti?", mod_CONSTANTS.Enum_MessageBox.MSG_QUESTION)
                messageBoxFrm.BackColor = Color.Maroon
                messageBoxFrm.lbl_message.ForeColor = Color.White

                messageBoxFrm.ShowDialog()

                If messageBoxFrm.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Else

            End If
            'END PROVJERA RADNO VRIJEME


            'CSV
            Dim varObjCSV As New cls_custom_CALVATEC_CSV
            ' The period is fixed to the current calendar day, from 00:00:00 to 23:59:59, taken
            ' from Now at the moment of the click.
            varObjCSV.selDay_START = New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 0)
            varObjCSV.selDay_END = New DateTime(Now.Year, Now.Month, Now.Day, 23, 59, 59)

            'GET CSV WAIT
            Dim tmpWaitFrm As New frm_Custom_CALVATEC_Wait(1, "DOHVAĆANJE CALVATEC CSV DATOTEKE U TIJEKU, PRIČEKAJTE", varObjCSV)
            tmpWaitFrm.ShowDialog()
            Me.Refresh()
            Application.DoEvents()

            ' CHECK RESULT
            If tmpWaitFrm.Var_ErrorDescription = "" Then


                Dim CSVObj As cls_custom_CALVATEC_CSV = CType(tmpWaitFrm.v_ResultObj, cls_custom_CALVATEC_CSV)
                If CSVObj.DTable_CSV.Rows.Count = 0 Then
                    Dim tmp_mess As String = "Akcija nije dozvoljena! Ne postoji ni jedan račun za odabrano razdoblje!"
                    Dim MessageBoxFrm As New frm_Pub_MESSAGEBOX(tmp_mess, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    MessageBoxFrm.ShowDialog()
                    Exit Sub
                End If

                'GET NAME OF CSV FILE
                Dim File_Name As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim
                ' The name is built as in the export handler, with the time to the minute. Because
                ' the file is opened for appending, two transfers in the same minute write both
                ' copies into one file.
                File_Name &= "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim
                File_Name &= "_" & Now.ToString("yyMMdd")
                File_Name &= "_" & Now.ToString("HHmm")
                File_Name &= ".csv"
                File_Name = File_Name.Replace(" ", "")
                File_Name = mod_PUBLIC_FUNCTIONS.mod_public_Check_And_CorrectFileName(File_Name)

                'SAVE FILE
                Dim SaveFileStream As System.IO.StreamWriter = Nothing

                Try

                    ' The folder setting is joined to the name with no separator added, so it must
                    ' end in a path separator for the file to land inside that folder. An empty
                    ' setting writes into the process's current directory. True appends to an
                    ' existing file, and code page 1250 matches the export handler.
                    SaveFileStream = New System.IO.StreamWriter(mod_custom_CALVATEC_DEFAULT_FOLDER & File_Name, True, System.Text.Encoding.GetEncoding(1250))
                    Try
                        SaveFileStream.Write(CSVObj.Get_CSV_String)
                        SaveFileStream.Close()
                    Finally
                        SaveFileStream.Dispose()
                    End Try

                    'IZVRŠI BACKUP BAT
                    If mod_custom_CALVATEC_BACKUP_BAT <> "" Then
                        System.Diagnostics.Process.Start(mod_custom_CALVATEC_BACKUP_BAT)
                    End If

                    'WAIT FORM
                    Dim WaitForm As New frm_Custom_CALVATEC_Wait(2, "PRIJENOS CALVATEC CSV DATOTEKE U TIJEKU, PRIČEKAJTE", Nothing)
                    WaitForm.ShowDialog()
                    'END WAIT FORM

                    Me.Refresh()
                    Application.DoEvents()

                    'MESSAGE
                    Dim message_box As New frm_Pub_MESSAGEBOX("Akcija prijenosa CSV datoteke uspješno završena.", mod_CONSTANTS.Enum_MessageBox.MSG_INFO)
                    message_box.ShowDialog()

                Catch ex As Exception
                    Dim message_box As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    message_box.ShowDialog()
                End Try
                'END SAVE FILE



            Else
                Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(tmpWaitFrm.Var_ErrorDescription, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                tmpMessageBox.ShowDialog()
            End If
            'END CHECK RESULT


        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The query form supplies the criteria and the active article list is attached.
    ''' Fill_Result_DTable is called and the progress wait form receives the prepared object. The
    ''' wait form's result object is what the report form displays.
    ''' </summary>
    Private Sub UltraButton_RUC_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_RUC.Click
        Try

            'INPUT QUERY
            Dim frm_Report_Query As New frm_Skladiste_Report_RUC_Query
            frm_Report_Query.ShowDialog()
            If frm_Report_Query.DialogResult = System.Windows.Forms.DialogResult.OK Then


                Dim RUC_Query As cls_sklad_REPORT_Ruc_Query = frm_Report_Query.SelQueryObject

                'GET FULL LIST OF ARTIKLE
                Dim List_Artikli As New cls_osn_ARTIKAL_List
                ' Filters on ar_is_active equal to 1. The list object returned by the database
                ' call replaces the one that carried the criteria.
                List_Artikli.Query_ar_is_active = 1
                List_Artikli = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(List_Artikli)

                'FILLING OBJECT
                Dim RUC_Object As New cls_sklad_REPORT_Ruc
                RUC_Object.Query_Obj = RUC_Query
                RUC_Object.DTable_Artikli_FULL = List_Artikli.Lista_DTable
                ' Query_Obj and DTable_Artikli_FULL are assigned first, and then
                ' Fill_Result_DTable runs on this thread before the wait form opens.
                RUC_Object.Fill_Result_DTable()


                'GET WAIT FORM
                Dim tmpWaitFrm As New frm_Pub_WAIT_BW_PROGRESS(mod_CONSTANTS.Enum_DB_Wait_With_Progress.RUC_CALVATEC, var_DatabaseObject, str_UC_Admin_WaitMsg_RUC, RUC_Object)
                tmpWaitFrm.ShowDialog()
                Me.Refresh()
                Application.DoEvents()

                'CHECK RESULT
                If tmpWaitFrm.Var_ErrorDescription = "" Then

                    'POPULATE OVER ASSEMBLY DATA 
                    Dim tmp_Ruc_Object As New cls_sklad_REPORT_Ruc
                    tmp_Ruc_Object = CType(tmpWaitFrm.v_ResultObj, cls_sklad_REPORT_Ruc)

                    Dim READ_Ruc_FORM As New frm_Custom_CALVATEC_Ruc
                    READ_Ruc_FORM.SetData(tmp_Ruc_Object)
                    READ_Ruc_FORM.ShowDialog()

                Else
                    Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(tmpWaitFrm.Var_ErrorDescription, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    tmpMessageBox.ShowDialog()
                End If
                'END CHECK RESULT

            End If
            'END QUERY


        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Runs DBase_Izvjesca_Get_PRODAJA_ARTIKALA_PO_SATIMA directly on this thread, with no wait
    ''' form, for whole days of the chosen period, and hands the result to its form.
    ''' </summary>
    Private Sub UltraButton_PRODAJA_PO_SATIMA_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_PRODAJA_PO_SATIMA.Click

        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim work_start As DateTime
                Dim work_end As DateTime

                'SET DATE START/END
                work_start = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                work_end = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                work_start = New DateTime(work_start.Year, work_start.Month, work_start.Day, 0, 0, 0)
                work_end = New DateTime(work_end.Year, work_end.Month, work_end.Day, 23, 59, 59)

                Dim Prodaja_Artikala_PoSatima As cls_izvj_Rest_PRODAJA_PO_SATIMA = var_DatabaseObject.DBase_Izvjesca_Get_PRODAJA_ARTIKALA_PO_SATIMA(work_start, work_end)
                Dim frm_PRODAJA_PoSatima As New frm_Izvj_Rest_PRODAJA_PO_SATIMA
                frm_PRODAJA_PoSatima.SetData(Prodaja_Artikala_PoSatima)
                frm_PRODAJA_PoSatima.ShowDialog()
            End If

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The user picks an article group from a list loaded fresh from the database on each click,
    ''' then a period. Cancelling either dialog ends the handler without a query.
    ''' </summary>
    Private Sub UltraButton_ListaRacuna_GrupaArtikala_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_ListaRacuna_GrupaArtikala.Click

        Try
            'INPUT QUERY
            Dim frm_Query As New cls_preg_Racuni_POSEBNA_Query

            'GET LIST OF GRUPA ARTIKALA
            Dim Grupa_Artikala_List As New cls_osn_GRUPA_ARTIKALA_List
            Grupa_Artikala_List.Lista_DTable = var_DatabaseObject.DBase_Get_GRUPA_ARTIKALA
            Grupa_Artikala_List.Lista_DView = Grupa_Artikala_List.Lista_DTable.DefaultView

            'SELECT GRUPA ARTIKALA
            Dim frm_Selection As New frm_Pub_LIST_SELECT_MEDIUM
            frm_Selection.enum_FormSelectMedData = mod_CONSTANTS.Enum_SelectListMedium.GRUPE_ARTIKALA
            frm_Selection.SetData(Grupa_Artikala_List.Lista_DView)
            frm_Selection.ShowDialog()
            If frm_Selection.DialogResult = System.Windows.Forms.DialogResult.OK Then

                'GRUPA ARTIKALA
                frm_Query.var_UseArtikalGrupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(frm_Selection.sel_Row.Cells("ga_id_pk").Value)
                frm_Query.var_UseArtikalGrupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(frm_Selection.sel_Row.Cells("ga_name").Value)


                'DATUMI
                memFrm_Izvj_SelectPeriod.ShowDialog()
                If memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    Dim work_start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                    Dim work_end As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                    frm_Query.var_UseTime_Start = New DateTime(work_start.Year, work_start.Month, work_start.Day, 0, 0, 0)
                    frm_Query.var_UseTime_End = New DateTime(work_end.Year, work_end.Month, work_end.Day, 23, 59, 59)

                    ' The query object carries the group and the whole-day period. The special
                    ' list handler further down uses the same database call with a query built by
                    ' its own form.
                    Dim race_list As cls_preg_Racuni_POSEBNA_List = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_POSEBNO(frm_Query)

                    Dim READ_RacunView As New frm_Custom_CALVATEC_Racuni_Zaglavlje_Grupa_Lista

                    READ_RacunView.SetData(race_list)
                    READ_RacunView.ShowDialog()

                End If
            End If

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Same selection flow as the handler above, but the criteria object is a
    ''' cls_custom_CALVATEC_RACUNI_STAVKE, and the database call returns a filled object of that
    ''' same type for the list form.
    ''' </summary>
    Private Sub UltraButton_StavkeRacuna_GrupaArtikala_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_StavkeRacuna_GrupaArtikala.Click
        Try

            'INPUT QUERY
            Dim frm_Query As New cls_custom_CALVATEC_RACUNI_STAVKE

            'GET LIST OF GRUPA ARTIKALA
            Dim Grupa_Artikala_List As New cls_osn_GRUPA_ARTIKALA_List
            Grupa_Artikala_List.Lista_DTable = var_DatabaseObject.DBase_Get_GRUPA_ARTIKALA
            Grupa_Artikala_List.Lista_DView = Grupa_Artikala_List.Lista_DTable.DefaultView

            'SELECT GRUPA ARTIKALA
            Dim frm_Selection As New frm_Pub_LIST_SELECT_MEDIUM
            frm_Selection.enum_FormSelectMedData = mod_CONSTANTS.Enum_SelectListMedium.GRUPE_ARTIKALA
            frm_Selection.SetData(Grupa_Artikala_List.Lista_DView)
            frm_Selection.ShowDialog()
            If frm_Selection.DialogResult = System.Windows.Forms.DialogResult.OK Then

                'GRUPA ARTIKALA
                frm_Query.Grupa_Artikala_ID = mod_convert_data_DB_To_APP_Get_INTEGER(frm_Selection.sel_Row.Cells("ga_id_pk").Value)
                frm_Query.Grupa_Artikala_NAME = mod_convert_data_DB_To_APP_Get_TEXT(frm_Selection.sel_Row.Cells("ga_name").Value)

                'DATUMI
                memFrm_Izvj_SelectPeriod.ShowDialog()
                If memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    Dim work_start As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                    Dim work_end As DateTime = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                    frm_Query.DateStart = New DateTime(work_start.Year, work_start.Month, work_start.Day, 0, 0, 0)
                    frm_Query.DateEnd = New DateTime(work_end.Year, work_end.Month, work_end.Day, 23, 59, 59)


                    Dim race_list As cls_custom_CALVATEC_RACUNI_STAVKE = var_DatabaseObject.DBase_CUSTOM_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA(frm_Query)

                    Dim READ_RacunView As New frm_Custom_CALVATEC_Racuni_Stavke_Grupa_Lista

                    READ_RacunView.SetData(race_list)
                    READ_RacunView.ShowDialog()

                End If
            End If

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the PRIMKA list for whole days of the chosen period, adds one computed column and then
    ''' shows the list form.
    ''' </summary>
    Private Sub UltraButton_Primke_Lista_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Primke_Lista.Click
        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim work_start As DateTime
                Dim work_end As DateTime

                'SET DATE START/END
                work_start = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                work_end = memFrm_Izvj_SelectPeriod.var_SelectedDay_End


                'GET OBJECT
                'DEFINE QUERY OBJECT
                Dim Query_Object As New cls_sklad_PRIMKA_Query
                'DATE
                Query_Object.DateStart = New DateTime(work_start.Year, work_start.Month, work_start.Day, 0, 0, 0)
                Query_Object.DateEnd = New DateTime(work_end.Year, work_end.Month, work_end.Day, 23, 59, 59)
                'DOBAVLJAC
                Query_Object.Dobavljac_ID = -1
                Query_Object.Dobavljac_Name = ""
                'BROJ
                Query_Object.Broj = ""

                Dim TempList As cls_sklad_PRIMKA_List = var_DatabaseObject.DBase_Skladiste_Get_PRIMKE_LIST(Query_Object)

                'DODAJ POLJE ZA PRODAJNU MARŽU
                TempList.PrimkeDTable.Columns.Add("add_marza_value", Type.GetType("System.Double"))
                ' Each row costs one more database call, DBase_Skladiste_Get_PRIMKA_BY_ID with the
                ' row's pr_id_pk, so a period with 50 rows makes 51 calls in total, all on this
                ' thread. Get_Marza_Total of the loaded item becomes the row's add_marza_value.
                For Each row As DataRow In TempList.PrimkeDTable.Rows

                    'GET DATA FROM DB FOR THIS PRIMKA
                    Dim Primka_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(row("pr_id_pk"))
                    Dim primka_obj As cls_sklad_PRIMKA_Item = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_BY_ID(Primka_ID)
                    row("add_marza_value") = primka_obj.Get_Marza_Total

                Next

                'LISTA PRIMKI
                Dim READ_PrimkaView As New frm_Custom_CALVATEC_Primke_Lista
                READ_PrimkaView.SetData(TempList)
                READ_PrimkaView.ShowDialog()

            End If

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The whole-day period goes straight to DBase_Skladiste_Get_KNJIGA_POPISA, and
    ''' frm_Skladiste_Report_KNJIGA_POPISA shows the result.
    ''' </summary>
    Private Sub UltraButton_KNJIGA_POPISA_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_KNJIGA_POPISA.Click

        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim work_start As DateTime
                Dim work_end As DateTime

                'SET DATE START/END
                work_start = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                work_end = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                work_start = New DateTime(work_start.Year, work_start.Month, work_start.Day, 0, 0, 0)
                work_end = New DateTime(work_end.Year, work_end.Month, work_end.Day, 23, 59, 59)

                'GET OBJECT
                Dim Report_Object As cls_sklad_REPORT_Knjiga_Popisa = var_DatabaseObject.DBase_Skladiste_Get_KNJIGA_POPISA(work_start, work_end)

                'OUTPUT

                Dim READ_KnjigaPopisa As New frm_Skladiste_Report_KNJIGA_POPISA
                READ_KnjigaPopisa.SetData(Report_Object)
                READ_KnjigaPopisa.ShowDialog()

            End If

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try

    End Sub


    ''' <summary>
    ''' The criteria, including any dates, come from SelQueryObject of
    ''' frm_Pregledi_RACUN_List_Special_Query rather than from the shared period picker, so no
    ''' whole-day widening happens here.
    ''' </summary>
    Private Sub UltraButton_SPEC_LISTA_RACUNA_Click(sender As Object, e As System.EventArgs) Handles UltraButton_SPEC_LISTA_RACUNA.Click

        Try

            'INPUT QUERY
            Dim frm_Report_Query As New frm_Pregledi_RACUN_List_Special_Query
            frm_Report_Query.ShowDialog()
            If frm_Report_Query.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim Pregledi_Racuna_Query As cls_preg_Racuni_POSEBNA_Query
                Dim pregled_racuna_list As cls_preg_Racuni_POSEBNA_List


                Pregledi_Racuna_Query = frm_Report_Query.SelQueryObject

                pregled_racuna_list = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_POSEBNO(Pregledi_Racuna_Query)

                Dim READ_Racun As New frm_Pregledi_RACUN_List_Special
                READ_Racun.SetData(pregled_racuna_list)
                READ_Racun.ShowDialog()


            End If
            'END QUERY

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' The whole-day period is passed to DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA on this
    ''' thread, and the result goes to frm_Custom_CALVATEC_FinIzvj_PoPlacanjima.
    ''' </summary>
    Private Sub UltraButton_PROMET_PO_PLACANJIMA_Click(sender As Object, e As System.EventArgs) Handles UltraButton_PROMET_PO_PLACANJIMA.Click

        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim work_start As DateTime
                Dim work_end As DateTime

                'SET DATE START/END
                work_start = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                work_end = memFrm_Izvj_SelectPeriod.var_SelectedDay_End
                work_start = New DateTime(work_start.Year, work_start.Month, work_start.Day, 0, 0, 0)
                work_end = New DateTime(work_end.Year, work_end.Month, work_end.Day, 23, 59, 59)

                'GET OBJECT
                'REPORT
                Dim FinIzvj_Object As cls_izvj_Fin_VRSTE_PLACANJA

                FinIzvj_Object = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(work_start, work_end)
                Dim READ_LocalIzvjesce As New frm_Custom_CALVATEC_FinIzvj_PoPlacanjima
                READ_LocalIzvjesce.SetData(FinIzvj_Object)
                READ_LocalIzvjesce.ShowDialog()

            End If

        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the dialog with Cancel, the same result the Escape key gives in the KeyDown handler.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try

            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel


        Catch ex As Exception
            Dim tmpMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            tmpMessageBox.ShowDialog()
        End Try
    End Sub
End Class
