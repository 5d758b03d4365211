Imports Microsoft.Reporting.WinForms
Imports BluePOSM.mod_CONSTANTS

''' <summary>
''' Izrada PDF dokumenta iz A4 izvjestaja: korisnik bira datoteku (predlozeni naziv je FileName), izvjestaj se
''' puni kao za ispis (CreateLocalReport) i sprema. Greske idu pozivatelju, koji ih pokazuje i zapisuje.
''' </summary>
Module mod_PRINT_PDF

    Public Sub mod_print_pdf_CREATE_PDF(ByVal PrintIndex As Enum_PrintIndex, ByVal FileName As String, ByVal PrintObj As Object)
        Dim dlgSave As New SaveFileDialog
        dlgSave.DefaultExt = ".pdf"
        dlgSave.Filter = "pdf Files|*.pdf"
        dlgSave.FileName = mod_public_Check_And_CorrectFileName(FileName & ".pdf")
        ' Odustajanje od spremanja ne radi nista i ne javlja poruku.
        If dlgSave.ShowDialog() <> DialogResult.OK OrElse dlgSave.FileName = "" Then Exit Sub
        Dim fullFileName As String = dlgSave.FileName

        Dim rpt As New LocalReport
        CreateLocalReport(rpt, PrintObj, PrintIndex)
        Dim objPdf As New cls_rest_REPORT_TO_PDF
        objPdf.PrintReport(rpt, fullFileName)

        If varConfig_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_PDF Then
            Dim frmAsk As New frm_Pub_MESSAGEBOX(str_PDF_MsgBox_FILE_CREATED & vbNewLine & fullFileName & ". " & str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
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
            Dim frmInfo As New frm_Pub_MESSAGEBOX(str_PDF_MsgBox_FILE_CREATED & vbNewLine & fullFileName & ".", Enum_MessageBox.MSG_INFO)
            frmInfo.ShowDialog()
        End If
    End Sub

End Module
