' Produces the financial summary reports by payment type with taxes and by article category, as
' PDF, email, POS receipt or A4 print. The PDF and email routines build a title from the trimmed
' business-premises and device settings plus the report date or date range, then pass the report
' index, title and current report object to shared module routines. The print routines give the
' category report object to a POS or an A4 print form and show it modally. Every routine reads a
' shared current-report object, so that object must be filled before any of these is called.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form


    Public Sub StartOption_FIN_VRSTA_PLACANJA_POREZI_CREATE_PDF()
        Try


            Dim v_Title As String

            ' The prefix is premises and device joined by an underscore, with a trailing space
            ' before the report name.
            v_Title = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
            ' If the period type is neither DNEVNO nor PERIOD, the title stays just the prefix
            ' with its trailing space. The dd.MM.yyyy format zero-pads the day and month, so the
            ' seventh day prints as 07.
            If varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_Title = v_Title & str_Report_Title_FIN_VRSTE_PLACANJA_POREZI & " " & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' A range is written as start and end dates joined by a hyphen with no spaces.
                v_Title = v_Title & str_Report_Title_FIN_VRSTE_PLACANJA_POREZI & " " & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' The report index selects the PDF layout for this object.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI, v_Title, varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi)

        Catch ex As Exception
            ' The error is shown to the user first and then logged with a code string that marks
            ' this call site.
            Dim msgErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgErr.ShowDialog()
            mod_log_ErrorFileWrite("45646345523" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub StartOption_FIN_VRSTA_PLACANJA_POREZI_EMAIL_SEND()
        Try

            Dim v_Title As String

            ' The title here is built exactly as in the PDF routine, so exported and emailed
            ' reports get matching names, and any change must be made in both places.
            v_Title = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
            If varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_Title = v_Title & str_Report_Title_FIN_VRSTE_PLACANJA_POREZI & " " & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_Title = v_Title & str_Report_Title_FIN_VRSTE_PLACANJA_POREZI & " " & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' The same index and object as the PDF export, sent through the email routine.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI, v_Title, varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi)

        Catch ex As Exception
            Dim msgErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgErr.ShowDialog()
            mod_log_ErrorFileWrite("47653454354" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_KATEGORIJE_ARTIKALA_PRINT_POS()
        Try
            ' The POS form gets the receipt printer configuration and the report total when it is
            ' constructed.
            Dim PrintForm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Po_Kategorijama_Porezi.tot_TOTAL)
            ' The object and index must be set before ShowDialog, because the modal call blocks
            ' until the form closes.
            PrintForm.SetPrintObjectAndIndex(varCurrentObj_Fin_Po_Kategorijama_Porezi, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA)
            PrintForm.ShowDialog()

        Catch ex As Exception
            ' Print failures are only logged; the user sees no message, unlike with PDF and email.
            mod_log_ErrorFileWrite("4509814901" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_KATEGORIJE_ARTIKALA_PRINT_A4()
        Try

            Dim frm As New frm_Pub_PRINT_A4


            ' The printing is set up before the form is shown, and ShowDialog blocks until the
            ' user closes it.
            frm.StartPrint(varCurrentObj_Fin_Po_Kategorijama_Porezi, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA)
            frm.ShowDialog()

        Catch ex As Exception
            ' Only logged, and with its own code, so it can be told apart from the POS print
            ' failure.
            mod_log_ErrorFileWrite("4509813902" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_KATEGORIJE_ARTIKALA_CREATE_PDF()
        Try


            Dim v_Title As String

            ' The same title scheme as the payment-type reports, but using the category report
            ' title and the category object.
            v_Title = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
            If varCurrentObj_Fin_Po_Kategorijama_Porezi.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_Title = v_Title & str_Report_Title_FIN_KATEGORIJE_ARTIKALA & " " & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Kategorijama_Porezi.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_Title = v_Title & str_Report_Title_FIN_KATEGORIJE_ARTIKALA & " " & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' The category index selects the category layout in the shared PDF routine.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA, v_Title, varCurrentObj_Fin_Po_Kategorijama_Porezi)

        Catch ex As Exception
            Dim msgErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgErr.ShowDialog()
            ' The log codes differ per routine, which tells which export failed.
            mod_log_ErrorFileWrite("4509812903" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_KATEGORIJE_ARTIKALA_EMAIL_SEND()
        Try

            Dim v_Title As String

            ' This must stay in step with the category PDF title above.
            v_Title = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
            If varCurrentObj_Fin_Po_Kategorijama_Porezi.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_Title = v_Title & str_Report_Title_FIN_KATEGORIJE_ARTIKALA & " " & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Kategorijama_Porezi.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_Title = v_Title & str_Report_Title_FIN_KATEGORIJE_ARTIKALA & " " & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' Sends the category report using the same index that the print and PDF routines use.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA, v_Title, varCurrentObj_Fin_Po_Kategorijama_Porezi)

        Catch ex As Exception
            Dim msgErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgErr.ShowDialog()
            mod_log_ErrorFileWrite("4509811904" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
