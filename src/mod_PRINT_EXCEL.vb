Imports BluePOSM.mod_CONSTANTS

''' <summary>
''' Izrada Excel datoteke iz mreze koju forma prikazuje (ExcelExporterObj.mod_excel_SAVE), kao kod ostalih
''' izvoza u Excel: korisnik bira datoteku .xls (predlozeni naziv je FileName), a poruka javlja gotovu datoteku.
''' PrintIndex i PrintObj imaju isti oblik kao kod PDF-a; sadrzaj dolazi iz mreze.
''' </summary>
Module mod_PRINT_EXCEL

    Public Sub mod_print_excel_CREATE_EXCEL(ByVal PrintIndex As Enum_PrintIndex, ByVal FileName As String, ByVal PrintObj As Object, ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim dlgSave As New SaveFileDialog
        dlgSave.DefaultExt = ".xls"
        dlgSave.Filter = "xls Files|*.xls"
        dlgSave.FileName = mod_public_Check_And_CorrectFileName(FileName.Replace(" ", "_") & ".xls")
        If dlgSave.ShowDialog() <> DialogResult.OK OrElse dlgSave.FileName = "" Then Exit Sub
        Dim fullFileName As String = dlgSave.FileName

        ExcelExporterObj.mod_excel_SAVE(Grid, fullFileName, "BLUE POS SHEET", FileName)

        If varConfig_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_XLS Then
            Dim frmAsk As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & fullFileName & ". " & str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
            frmAsk.ShowDialog()
            If frmAsk.DialogResult = DialogResult.OK Then
                Try
                    Process.Start(fullFileName)
                Catch exOpen As Exception
                    Dim frmErr As New frm_Pub_MESSAGEBOX(exOpen.Message, Enum_MessageBox.MSG_ERROR)
                    frmErr.ShowDialog()
                End Try
            End If
        Else
            Dim frmInfo As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & fullFileName & ".", Enum_MessageBox.MSG_INFO)
            frmInfo.ShowDialog()
        End If
    End Sub

End Module
