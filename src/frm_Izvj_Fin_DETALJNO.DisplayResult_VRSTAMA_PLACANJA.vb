' Appends a plain-text financial report to the rtxt control in three parts: turnover per payment
' method, summed turnover per system payment type, and a tax recapitulation. Each part reads rows
' from a DataTable on varCurrentObj_Fin_Po_Vrstama_Placanja, so that object must be filled before
' this runs. Each row becomes a fixed-width line: a name padded after to v_NR_HALF_LENGTH, then an
' amount padded before to the same width. Text is appended to whatever rtxt already holds. Any
' exception is shown in a dialog and then written to the error log.
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form

    Sub DisplayResult_FINANC_PO_VRSTAMA_PLACANJA()

        Try

            Dim I As Integer
            ' Reused as the amount holder by both turnover loops.
            Dim varTotal As Double

            ' VRSTE PLACANJA
            rtxt.Text += str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA
            rtxt.Text += vbNewLine

            ' With no rows, only the caption and one line break are written for this part.
            If varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count = 0 Then
            Else

                rtxt.Text += vbNewLine

                For I = 0 To varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count - 1

                    ' The cell goes straight into a Double by implicit conversion, so a DBNull
                    ' TOTAL throws and ends the report through the Catch. The tax part instead
                    ' reads its values through mod_convert_data_DB_To_APP_Get_DOUBLE.
                    varTotal = varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(I)("TOTAL")
                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(I)("np_name")), v_NR_HALF_LENGTH)
                    ' The format gives digit grouping and two decimals in the current culture. For
                    ' example, 1234.5 becomes "1,234.50" with comma grouping, then is left-padded
                    ' so amounts line up on the right.
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(varTotal.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbNewLine

                Next

                rtxt.Text += vbNewLine

            End If


            rtxt.Text += vbNewLine

            'SUMARNO
            rtxt.Text += str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA_ZBIRNO
            rtxt.Text += vbNewLine

            If varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count = 0 Then
            Else

                rtxt.Text += vbNewLine

                ' This loop uses the same layout as the per-method loop above, but takes its label
                ' from sypl_name_long.
                For I = 0 To varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count - 1

                    varTotal = varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(I)("TOTAL")
                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(I)("sypl_name_long")), v_NR_HALF_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(varTotal.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbNewLine

                Next

                rtxt.Text += vbNewLine

            End If

            ' Unlike the two turnover parts, this part is skipped entirely, captions included,
            ' when the table has no rows.
            If varCurrentObj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_DTable.Rows.Count = 0 Then
            Else

                rtxt.Text += vbNewLine

                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt.Text += vbNewLine
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt.Text += vbNewLine
                rtxt.Text += mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text += vbNewLine

                ' The header spans two lines, tax name and base first, then VAT and total, to
                ' match the two lines printed for each row.
                rtxt.Text += mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH)
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH)
                rtxt.Text += vbNewLine
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH)
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH)
                rtxt.Text += vbNewLine

                rtxt.Text += mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text += vbNewLine

                Dim varPDV As Double
                Dim varOsnovica As Double
                Dim varPDVTotal As Double
                Dim varCurrentVatName As String
                ' Each tax group prints two lines. The first holds the name and base; the second
                ' holds VAT and total in the narrower third-column widths.
                For I = 0 To varCurrentObj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_DTable.Rows.Count - 1
                    varPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_DTable.Rows(I)("PDV"))
                    varOsnovica = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_DTable.Rows(I)("OSNOVICA"))
                    varPDVTotal = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_DTable.Rows(I)("TOTAL"))
                    varCurrentVatName = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_DTable.Rows(I)("gpdv_name"))
                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(varCurrentVatName, v_NR_HALF_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(varOsnovica.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbNewLine
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(varPDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(varPDVTotal.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)

                    ' A blank line goes between groups but not after the last one, so the report
                    ' ends without trailing line breaks.
                    If I <> varCurrentObj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_DTable.Rows.Count - 1 Then
                        rtxt.Text += vbNewLine
                        rtxt.Text += vbNewLine
                    End If


                Next

            End If

        Catch ex As Exception
            ' ex.ToString includes the stack trace. Text appended before the failure stays in
            ' rtxt.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            ' This runs only after the modal dialog is closed, because ShowDialog blocks until
            ' then.
            mod_log_ErrorFileWrite("3475022" & vbNewLine & ex.ToString)
        End Try

    End Sub


End Class
