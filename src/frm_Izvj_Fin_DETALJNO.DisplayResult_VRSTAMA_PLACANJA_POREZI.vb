' Builds a plain-text report of turnover by payment method and by tax, appending it to the rich
' text box rtxt. It reads four result sets from varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi,
' which must already be filled before this runs: a detail table of payment methods, a system
' payment-type summary table, a dataset holding one table per payment method broken down by tax,
' and a tax recapitulation table. Each section prints its rows only when its source has rows or
' tables. Columns are padded to fixed widths from the v_NR_* values, so names sit on the left and
' amounts on the right. An exception stops the remaining output, shows the error in a dialog and
' writes it to the error log.
Imports System.Data.SqlClient


' Izvještaji
Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form

    'global variables

    Public Sub DisplayResult_FINANC_PO_VRSTAMA_PLACANJA_POREZI()

        ' Every section sits inside one Try, so an error in any of them keeps the text already
        ' appended and skips all the sections after it.
        Try
            Dim ix As Integer
            Dim iCount As Integer

            'title
            rtxt.Text += str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA
            ' Each += reassigns the whole Text of the control, so the report is added after
            ' whatever rtxt already holds; nothing in this method clears it first.
            rtxt.Text += vbCrLf

            '---------------------------------------------------------------------------------------------------------------------------
            ' 1.) promet po NACINIMA PLACANJA
            '---------------------------------------------------------------------------------------------------------------------------
            Dim ddVal As Double

            ' Section 1 prints one line per row of the detail table, with the np_name on the left
            ' and TOTAL on the right, each padded to half the line width; with no rows the whole
            ' block is skipped.
            If varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then

                rtxt.Text += vbCrLf

                iCount = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count

                For ix = 0 To iCount - 1

                    ' TOTAL is converted to Double by implicit conversion, while the name goes
                    ' through mod_convert_data_DB_To_APP_Get_TEXT.
                    ddVal = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(ix).Item("TOTAL")

                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(ix).Item("np_name")), v_NR_HALF_LENGTH)
                    ' The format "####,##0.00" groups thousands and always shows two decimals, so
                    ' 1234567.5 becomes 1,234,567.50 and 0 becomes 0.00 when the current culture
                    ' uses comma grouping and a dot decimal; the actual separators come from the
                    ' current culture.
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(ddVal.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbCrLf

                Next
                rtxt.Text += vbCrLf
            End If

            ' This blank line is written even when section 1 printed nothing.
            rtxt.Text += vbCrLf

            '---------------------------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------------------------

            ' 2.) promet po NACINU PLACANJA, bez razmatranja pojedinačnih poreza
            '---------------------------------------------------------------------------------------------------------------------------
            rtxt.Text += str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA_ZBIRNO
            ' The caption for section 2 is written without a check, so it appears even when the
            ' summary table below has no rows.
            rtxt.Text += vbCrLf


            Dim dblVal As Double

            ' Section 2 uses the same two-column layout as section 1, but it takes the names from
            ' sypl_name_long in the system summary table.
            If varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count <> 0 Then

                rtxt.Text += vbCrLf

                iCount = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count

                For ix = 0 To iCount - 1

                    dblVal = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(ix).Item("TOTAL")

                    'System / Sifra / iD
                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(ix).Item("sypl_name_long")), v_NR_HALF_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(dblVal.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbCrLf

                Next

                rtxt.Text += vbCrLf

            End If

            '---------------------------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------------------------

            ' 3.) promet po NACINU PLACANJA, SA razmatranjem pojedinačnih poreza
            '---------------------------------------------------------------------------------------------------------------------------

            If varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count <> 0 Then

                ' Section 3 runs only when the dataset holds at least one table, and each table is
                ' handled as one payment method.
                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt.Text += vbCrLf


                rtxt.Text += str_frmReportFin_Caption_PO_PLACANJIMA
                rtxt.Text += vbCrLf
                rtxt.Text += vbCrLf


                ' Dataset shared for all NACINI_PLACANJA PORESKE STOPE
                Dim IX_NP As Integer
                Dim iTablesCount As Integer

                Dim varTableName As String
                '-----------------------------------
                Dim intNP_ID As Integer

                Dim dblTotal_NP As Double


                '-----------------------------------
                Dim iRows_Count As Integer

                '-----------------------------------


                iTablesCount = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count

                ' Tables are visited in dataset order, and each produces its own block with a
                ' heading, a column header and one entry per tax row.
                For IX_NP = 0 To iTablesCount - 1

                    varTableName = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).TableName
                    ' The payment method id is stored in the table's Namespace string and
                    ' converted to Integer by implicit conversion, while the TableName is what
                    ' gets printed as the method's name.
                    intNP_ID = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).Namespace 'Table name / table namespace = SID_NACIN_PLACANJA

                    ' The total in the block heading comes from GetPlacanje_Total_By_ID, not from
                    ' adding up this table's rows, so the heading and the rows are drawn from
                    ' separate sources.
                    dblTotal_NP = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.GetPlacanje_Total_By_ID(intNP_ID)

                    '-----------------------------------
                    iRows_Count = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).Rows.Count
                    '-----------------------------------

                    If iRows_Count <> 0 Then

                        rtxt.Text += vbCrLf

                        'naziv placanja == naziv sistmske tabele
                        rtxt.Text += mod_text_format_Add_SPACES_AFTER(varTableName, v_NR_HALF_LENGTH)
                        ' The heading line pairs the method name, padded to half width, with its
                        ' total right-aligned in the other half.
                        rtxt.Text += mod_text_format_Add_SPACES_BEFORE(dblTotal_NP.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                        rtxt.Text += vbCrLf
                        rtxt.Text += vbCrLf

                        ' Full-width rules above and below frame a two-line column header that
                        ' matches the two-line layout of every tax entry below it.
                        rtxt.Text += mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                        rtxt.Text += vbCrLf


                        rtxt.Text += mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH)
                        rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH)
                        rtxt.Text += vbCrLf
                        ' The second header line has no left label; PDV is right-aligned within
                        ' v_NR_COL3_1_LENGTH and UKUPNO within v_NR_COL3_3_LENGTH, so their
                        ' positions depend only on those two widths.
                        rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH)
                        rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH)
                        rtxt.Text += vbCrLf

                        rtxt.Text += mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                        rtxt.Text += vbCrLf


                        '---------------------------------------------------------------------------------------------------------------------
                        '---------------------------------------------------------------------------------------------------------------------
                        '---------------------------------------------------------------------------------------------------------------------


                        Dim IX_Rows As Integer

                        Dim iSid_Porez As Integer
                        Dim varPorez_Name As String

                        Dim dblPOV_NAK As Double
                        Dim dblPDV As Double
                        Dim dblTotal As Double
                        Dim dblTotal_OSNOVICA As Double


                        For IX_Rows = 0 To iRows_Count - 1

                            iSid_Porez = mod_convert_data_DB_To_APP_Get_INTEGER(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).Rows(IX_Rows).Item("np_id_pk"))
                            varPorez_Name = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).Rows(IX_Rows).Item("gpdv_name"))


                            dblPOV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).Rows(IX_Rows).Item("POV_NAK"))
                            dblPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).Rows(IX_Rows).Item("PDV"))
                            dblTotal = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).Rows(IX_Rows).Item("TOTAL"))
                            ' Each amount goes through mod_convert_data_DB_To_APP_Get_DOUBLE
                            ' rather than a direct cast, unlike the TOTAL reads in sections 1 and
                            ' 2.
                            dblTotal_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(IX_NP).Rows(IX_Rows).Item("OSNOVICA"))

                            ' Each tax entry takes two lines: the tax name with its OSNOVICA, then
                            ' PDV and TOTAL placed under the second header line's columns.
                            rtxt.Text += mod_text_format_Add_SPACES_AFTER(varPorez_Name, v_NR_HALF_LENGTH)
                            rtxt.Text += mod_text_format_Add_SPACES_BEFORE(dblTotal_OSNOVICA.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                            rtxt.Text += vbCrLf


                            rtxt.Text += mod_text_format_Add_SPACES_BEFORE(dblPDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                            rtxt.Text += mod_text_format_Add_SPACES_BEFORE(dblTotal.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)
                            rtxt.Text += vbCrLf

                            ' The extra blank line separates tax entries, so each entry takes
                            ' three lines, including after the last one.
                            rtxt.Text += vbCrLf

                        Next

                        ' One more blank line closes each payment method block before the next
                        ' table's heading.
                        rtxt.Text += vbCrLf

                    End If

                Next

            End If

            '---------------------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------------------


            ' 4.) rekapitulacija poreza

            rtxt.Text += vbCrLf
            ' These two blank lines are written even when section 4 has no rows, so the report
            ' then ends with them.
            rtxt.Text += vbCrLf

            ' Section 4 repeats the section 3 caption pair and column header, then lists the
            ' recapitulation table with the same two-line entry layout.
            If varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then


                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt.Text += vbCrLf

                ' This caption replaces the per-payment caption of section 3, which marks the
                ' block as the summary one.
                rtxt.Text += str_frmReportFin_Caption_UKUPNE_VRIJEDNOSTI_LONG
                rtxt.Text += vbCrLf


                rtxt.Text += mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text += vbCrLf

                rtxt.Text += mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH)
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH)
                rtxt.Text += vbCrLf
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH)
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH)
                rtxt.Text += vbCrLf

                rtxt.Text += mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text += vbCrLf


                Dim ix_Rows As Integer
                ' The row count is read once here and used both as the loop bound and to find the
                ' last entry.
                Dim iP_Rows_Count As Integer = varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.RekapitulacijaPoreza_DTable.Rows.Count


                Dim dblPDV As Double
                Dim dblOSNOVICA As Double
                Dim dblTOTAL As Double

                Dim varPorez_NAME As String


                ' Fields are read in the order PDV, OSNOVICA, TOTAL, name, but they are printed as
                ' name and OSNOVICA first, then PDV and TOTAL.
                For ix_Rows = 0 To iP_Rows_Count - 1

                    dblPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.RekapitulacijaPoreza_DTable.Rows(ix_Rows).Item("PDV"))
                    dblOSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.RekapitulacijaPoreza_DTable.Rows(ix_Rows).Item("OSNOVICA"))
                    dblTOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.RekapitulacijaPoreza_DTable.Rows(ix_Rows).Item("TOTAL"))

                    varPorez_NAME = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.RekapitulacijaPoreza_DTable.Rows(ix_Rows).Item("gpdv_name"))

                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(varPorez_NAME, v_NR_HALF_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(dblOSNOVICA.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbCrLf

                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(dblPDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(dblTOTAL.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)

                    ' Blank lines go only between entries, so the report ends right after the last
                    ' total with no trailing newline; with three rows, blank lines follow rows 0
                    ' and 1 only.
                    If ix_Rows <> iP_Rows_Count - 1 Then

                        rtxt.Text += vbCrLf
                        rtxt.Text += vbCrLf

                    End If


                Next

            End If


        Catch ex As Exception

            ' The full exception text, including its stack trace, is shown in the program's own
            ' message box, and Using disposes the form once the modal dialog closes.
            Using frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
            End Using

            ' ShowDialog blocks until the user closes the message, so the log entry, a fixed code
            ' followed by the exception text, is written only after that.
            mod_log_ErrorFileWrite("37654756342" & vbCrLf & ex.ToString)

        End Try

    End Sub

End Class
