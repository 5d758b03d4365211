' Appends a plain-text financial report to the form's rtxt box, built from two DataTables that
' varCurrentObj_Fin_Po_Kasama must already hold when this runs. Each register name is written with
' its turnover, then a tax recapitulation follows. Columns are laid out with shared width settings
' (v_NR_HALF_LENGTH, v_NR_COL3_1_LENGTH, v_NR_COL3_3_LENGTH, v_NR_TOTAL_LENGTH), so each body row
' lines up under its header. Any exception stops the output where it happened, is shown in a modal
' message box and is then written to the error log.
Imports BluePOSM
Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form

    '###############################################################################################################
    '## DECLARATIONS
    '###############################################################################################################

    '************************************************************************
    '** Measures
    '************************************************************************
    '** Povrat sa ostalih klasa


    '######################################################################
    '## PROCEDURE
    '######################################################################
#Region "PROCEDURE"
#Region "DisplayResult PO_KASAMA"
    ''' <summary>
    ''' Writes directly into rtxt and adds to any text already there, so calling it twice repeats
    ''' both sections.
    ''' </summary>
    Public Sub DisplayResult_FINANC_PO_KASAMA()
        Try

#Region "Dodaj PROMET PO KASAMA"
            ' The turnover caption is written even when the table has no rows; in that case the
            ' section is just this caption and one line break.
            Me.rtxt.Text &= str_frmReportFin_Caption_PROMET_PO_KASAMA
            Me.rtxt.Text &= vbNewLine

            If varCurrentObj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable.Rows.Count <> 0 Then

                Me.rtxt.Text &= vbNewLine
                Dim tempValue As Double

                For rowIndex As Integer = 0 To varCurrentObj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable.Rows.Count - 1

                    ' The total is read through the conversion helper, as in the tax rows below.
                    tempValue = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable.Rows(rowIndex)("TOTAL"))

                    ' Each register row takes one line: the ks_name text in the left half-width
                    ' column, then its TOTAL in the right one.
                    Me.rtxt.Text &= mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable.Rows(rowIndex)("ks_name")), v_NR_HALF_LENGTH)
                    ' "####,##0.00" groups thousands and keeps two decimals, so 1234.5 is shown as
                    ' 1,234.50 with the current culture's separators, and 0 as 0.00.
                    Me.rtxt.Text &= mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(tempValue.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    Me.rtxt.Text &= vbNewLine

                Next

                ' The extra line break separates the turnover list from the tax section.
                Me.rtxt.Text &= vbNewLine

            End If
#End Region

#Region "Dodaj REKAPITULACIJU POREZA"
            '(0) Dodaj REKAPITULACIJU POREZA
            If varCurrentObj_Fin_Po_Kasama.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then

                ' Unlike the turnover section, the tax section writes no caption at all when its
                ' table is empty.
                Me.rtxt.Text &= vbNewLine
                Me.rtxt.Text &= str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                Me.rtxt.Text &= vbNewLine
                Me.rtxt.Text &= str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                Me.rtxt.Text &= vbNewLine
                Me.rtxt.Text &= mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                Me.rtxt.Text &= vbNewLine

                Me.rtxt.Text &= mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH)
                Me.rtxt.Text &= mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH)
                Me.rtxt.Text &= vbNewLine

                ' The header spans two lines to match the body: base on the first line, then VAT
                ' and total on the second, under the narrower third-column widths.
                Me.rtxt.Text &= mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH)
                Me.rtxt.Text &= mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH)
                Me.rtxt.Text &= vbNewLine

                Me.rtxt.Text &= mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                Me.rtxt.Text &= vbNewLine

                Dim tempPDV As Double
                Dim tempOSNOVICA As Double
                Dim tempTOTAL As Double
                Dim tempNAZIV As String

                For rowIndex As Integer = 0 To varCurrentObj_Fin_Po_Kasama.RekapitulacijaPoreza_DTable.Rows.Count - 1

                    ' All three amounts go through the same DB-to-double helper, so each cell is
                    ' converted before formatting.
                    tempPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Kasama.RekapitulacijaPoreza_DTable.Rows(rowIndex)("PDV"))
                    tempOSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Kasama.RekapitulacijaPoreza_DTable.Rows(rowIndex)("OSNOVICA"))
                    tempTOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Kasama.RekapitulacijaPoreza_DTable.Rows(rowIndex)("TOTAL"))
                    tempNAZIV = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Kasama.RekapitulacijaPoreza_DTable.Rows(rowIndex)("gpdv_name"))


                    Me.rtxt.Text &= mod_text_format_Add_SPACES_AFTER(tempNAZIV, v_NR_HALF_LENGTH)
                    Me.rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(tempOSNOVICA.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    Me.rtxt.Text &= vbNewLine

                    ' Second line of the same tax row: VAT right-aligned in the first narrow
                    ' column, total in the third.
                    Me.rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(tempPDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    Me.rtxt.Text &= mod_text_format_Add_SPACES_BEFORE(tempTOTAL.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)


                    ' Blank line between tax rows but not after the last one; with 3 rows, rows 0
                    ' and 1 get two line breaks and row 2 gets none, so the report ends right
                    ' after the final total.
                    If rowIndex <> varCurrentObj_Fin_Po_Kasama.RekapitulacijaPoreza_DTable.Rows.Count - 1 Then
                        Me.rtxt.Text &= vbNewLine
                        Me.rtxt.Text &= vbNewLine
                    End If

                Next

            End If
#End Region


        Catch ex As Exception
            'Pokazuje gresku
            Dim frmErr As New frm_Pub_MESSAGEBOX(ex.ToString(), Enum_MessageBox.MSG_ERROR)
            ' ShowDialog blocks until the user closes the box, so the log entry is written only
            ' after the message has been dismissed.
            frmErr.ShowDialog()
            frmErr.Dispose()
            'Loga gresku
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3475023" & vbNewLine & ex.ToString())
        End Try
    End Sub
#End Region

#End Region


End Class
