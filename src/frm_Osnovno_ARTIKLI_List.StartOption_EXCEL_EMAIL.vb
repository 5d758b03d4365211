' Exports the article list shown on this form, either as an Excel file built from the main grid or
' by sending it through the email module. Both methods build the same file name and hand it to a
' shared print module with the current list object. Any exception is shown in an error dialog and
' then written to the error log with a code that identifies which action failed.
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class frm_Osnovno_ARTIKLI_List
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------
    ' VARIABLES
    '----------------------------------------------------


#Region "AUXILIARY_OPTIONS"
    '========================================
    '   AUXILIARY_OPTIONS
    '========================================

    '====================
    ' CREATE_EXCEL
    '====================
    Sub StartOption_CREATE_EXCEL()
        Try
            '****************************
            ' EXCEL PRINT
            '****************************
            Dim xPrintExcel_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_ARTIKALA
            ' The grid is passed as well as the list, unlike the email path.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_ARTIKALA, xPrintExcel_FileName, Var_CurrentList_Obj, UltraGrid_Main)
        Catch ex As Exception
            Dim xfrm_MsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            xfrm_MsgBox.ShowDialog()
            ' Written after the dialog closes, with the full exception text under this action's
            ' code.
            mod_log_ErrorFileWrite("400560003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '====================
    ' EMAIL_SEND
    '====================
    Sub StartOption_EMAIL_SEND()
        Try
            '****************************
            ' EMAIL SEND
            '****************************
            Dim xPrint_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_ARTIKALA
            ' Only the list object is passed here, with no grid.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_ARTIKALA, xPrint_FileName, Var_CurrentList_Obj)
        Catch ex As Exception
            Dim xfrm_MsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            xfrm_MsgBox.ShowDialog()
            ' This code separates email failures from the Excel code above.
            mod_log_ErrorFileWrite("400560004" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

End Class
