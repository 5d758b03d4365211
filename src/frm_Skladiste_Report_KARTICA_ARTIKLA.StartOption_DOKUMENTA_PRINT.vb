' Handles the menu actions of the article-card report form: opening the document behind the
' selected grid row for editing or viewing, and printing or exporting the report. Both document
' methods read Dokument_Type_ID and Dokument_ID from the active row of UltraGrid_Main and branch
' on the type number. Types 0, 1, 3, 4 and 5 open the matching warehouse dialog, and type 2 is a
' RACUN. StartOption_PRINT asks for an output through frm_Pub_PRINT_SELECT and forwards to one of
' five output methods, each of which passes CurrentObj with the PRINT_SKLADISTE_KARTICA_ARTIKLA
' index. Every method catches its own exceptions and logs them, so no exception reaches the
' caller.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_Report_KARTICA_ARTIKLA
    Inherits System.Windows.Forms.Form
    '-----------------------------------------------------------------------------------------------------------
    '   VARIJABLE
    '-----------------------------------------------------------------------------------------------------------


    'zavrseno -standard
    Public Sub StartOption_Graf_RIGHT_ALL()
        Try
            ' Sets the X axis scroll position of UltraChart_Main to 1. Any exception here is only
            ' written to the error log, and the user sees nothing.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 1
        Catch ex As Exception
            ' Each method tags its log entry with its own distinct numeric prefix, so entries from
            ' different menu actions can be told apart in the log file.
            mod_log_ErrorFileWrite("73903022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA_DOKUMENTA()
        Try
            ' Without an active grid row the method does nothing and shows no message.
            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                Dim ItemGridRed As Infragistics.Win.UltraWinGrid.UltraGridRow
                ItemGridRed = UltraGrid_Main.ActiveRow
                Dim TMP_Dok_INT_Type As Integer
                ' The document type number chosen here picks the branch below. Any number not
                ' handled falls into the empty Case Else.
                TMP_Dok_INT_Type = mod_convert_data_DB_To_APP_Get_INTEGER(ItemGridRed.Cells("Dokument_Type_ID").Value)
                Dim TMP_Dok_ID As String
                ' TMP_Dok_ID is declared as String but filled from the integer converter, so the
                ' number is held as text (42 becomes "42"). It is passed to the database calls in
                ' that form.
                TMP_Dok_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ItemGridRed.Cells("Dokument_ID").Value)
                '-----------------------------------------------------------------------------------------------------------
                '   DIALOG MODE
                '-----------------------------------------------------------------------------------------------------------
                Select Case TMP_Dok_INT_Type
                    '-----------------------------------------------------------------------------------------------------------
                    '    POCETNO STANJE
                    '-----------------------------------------------------------------------------------------------------------
                    Case 0
                        Dim TMP_Item_List As cls_sklad_POCETNO_STANJE_List
                        ' Case 0 does not use Dokument_ID. It loads the whole POCETNO STANJE list
                        ' and opens it in VIEW_EDIT mode.
                        TMP_Item_List = var_DatabaseObject.DBase_Skladiste_Get_POCETNO_STANJE()

                        Dim TMP_DialogForm As New frm_Skladiste_POCETNO_STANJE_List(Enum_DialogMode.VIEW_EDIT)
                        TMP_DialogForm.SetData(TMP_Item_List)
                        TMP_DialogForm.ShowDialog()

                        ' Refresh and DoEvents let the form repaint after the modal dialog closes,
                        ' before Reload_DATA rereads the grid so edits made in the dialog appear.
                        Me.Refresh()
                        Application.DoEvents()
                        Reload_DATA()
                        '-----------------------------------------------------------------------------------------------------------
                        '   ZAVRSNI RACUN
                        '-----------------------------------------------------------------------------------------------------------
                    Case 2
                        ' Type 2 cannot be edited from here. Only an error message is shown, and
                        ' no reload follows.
                        Dim nFORM As New frm_Pub_MESSAGEBOX(frm_MatKartica_MsgBox_Error_IzmjenaDnevnogPrometa_NijeMoguca, Enum_MessageBox.MSG_ERROR)
                        nFORM.ShowDialog()
                        '-----------------------------------------------------------------------------------------------------------
                        '   PRIMKA
                        '-----------------------------------------------------------------------------------------------------------
                    Case 1
                        Dim TMP_Write_Mode As Integer
                        ' Editing goes ahead only when Set_PRIMKA_WRITE_MODE returns 1. Any other
                        ' return shows the IZMJENA_NOT_OK message and opens no dialog.
                        TMP_Write_Mode = var_DatabaseObject.DBase_Skladiste_Set_PRIMKA_WRITE_MODE(TMP_Dok_ID)

                        If TMP_Write_Mode = 1 Then
                            Dim TMP_Item As cls_sklad_PRIMKA_Item
                            ' The dialog receives the object from Get_PRIMKA_INIT rather than one
                            ' loaded by Dokument_ID. The ID of that object is what gets read back
                            ' after the dialog closes.
                            TMP_Item = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_INIT

                            Dim TMP_Dialog As New frm_Skladiste_PRIMKA_Item
                            TMP_Dialog.enum_FormMode = Enum_DialogMode.VIEW_EDIT
                            TMP_Dialog.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                            TMP_Dialog.SetData(TMP_Item)
                            TMP_Dialog.ShowDialog()

                            Me.Refresh()
                            Application.DoEvents()
                            Dim TMP_PRIMKA As cls_sklad_PRIMKA_Item
                            ' Rereads the document by TMP_Item.ID after the dialog closes. The
                            ' code treats an ID of -1 on the result as "nothing stored" and skips
                            ' the update.
                            TMP_PRIMKA = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_BY_ID(TMP_Item.ID)

                            If TMP_PRIMKA.ID <> -1 Then
                                ' Proknjizeno is set to True and written back whenever the reread
                                ' finds a document. The dialog's outcome is not checked, so this
                                ' runs even if the user closed without saving.
                                TMP_PRIMKA.Proknjizeno = True
                                var_DatabaseObject.DBase_Skladiste_Update_PRIMKA(TMP_PRIMKA)
                            End If

                            ' The grid is reloaded on every path where write mode was granted,
                            ' whether or not the update ran.
                            Reload_DATA()
                        Else
                            Dim nFORM As New frm_Pub_MESSAGEBOX(frm_Sklad_List_PrimIzdat_Primke_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                            nFORM.ShowDialog()
                        End If
                        '-----------------------------------------------------------------------------------------------------------
                        '   INVENTURA
                        '-----------------------------------------------------------------------------------------------------------
                    Case 4
                        Dim TMP_Write_Mode As Integer
                        ' INVENTURA follows the same write-mode, dialog, reread and
                        ' mark-as-Proknjizeno sequence as PRIMKA, using its own database calls and
                        ' its own NOT_OK message.
                        TMP_Write_Mode = var_DatabaseObject.DBase_Skladiste_Set_INVENTURA_WRITE_MODE(TMP_Dok_ID)

                        If TMP_Write_Mode = 1 Then
                            Dim TMP_Item As cls_sklad_INVENTURA_Item
                            TMP_Item = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_INIT

                            Dim TMP_Dialog As New frm_Skladiste_INVENTURA_Item
                            TMP_Dialog.enum_FormMode = Enum_DialogMode.VIEW_EDIT
                            TMP_Dialog.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                            TMP_Dialog.SetData(TMP_Item)
                            TMP_Dialog.ShowDialog()

                            Me.Refresh()
                            Application.DoEvents()
                            Dim TMP_INVENTURA As cls_sklad_INVENTURA_Item
                            TMP_INVENTURA = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_BY_ID(TMP_Item.ID)

                            If TMP_INVENTURA.ID <> -1 Then
                                TMP_INVENTURA.Proknjizeno = True
                                var_DatabaseObject.DBase_Skladiste_Update_INVENTURA(TMP_INVENTURA)
                            End If

                            Reload_DATA()
                        Else
                            Dim nFORM As New frm_Pub_MESSAGEBOX(frm_inventura_List_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                            nFORM.ShowDialog()
                        End If
                        '-----------------------------------------------------------------------------------------------------------
                        '   IZDATNICA
                        '-----------------------------------------------------------------------------------------------------------
                    Case 3
                        Dim TMP_Write_Mode As Integer
                        ' IZDATNICA uses the same sequence again. Only write-mode result 1 opens
                        ' the dialog; any other value shows the IZDATNICA message.
                        TMP_Write_Mode = var_DatabaseObject.DBase_Skladiste_Set_IZDATNICA_WRITE_MODE(TMP_Dok_ID)

                        If TMP_Write_Mode = 1 Then
                            Dim TMP_Item As cls_sklad_IZDATNICA_Item
                            TMP_Item = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICA_INIT

                            Dim TMP_Dialog As New frm_Skladiste_IZDATNICA_Item
                            TMP_Dialog.enum_FormMode = Enum_DialogMode.VIEW_EDIT
                            TMP_Dialog.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                            TMP_Dialog.SetData(TMP_Item)
                            TMP_Dialog.ShowDialog()

                            Me.Refresh()
                            Application.DoEvents()
                            Dim TMP_IZDATNICA As cls_sklad_IZDATNICA_Item
                            TMP_IZDATNICA = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICA_BY_ID(TMP_Item.ID)

                            If TMP_IZDATNICA.ID <> -1 Then
                                TMP_IZDATNICA.Proknjizeno = True
                                var_DatabaseObject.DBase_Skladiste_Update_IZDATNICA(TMP_IZDATNICA)
                            End If

                            Reload_DATA()
                        Else
                            Dim nFORM As New frm_Pub_MESSAGEBOX(frm_Sklad_List_PrimIzdat_Izdatnica_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                            nFORM.ShowDialog()
                        End If
                        '-----------------------------------------------------------------------------------------------------------
                        '   Z.POV.NAK
                        '-----------------------------------------------------------------------------------------------------------
                    Case 5
                        Dim TMP_Write_Mode As Integer
                        ' ZPC uses the same sequence, except the VIEW_EDIT mode is passed as
                        ' SetData's second argument instead of through enum_FormMode.
                        TMP_Write_Mode = var_DatabaseObject.DBase_Skladiste_Set_ZPC_WRITE_MODE(TMP_Dok_ID)

                        If TMP_Write_Mode = 1 Then
                            Dim TMP_Item As cls_sklad_ZPC_Item
                            TMP_Item = var_DatabaseObject.DBase_Skladiste_Get_ZPC_INIT()

                            Dim TMP_Dialog As New frm_Skladiste_ZPC_Item
                            TMP_Dialog.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                            TMP_Dialog.SetData(TMP_Item, Enum_DialogMode.VIEW_EDIT)
                            TMP_Dialog.ShowDialog()

                            Me.Refresh()
                            Application.DoEvents()
                            Dim TMP_ZPC As cls_sklad_ZPC_Item
                            TMP_ZPC = var_DatabaseObject.DBase_Skladiste_Get_ZPC_BY_ID(TMP_Item.ID)

                            If TMP_ZPC.ID <> -1 Then
                                TMP_ZPC.Proknjizeno = True
                                var_DatabaseObject.DBase_Skladiste_Update_ZPC(TMP_ZPC)
                            End If

                            Reload_DATA()
                        Else
                            Dim nFORM As New frm_Pub_MESSAGEBOX(frm_Sklad_List_ZPC_MsgBox_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                            nFORM.ShowDialog()
                        End If
                    ' Document types other than 0 to 5 are ignored without any message.
                    Case Else

                End Select
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("445500763410" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_DETALJI_DOKUMENTA()
        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                Dim ItemGridRed As Infragistics.Win.UltraWinGrid.UltraGridRow
                ItemGridRed = UltraGrid_Main.ActiveRow
                Dim TMP_Dok_INT_Type As Integer
                ' This method reads the row the same way as the edit method, but every branch
                ' opens read-only. Nothing is written or reloaded afterwards.
                TMP_Dok_INT_Type = mod_convert_data_DB_To_APP_Get_INTEGER(ItemGridRed.Cells("Dokument_Type_ID").Value)
                Dim TMP_Dok_ID As String
                TMP_Dok_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ItemGridRed.Cells("Dokument_ID").Value)
                '-----------------------------------------------------------------------------------------------------------
                '   DIALOG MODE
                '-----------------------------------------------------------------------------------------------------------
                Select Case TMP_Dok_INT_Type
                    '-----------------------------------------------------------------------------------------------------------
                    '    POCETNO STANJE
                    '-----------------------------------------------------------------------------------------------------------
                    Case 0
                        Dim TMP_Item_List As cls_sklad_POCETNO_STANJE_List
                        ' As in edit mode, Case 0 loads the whole POCETNO STANJE list regardless
                        ' of Dokument_ID, this time with VIEW_READONLY.
                        TMP_Item_List = var_DatabaseObject.DBase_Skladiste_Get_POCETNO_STANJE()

                        Dim TMP_DialogForm As New frm_Skladiste_POCETNO_STANJE_List(Enum_DialogMode.VIEW_READONLY)
                        TMP_DialogForm.SetData(TMP_Item_List)
                        TMP_DialogForm.ShowDialog()
                        '-----------------------------------------------------------------------------------------------------------
                        '   ZAVRSNI RACUN
                        '-----------------------------------------------------------------------------------------------------------
                    Case 2
                        Dim TMP_DATA_OBJ As cls_main_RACUN
                        ' Unlike the edit method, type 2 can be viewed. The RACUN is loaded by
                        ' Dokument_ID through the Pregledi call and shown in its own form.
                        TMP_DATA_OBJ = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(TMP_Dok_ID)

                        Dim nFORM As New frm_Pregledi_RACUN_Item()
                        nFORM.SetData(TMP_DATA_OBJ)
                        nFORM.ShowDialog()
                        '-----------------------------------------------------------------------------------------------------------
                        '   PRIMKA
                        '-----------------------------------------------------------------------------------------------------------
                    Case 1
                        Dim TMP_Item As cls_sklad_PRIMKA_Item
                        ' Viewing loads the document directly by Dokument_ID, with no write-mode
                        ' request, because the dialog is read-only.
                        TMP_Item = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_BY_ID(TMP_Dok_ID)

                        Dim TMP_Dialog As New frm_Skladiste_PRIMKA_Item
                        TMP_Dialog.enum_FormMode = Enum_DialogMode.VIEW_READONLY
                        TMP_Dialog.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                        TMP_Dialog.SetData(TMP_Item)
                        TMP_Dialog.ShowDialog()
                        '-----------------------------------------------------------------------------------------------------------
                        '   INVENTURA
                        '-----------------------------------------------------------------------------------------------------------
                    Case 4
                        Dim TMP_Item As cls_sklad_INVENTURA_Item
                        TMP_Item = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_BY_ID(TMP_Dok_ID)

                        Dim TMP_Dialog As New frm_Skladiste_INVENTURA_Item
                        TMP_Dialog.enum_FormMode = Enum_DialogMode.VIEW_READONLY
                        TMP_Dialog.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                        TMP_Dialog.SetData(TMP_Item)
                        TMP_Dialog.ShowDialog()
                        '-----------------------------------------------------------------------------------------------------------
                        '   IZDATNICA
                        '-----------------------------------------------------------------------------------------------------------
                    Case 3
                        Dim TMP_Item As cls_sklad_IZDATNICA_Item
                        TMP_Item = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICA_BY_ID(TMP_Dok_ID)

                        Dim TMP_Dialog As New frm_Skladiste_IZDATNICA_Item
                        TMP_Dialog.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                        TMP_Dialog.enum_FormMode = Enum_DialogMode.VIEW_READONLY
                        TMP_Dialog.SetData(TMP_Item)
                        TMP_Dialog.ShowDialog()

                        '-----------------------------------------------------------------------------------------------------------
                        '   Z.POV.NAK
                        '-----------------------------------------------------------------------------------------------------------
                    Case 5
                        Dim TMP_Item As cls_sklad_ZPC_Item
                        TMP_Item = var_DatabaseObject.DBase_Skladiste_Get_ZPC_BY_ID(TMP_Dok_ID)

                        Dim TMP_Dialog As New frm_Skladiste_ZPC_Item
                        TMP_Dialog.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                        ' For ZPC the read-only mode is again passed through SetData rather than
                        ' enum_FormMode.
                        TMP_Dialog.SetData(TMP_Item, Enum_DialogMode.VIEW_READONLY)
                        TMP_Dialog.ShowDialog()

                    Case Else

                End Select
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("445675464510" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    '   PRINT
    '-----------------------------------------------------------------------------------------------------------
    Public Sub StartOption_PRINT()
        Try
            '-----------------------------------------------------------------------------------------------------------
            '   Show dialog print select
            '-----------------------------------------------------------------------------------------------------------
            Dim TMP_Dialog As New frm_Pub_PRINT_SELECT()
            ' The selection dialog is modal, so v_Selected_Index is read only after the user
            ' closes it.
            TMP_Dialog.ShowDialog()
            Me.Refresh()
            ' DoEvents lets the form repaint behind the closed dialog before a possibly slow print
            ' or export starts.
            System.Windows.Forms.Application.DoEvents()
            '-----------------------------------------------------------------------------------------------------------
            '   set PRINT
            '-----------------------------------------------------------------------------------------------------------
            Select Case TMP_Dialog.v_Selected_Index
                ' Choices 1 to 5 map to POS print, A4 print, PDF, Excel and email in that order.
                ' Any other index does nothing.
                Case 1
                    StartOption_PRINT_POS()
                Case 2
                    StartOption_PRINT_A4()
                Case 3
                    StartOption_CREATE_PDF()
                Case 4
                    StartOption_CREATE_EXCEL()
                Case 5
                    StartOption_EMAIL_SEND()
                Case Else

            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("44550076700" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print form is built with the configured POS printer and
            ' CurrentObj.var_period_FIN_SALDO. It then receives the report object and print index
            ' before it is shown.
            Dim FORM_Print As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, CurrentObj.var_period_FIN_SALDO)
            FORM_Print.SetPrintObjectAndIndex(CurrentObj, Enum_PrintIndex.PRINT_SKLADISTE_KARTICA_ARTIKLA)
            FORM_Print.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("44550076701" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Try
            Dim FORM_Print As New frm_Pub_PRINT_A4()
            ' StartPrint receives the data and index before ShowDialog, so the A4 form already has
            ' its content when it opens.
            FORM_Print.StartPrint(CurrentObj, Enum_PrintIndex.PRINT_SKLADISTE_KARTICA_ARTIKLA)
            FORM_Print.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("44550076702" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Try
            Dim TMP_File_Name As String
            ' The file name joins the trimmed PoslProstor and NapUredaj with "_", then a space,
            ' the report title, "-", the article naziv, "-" and the end date as dd.MM.yyyy. For
            ' example, " P1 ", "3", title T and naziv "Mlijeko" give "P1_3 T-Mlijeko-" followed by
            ' the date. The PDF, Excel and email methods all repeat this formula, so a change must
            ' be made in all three.
            TMP_File_Name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KARTICA_ARTIKLA & "-" & CurrentObj.res_Artikal_Obj.naziv & "-" & CurrentObj.res_Date_End.ToString("dd.MM.yyyy")
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_KARTICA_ARTIKLA, TMP_File_Name, CurrentObj)
        Catch ex As Exception
            ' Unlike the print methods, the export methods show the exception message to the user
            ' before logging it.
            Dim nForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            nForm.ShowDialog()
            mod_log_ErrorFileWrite("44550076703" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try
            Dim TMP_File_Name As String
            TMP_File_Name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KARTICA_ARTIKLA & "-" & CurrentObj.res_Artikal_Obj.naziv & "-" & CurrentObj.res_Date_End.ToString("dd.MM.yyyy")
            ' The Excel export also receives UltraGrid_Main, passed alongside CurrentObj with the
            ' same file name as the PDF.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_KARTICA_ARTIKLA, TMP_File_Name, CurrentObj, UltraGrid_Main)
        Catch ex As Exception
            Dim nForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            nForm.ShowDialog()
            mod_log_ErrorFileWrite("44550076704" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim TMP_File_Name As String
            TMP_File_Name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KARTICA_ARTIKLA & "-" & CurrentObj.res_Artikal_Obj.naziv & "-" & CurrentObj.res_Date_End.ToString("dd.MM.yyyy")
            ' Email uses the same file name and report index as the PDF and Excel exports.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_KARTICA_ARTIKLA, TMP_File_Name, CurrentObj)
        Catch ex As Exception
            ' A failure while sending is shown to the user, then logged with this method's own
            ' prefix.
            Dim nForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            nForm.ShowDialog()
            mod_log_ErrorFileWrite("44550076705" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
