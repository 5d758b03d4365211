' Builds a mail subject from the trimmed premises and device codes, the report title and the
' selected start–end days, then passes it with the report's print index to the shared send
' routine; any failure is shown in an error dialog and logged.
Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja_Porezi
    Inherits System.Windows.Forms.Form

    Sub StartOption_EMAIL_SEND()
        Try
            Dim var_Subject As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & _
        " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA & " " & _
       var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & _
        "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA, var_Subject, var_CurrentObj)
        Catch ex As Exception
            Dim var_msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            var_msg.ShowDialog()
            ' The fixed numeric prefix tags this log entry ahead of the full exception text.
            mod_log_ErrorFileWrite("6829600433" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
