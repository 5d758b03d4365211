' Appends two plain-text sections of a financial report to the rtxt box: turnover per employee and
' turnover per article group, each followed by a tax recapitulation when one exists. Each method
' reads DataTables from its report object (varCurrentObj_Fin_Po_Djelatnicima or
' varCurrentObj_Fin_Po_Grupama_Artikala), which must be filled before the call. Values are padded
' into fixed-width columns using the v_NR_* widths and the mod_text_format helpers. Text is only
' appended, never cleared, so the caller controls what comes before and after. Errors are shown in
' a message box and logged, not rethrown.
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_FORMAT_TEXT
Imports BluePOSM.mod_CONSTANTS

Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the employee turnover list and then the tax recap. The caption is written before any
    ''' check, so an empty table still leaves the heading followed by one line break.
    ''' </summary>
    Sub DisplayResult_FINANC_PO_DJELATNICIMA()
        Dim iCount As Integer
        Dim iRowsCount As Integer
        Dim dblValue As Double

        Try

            '------------------------------------
            'Promet po djelatnicima
            '------------------------------------
            rtxt.Text &= str_frmReportFin_Caption_PROMET_PO_DJELATNICIMA
            rtxt.Text &= vbCrLf

            ' With no rows the list and its surrounding blank lines are skipped entirely, and
            ' control goes straight to the recap check.
            If varCurrentObj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable.Rows.Count <> 0 Then

                rtxt.Text &= vbCrLf

                iRowsCount = varCurrentObj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable.Rows.Count
                For iCount = 0 To iRowsCount - 1
                    ' TOTAL is converted implicitly rather than through the DB-to-app helper used
                    ' in the recap loop, so a value that cannot become a Double throws and ends
                    ' the method in the Catch, leaving the text appended so far in place.
                    dblValue = varCurrentObj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable.Rows(iCount)("TOTAL")
                    ' The name is padded on the right to half the line width and the amount is
                    ' padded on the left to the other half, giving a left-aligned name column and
                    ' a right-aligned amount column. For example, 1234.5 formatted as
                    ' "####,##0.00" gives "1,234.50" with the current culture's separators, and 0
                    ' gives "0.00".
                    rtxt.Text &= mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable.Rows(iCount)("dj_name")), v_NR_HALF_LENGTH)
                    rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(dblValue.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text &= vbCrLf

                Next
                rtxt.Text &= vbCrLf
            End If

            '------------------------------------
            'REKAPITULACIJA poreza
            '------------------------------------
            If varCurrentObj_Fin_Po_Djelatnicima.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then
                rtxt.Text &= vbCrLf
                rtxt.Text &= str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt.Text &= vbCrLf
                rtxt.Text &= str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt.Text &= vbCrLf
                rtxt.Text &= mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text &= vbCrLf
                rtxt.Text &= mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH)
                rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH)
                rtxt.Text &= vbCrLf
                rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH)
                rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH)
                rtxt.Text &= vbCrLf
                rtxt.Text &= mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text &= vbCrLf

                Dim dblSUM_PDV As Double
                Dim dblSUM_OSNOVICA As Double
                Dim dblSUM_TOTAL As Double
                Dim PDV_NAME As String

                iRowsCount = varCurrentObj_Fin_Po_Djelatnicima.RekapitulacijaPoreza_DTable.Rows.Count
                For iCount = 0 To iRowsCount - 1
                    ' Each value passes through mod_convert_data_DB_To_APP_Get_DOUBLE or _TEXT
                    ' before formatting, and the four locals are overwritten on every row rather
                    ' than accumulated.
                    dblSUM_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Djelatnicima.RekapitulacijaPoreza_DTable.Rows(iCount)("PDV"))
                    dblSUM_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Djelatnicima.RekapitulacijaPoreza_DTable.Rows(iCount)("OSNOVICA"))
                    dblSUM_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Djelatnicima.RekapitulacijaPoreza_DTable.Rows(iCount)("TOTAL"))
                    PDV_NAME = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Djelatnicima.RekapitulacijaPoreza_DTable.Rows(iCount)("gpdv_name"))

                    rtxt.Text &= mod_text_format_Add_SPACES_AFTER(PDV_NAME, v_NR_HALF_LENGTH)
                    rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(dblSUM_OSNOVICA.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text &= vbCrLf

                    rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(dblSUM_PDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(dblSUM_TOTAL.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)

                    ' Rows after the first are separated by a line end plus one blank line. The
                    ' last row gets no line break, so the section ends mid-line and whatever the
                    ' caller appends next starts on that same line unless it begins with a break.
                    If iCount <> iRowsCount - 1 Then
                        rtxt.Text &= vbCrLf
                        rtxt.Text &= vbCrLf
                    End If
                Next

            End If
            '----------------------------------------

        Catch ex As Exception
            ' Shows the full exception text modally, then writes it to the error log prefixed with
            ' a numeric code that is distinct from the one used in the article-group method, so
            ' log entries can be traced to the method that raised them.
            Dim msg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msg.ShowDialog()
            mod_log_ErrorFileWrite("3475018" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Writes the same two-part layout as the employee method, but reads from the article-group
    ''' report object and takes row names from the GRUPA_ARTIKALA column.
    ''' </summary>
    Sub DisplayResult_FINANC_PO_GRUPAMA_ARTIKALA()
        Dim iCount As Integer
        Dim iRowsCount As Integer
        Dim dblValue As Double

        Try

            '------------------------------------
            'Promet po grupama artikala
            '------------------------------------
            rtxt.Text &= str_frmReportFin_Caption_PROMET_PO_GRUPAMA_ARTIKALA
            rtxt.Text &= vbCrLf

            ' An empty turnover table skips the list. The recap below is checked independently, so
            ' it can still print without a list above it.
            If varCurrentObj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows.Count <> 0 Then

                rtxt.Text &= vbCrLf

                iRowsCount = varCurrentObj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows.Count
                For iCount = 0 To iRowsCount - 1
                    ' As in the employee method, TOTAL is converted implicitly, and an
                    ' unconvertible value jumps to the Catch.
                    dblValue = varCurrentObj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows(iCount)("TOTAL")
                    rtxt.Text &= mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows(iCount)("GRUPA_ARTIKALA")), v_NR_HALF_LENGTH)
                    rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(dblValue.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text &= vbCrLf

                Next
                rtxt.Text &= vbCrLf
            End If

            '------------------------------------
            'REKAPITULACIJA poreza
            '------------------------------------
            If varCurrentObj_Fin_Po_Grupama_Artikala.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then
                rtxt.Text &= vbCrLf
                rtxt.Text &= str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt.Text &= vbCrLf
                rtxt.Text &= str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt.Text &= vbCrLf
                rtxt.Text &= mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text &= vbCrLf
                rtxt.Text &= mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH)
                rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH)
                rtxt.Text &= vbCrLf
                rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH)
                rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH)
                rtxt.Text &= vbCrLf
                rtxt.Text &= mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text &= vbCrLf

                Dim dblSUM_PDV As Double
                Dim dblSUM_OSNOVICA As Double
                Dim dblSUM_TOTAL As Double
                Dim PDV_NAME As String

                iRowsCount = varCurrentObj_Fin_Po_Grupama_Artikala.RekapitulacijaPoreza_DTable.Rows.Count
                ' The recap rows use the same columns (PDV, OSNOVICA, TOTAL, gpdv_name) and the
                ' same two-line layout as the employee recap, so both report sections line up
                ' under one header format.
                For iCount = 0 To iRowsCount - 1
                    dblSUM_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Grupama_Artikala.RekapitulacijaPoreza_DTable.Rows(iCount)("PDV"))
                    dblSUM_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Grupama_Artikala.RekapitulacijaPoreza_DTable.Rows(iCount)("OSNOVICA"))
                    dblSUM_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Grupama_Artikala.RekapitulacijaPoreza_DTable.Rows(iCount)("TOTAL"))
                    PDV_NAME = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Grupama_Artikala.RekapitulacijaPoreza_DTable.Rows(iCount)("gpdv_name"))

                    rtxt.Text &= mod_text_format_Add_SPACES_AFTER(PDV_NAME, v_NR_HALF_LENGTH)
                    rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(dblSUM_OSNOVICA.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text &= vbCrLf

                    rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(dblSUM_PDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(dblSUM_TOTAL.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)

                    ' The final recap row has no trailing break here either, so the section ends
                    ' on the row's total column.
                    If iCount <> iRowsCount - 1 Then
                        rtxt.Text &= vbCrLf
                        rtxt.Text &= vbCrLf
                    End If
                Next

            End If
            '----------------------------------------

        Catch ex As Exception
            ' The log code differs from the employee method's code, so the two sections' failures
            ' can be told apart in the error file.
            Dim msg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msg.ShowDialog()
            mod_log_ErrorFileWrite("34734219" & vbCrLf & ex.ToString)
        End Try
    End Sub
End Class
