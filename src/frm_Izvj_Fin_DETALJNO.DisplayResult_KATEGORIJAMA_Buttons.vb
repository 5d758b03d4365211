' Writes a financial report section as plain text into the rich text box rtxt and handles the
' form's navigation, print, cancel and chart buttons. The report part reads four DataTables held
' by varCurrentObj_Fin_Po_Kategorijama_Porezi: turnover per item category, then tax
' recapitulations for goods, for services and for overall totals. It lines up columns by padding
' each value to the shared widths v_NR_HALF_LENGTH, v_NR_COL3_1_LENGTH, v_NR_COL3_3_LENGTH and
' v_NR_TOTAL_LENGTH. The chart buttons share two form fields, enum_ChartTypeDisplay and
' Cur_LabelSize, and apply them to UltraChart_Main. Each handler logs its exceptions with its own
' numeric tag.
Imports Microsoft.Reporting.WinForms

Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_WIN_API
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_DOCUMENTS_PRINTER
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_FORMAT_TEXT

Imports Infragistics.UltraChart.Resources
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Data.Series
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Core
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Layout.Core
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Core.Primitives

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win

Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Only appends to rtxt.Text and never clears it, so any text already in the box stays in front
    ''' of this section. Each of the four blocks is written only when its table has rows. An empty
    ''' table leaves just its caption or its blank lines.
    ''' </summary>
    Public Sub DisplayResult_FINANC_PO_KATEGORIJAMA_POREZI()

        ' If an exception is thrown partway through, the text built so far stays in rtxt. The
        ' exception is then shown in a message box and written to the log.
        Try

            '   PROMET PO KATEGORIJAMA

            rtxt.Text += str_frmReportFin_Caption_PROMET_PO_KATEGORIJAMA_POREZI
            rtxt.Text += vbCrLf


            ' The Then branch is empty on purpose. An empty category table prints only the caption
            ' and one line break, with no extra blank line.
            If varCurrentObj_Fin_Po_Kategorijama_Porezi.Promet_PO_KATEGORIJAMA_DTable.Rows.Count = 0 Then

            Else
                rtxt.Text += vbCrLf

                ' Each category row becomes one line: the name padded after it to half width, then
                ' the amount padded before it to half width. The format "####,##0.00" gives group
                ' separators, two decimals and at least one integer digit, so 1234.5 becomes
                ' "1,234.50" and 0 becomes "0.00". The separators follow the current culture.
                For INDEX = 0 To varCurrentObj_Fin_Po_Kategorijama_Porezi.Promet_PO_KATEGORIJAMA_DTable.Rows.Count - 1

                    ' Reads TOTAL through the same converter used for the tax tables.
                    Dim value As Double = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.Promet_PO_KATEGORIJAMA_DTable.Rows(INDEX).Item("TOTAL") _
                    )

                    ' NAZIV KATEGORIJE
                    rtxt.Text += mod_text_format_Add_SPACES_AFTER( _
                    mod_convert_data_DB_To_APP_Get_TEXT( _
                    varCurrentObj_Fin_Po_Kategorijama_Porezi.Promet_PO_KATEGORIJAMA_DTable.Rows(INDEX).Item("KATEGORIJA_ARTIKALA")), _
                    v_NR_HALF_LENGTH)

                    ' VALUE
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value.ToString("####,##0.00"), v_NR_HALF_LENGTH)

                    ' Ends the category line so that the next row starts on a new line.
                    rtxt.Text += vbCrLf

                Next

                ' Adds a blank line after the last category, before the goods recapitulation.
                rtxt.Text += vbCrLf

            End If

            '   REKAPITULACIJA POREZA - ROBA

            rtxt.Text += vbCrLf
            ' Recapitulation for goods. It is printed only when the goods table has rows. The same
            ' layout is repeated below for services and for totals.
            If varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows.Count = 0 Then
            Else

                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_ROBA
                rtxt.Text += vbCrLf

                ' Rule lines of full report width frame the column header.
                rtxt.Text += mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text += vbCrLf

                ' The header takes two lines, matching the data rows below. Tax name and base go
                ' on the first line. VAT and total go on the second line, right-aligned to the two
                ' three-column widths.
                rtxt.Text += mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH)
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH)
                rtxt.Text += vbCrLf
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH)
                rtxt.Text += mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH)
                rtxt.Text += vbCrLf


                rtxt.Text += mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt.Text += vbCrLf

                ' These are declared once per block and overwritten for each row. Every row sets
                ' all four before they are used.
                Dim value_PDV As Double
                Dim value_OSNOVICA As Double
                Dim value_TOTAL As Double
                Dim text_gpdv As String

                ' Each tax group takes two lines: name and base, then VAT and total. The group
                ' name comes from the gpdv_name column. The amounts come from OSNOVICA, PDV and
                ' TOTAL.
                For INDEX = 0 To varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows.Count - 1

                    value_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(INDEX).Item("PDV") _
                    )
                    value_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(INDEX).Item("OSNOVICA") _
                    )
                    value_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(INDEX).Item("TOTAL") _
                    )

                    text_gpdv = mod_convert_data_DB_To_APP_Get_TEXT( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(INDEX).Item("gpdv_name") _
                    )

                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(text_gpdv, v_NR_HALF_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_OSNOVICA.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbCrLf
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_PDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_TOTAL.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)

                    ' Two line breaks separate rows, giving a blank line between groups. The last
                    ' row gets none here, so its second line is ended by the single line break
                    ' after the loop.
                    If INDEX = varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows.Count - 1 Then
                    Else
                        rtxt.Text += vbCrLf
                        rtxt.Text += vbCrLf
                    End If

                Next

                ' Closes the last goods row. Without it, the following blank lines would count one
                ' fewer.
                rtxt.Text += vbCrLf

            End If

            ' These two line breaks are written even when the goods block was skipped, so the gap
            ' before the services section stays the same.
            rtxt.Text += vbCrLf
            rtxt.Text += vbCrLf

            '   REKAPITULACIJA POREZA - USLUGA
            If varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows.Count = 0 Then
            Else

                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_USLUGA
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

                Dim value_PDV As Double
                Dim value_OSNOVICA As Double
                Dim value_TOTAL As Double
                Dim text_gpdv As String

                ' The loop works the same way as the goods loop. Only the source table differs.
                For INDEX = 0 To varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows.Count - 1

                    value_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows(INDEX).Item("PDV") _
                    )

                    value_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows(INDEX).Item("OSNOVICA") _
                    )

                    value_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows(INDEX).Item("TOTAL") _
                    )

                    text_gpdv = mod_convert_data_DB_To_APP_Get_TEXT( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows(INDEX).Item("gpdv_name") _
                    )

                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(text_gpdv, v_NR_HALF_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_OSNOVICA.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbCrLf
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_PDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_TOTAL.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)

                    ' As with goods, rows are separated by a blank line except after the last row.
                    If INDEX = varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows.Count - 1 Then
                    Else
                        rtxt.Text += vbCrLf
                        rtxt.Text += vbCrLf
                    End If

                Next

                ' Ends the last services row.
                rtxt.Text += vbCrLf

            End If

            ' Written whether or not the services block was printed.
            rtxt.Text += vbCrLf
            rtxt.Text += vbCrLf

            '   REKAPITULACIJA POREZA - UKUPNO
            If varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_DTable.Rows.Count = 0 Then
            Else

                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt.Text += vbCrLf
                rtxt.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt.Text += vbCrLf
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

                Dim value_PDV As Double
                Dim value_OSNOVICA As Double
                Dim value_TOTAL As Double
                Dim text_gpdv As String

                ' Uses the same per-row layout as the goods and services tables, reading the
                ' totals table.
                For INDEX = 0 To varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_DTable.Rows.Count - 1

                    value_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_DTable.Rows(INDEX).Item("PDV") _
                    )

                    value_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_DTable.Rows(INDEX).Item("OSNOVICA") _
                    )

                    value_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_DTable.Rows(INDEX).Item("TOTAL") _
                    )

                    text_gpdv = mod_convert_data_DB_To_APP_Get_TEXT( _
                        varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_DTable.Rows(INDEX).Item("gpdv_name") _
                    )

                    rtxt.Text += mod_text_format_Add_SPACES_AFTER(text_gpdv, v_NR_HALF_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_OSNOVICA.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbCrLf
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_PDV.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    rtxt.Text += mod_text_format_Add_SPACES_BEFORE(value_TOTAL.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)

                    If INDEX = varCurrentObj_Fin_Po_Kategorijama_Porezi.RekapitulacijaPoreza_DTable.Rows.Count - 1 Then
                    Else
                        rtxt.Text += vbCrLf
                        rtxt.Text += vbCrLf
                    End If

                Next

            End If

            ' Always written, so the section ends with a line break even when all three
            ' recapitulation tables are empty.
            rtxt.Text += vbCrLf
            rtxt.Text += vbCrLf

        Catch EX As Exception

            ' The full exception text, including the stack trace, goes both to the message box and
            ' to the log, with a fixed tag that marks where it came from.
            Dim frm = New frm_Pub_MESSAGEBOX(EX.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("37654756342" & vbCrLf & EX.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Passes the key name "Arrow_up" to mod_WIN_API.Keyboard_SimulateClick. Failures are only
    ''' logged, never shown to the user.
    ''' </summary>
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_up.Click
        Try
            mod_WIN_API.Keyboard_SimulateClick("Arrow_up")

        Catch ex As Exception

            mod_log_ErrorFileWrite("3475024" & vbCrLf & ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Same as the up button, but passes "Arrow_down".
    ''' </summary>
    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_down.Click
        Try
            mod_WIN_API.Keyboard_SimulateClick("Arrow_down")

        Catch ex As Exception

            mod_log_ErrorFileWrite("3475025" & vbCrLf & ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Printing is handed to StartOption_PRINT. Exceptions that reach this handler are only logged.
    ''' </summary>
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            Call StartOption_PRINT()

        Catch ex As Exception

            mod_log_ErrorFileWrite("3475028" & vbCrLf & ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes that form and returns Cancel to
    ''' the caller.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_Cancel.Click
        Try

            DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception

            mod_log_ErrorFileWrite("3475029" & vbCrLf & ex.ToString)

        End Try
    End Sub


    ''' <summary>
    ''' Switches between pie and bar chart. Any value other than PIE, including an unexpected one,
    ''' switches to PIE.
    ''' </summary>
    Private Sub btn_graf_type_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btn_graf_type.Click

        Try

            If (enum_ChartTypeDisplay = Enum_ChartType.PIE) Then
                enum_ChartTypeDisplay = Enum_ChartType.BARCHART
            Else
                enum_ChartTypeDisplay = Enum_ChartType.PIE
            End If

            ' The label size is reset to 14 before the chart is rebuilt, so each type change
            ' starts at the largest size in the label-size cycle.
            Cur_LabelSize = 14

            ' Applies the new chart type. Cur_LabelSize is set first because it must be current
            ' when this is called.
            SetChartType_AccordingToIndex()

        Catch ex As Exception

            mod_log_ErrorFileWrite("3475030" & vbCrLf & ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Moves the label size through the cycle 9, 10, 11, 12, 14 and back to 9. A size outside these
    ''' five values is left unchanged, but the fonts are still rebuilt with it.
    ''' </summary>
    Private Sub btn_graf_labels_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btn_graf_labels.Click

        Try

            If (Cur_LabelSize = 9) Then
                Cur_LabelSize = 10
            ElseIf (Cur_LabelSize = 10) Then
                Cur_LabelSize = 11
            ElseIf (Cur_LabelSize = 11) Then
                Cur_LabelSize = 12
            ElseIf (Cur_LabelSize = 12) Then
                Cur_LabelSize = 14
            ElseIf (Cur_LabelSize = 14) Then
                Cur_LabelSize = 9
            End If

            ' Pie labels and Y-axis labels use the current size, and X-axis labels use two points
            ' more. For example, clicking at 12 moves the size to 14, so pie and Y labels become
            ' 14 and X labels become 16.
            UltraChart_Main.PieChart.Labels.Font = New System.Drawing.Font("Tahoma", Cur_LabelSize)
            ' The axis label objects are cast to AxisLabelAppearanceBase to set their Font.
            CType(UltraChart_Main.Axis.X.Labels, AxisLabelAppearanceBase).Font = New System.Drawing.Font("Tahoma", Cur_LabelSize + 2)
            CType(UltraChart_Main.Axis.Y.Labels, AxisLabelAppearanceBase).Font = New System.Drawing.Font("Tahoma", Cur_LabelSize)

        Catch ex As Exception

            mod_log_ErrorFileWrite("3475031" & vbCrLf & ex.ToString)

        End Try

    End Sub

End Class
